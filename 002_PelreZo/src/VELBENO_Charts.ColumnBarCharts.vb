Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Draws a column chart at the cell Dest of the active sheet. Front1 to Front4 are joined, in
    ''' that order, into the front series; Back1 to Back4 into the back series drawn behind it;
    ''' Axis1 to Axis4 into the category labels. An empty address skips that part. The Format
    ''' arguments are scenario indexes (0 to 3) of the active style; each slot's points take the
    ''' format of their slot. With PivotBool the data comes from the pivot PtName on sheet
    ''' PtShName instead: field PtDataFieldFrontName for the front, PtDataFieldBackName for the back,
    ''' the item names as categories (PtAxisBool shows them).
    ''' </summary>
    Public Shared Sub Column(ByVal Dest As String, ByVal Front1 As String, ByVal FormatFront1 As Integer, ByVal Front2 As String, ByVal Front3 As String, ByVal Front4 As String,
                             ByVal Back1 As String, ByVal Back2 As String, ByVal Back3 As String, ByVal Back4 As String,
                             ByVal FormatFront2 As Integer, ByVal FormatFront3 As Integer, ByVal FormatFront4 As Integer,
                             ByVal FormatBack1 As Integer, ByVal FormatBack2 As Integer, ByVal FormatBack3 As Integer, ByVal FormatBack4 As Integer,
                             ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                             ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                             ByVal PtDataFieldFrontName As String, ByVal PtDataFieldBackName As String,
                             ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        FrontBackChart("COLUMN", Dest, {Front1, Front2, Front3, Front4}, {FormatFront1, FormatFront2, FormatFront3, FormatFront4},
                       {Back1, Back2, Back3, Back4}, {FormatBack1, FormatBack2, FormatBack3, FormatBack4}, {Axis1, Axis2, Axis3, Axis4},
                       PivotBool, PtShName, PtName, PtDataFieldFrontName, PtDataFieldBackName, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Draws a bar chart: the column chart turned on its side, categories top to bottom. The
    ''' arguments are those of Column.
    ''' </summary>
    Public Shared Sub Bar(ByVal Dest As String, ByVal Front1 As String, ByVal FormatFront1 As Integer, ByVal Front2 As String, ByVal Front3 As String, ByVal Front4 As String,
                          ByVal Back1 As String, ByVal Back2 As String, ByVal Back3 As String, ByVal Back4 As String,
                          ByVal FormatFront2 As Integer, ByVal FormatFront3 As Integer, ByVal FormatFront4 As Integer,
                          ByVal FormatBack1 As Integer, ByVal FormatBack2 As Integer, ByVal FormatBack3 As Integer, ByVal FormatBack4 As Integer,
                          ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                          ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                          ByVal PtDataFieldFrontName As String, ByVal PtDataFieldBackName As String,
                          ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        FrontBackChart("BAR", Dest, {Front1, Front2, Front3, Front4}, {FormatFront1, FormatFront2, FormatFront3, FormatFront4},
                       {Back1, Back2, Back3, Back4}, {FormatBack1, FormatBack2, FormatBack3, FormatBack4}, {Axis1, Axis2, Axis3, Axis4},
                       PivotBool, PtShName, PtName, PtDataFieldFrontName, PtDataFieldBackName, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Builds a COLUMN or BAR chart: the engine block in the layout RefreshChartDataCOLUMN and
    ''' RefreshChartDataBAR re-point, then the chart on it.
    ''' </summary>
    Private Shared Sub FrontBackChart(ByVal typeCode As String, ByVal Dest As String, ByVal fronts() As String, ByVal frontFormats() As Integer,
                                      ByVal backs() As String, ByVal backFormats() As Integer, ByVal axes() As String,
                                      ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                      ByVal fieldFront As String, ByVal fieldBack As String,
                                      ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim points As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Dim isBar As Boolean = (typeCode = "BAR")
        Try
            ' Sources and the format of each of their points (the format of its slot).
            Dim front As SourceData, back As SourceData, axis As SourceData
            Dim frontRowFormats As New List(Of Integer), backRowFormats As New List(Of Integer)
            If PivotBool Then
                front = SourceData.FromPivot(PtShName, PtName, fieldFront, grandTotal, smartSort)
                back = SourceData.FromPivot(PtShName, PtName, fieldBack, grandTotal, smartSort)
                axis = If(front.Count > 0, front.AxisFromItems(), back.AxisFromItems())
                For i As Integer = 1 To front.Count : frontRowFormats.Add(frontFormats(0)) : Next
                For i As Integer = 1 To back.Count : backRowFormats.Add(backFormats(0)) : Next
            Else
                front = New SourceData
                back = New SourceData
                For slot As Integer = 0 To 3
                    Dim slotLinks As List(Of String) = CellLinks(fronts(slot))
                    front.Links.AddRange(slotLinks)
                    For i As Integer = 1 To slotLinks.Count : frontRowFormats.Add(frontFormats(slot)) : Next
                    slotLinks = CellLinks(backs(slot))
                    back.Links.AddRange(slotLinks)
                    For i As Integer = 1 To slotLinks.Count : backRowFormats.Add(backFormats(slot)) : Next
                Next
                axis = SourceData.FromRanges(axes)
            End If
            If front.Count = 0 Then
                Throw New ArgumentException("No front data for the " & typeCode & " chart.")
            End If
            Dim hasBack As Boolean = back.Count > 0
            Dim hasAxis As Boolean = axis.Count > 0 And (Not PivotBool Or axisBool)
            Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

            b = ChartBlock.Open(typeCode, n)
            WriteFrontBackData(b, front, frontRowFormats, back, backRowFormats, axis, n)
            ' Pivot settings, read back by the source-data pane and the pivot auto-update.
            VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_FRONT_INPUT_PT", PivotSettingText(PtShName, PtName, fieldFront, grandTotal, smartSort, axisBool)))
            If hasBack Then
                VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_BACK_INPUT_PT", PivotSettingText(PtShName, PtName, fieldBack, grandTotal, smartSort, axisBool)))
            End If

            ' The chart: one slot per category, wider slots when a back series is drawn.
            Dim slotSize As Double = If(hasBack, VELBENO_Language.ChtSizeBack, VELBENO_Language.ChtSizeFront)
            Dim length As Double = n * slotSize
            If isBar Then
                ch = AddBlockChart(b, Dest, If(hasBack, "2S", "1S"), VELBENO_Language.ChtHeight, length, XlChartType.xlBarClustered)
            Else
                ch = AddBlockChart(b, Dest, If(hasBack, "2S", "1S"), length, VELBENO_Language.ChtHeight, XlChartType.xlColumnClustered)
            End If
            seriesCol = ch.SeriesCollection
            Dim mainType As XlChartType = If(isBar, XlChartType.xlBarClustered, XlChartType.xlColumnClustered)
            If hasBack Then
                ser = seriesCol.NewSeries
                ser.Name = "Back"
                ser.ChartType = mainType
                ser.Values = b.SeriesRef("_DATA_BACK")
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                FormatColumnSeries(ser, backRowFormats(0))
                FormatSlotPoints(ser, backRowFormats)
                VELBENO_COM.Release(ser)
            End If
            ser = seriesCol.NewSeries
            ser.Name = "Front"
            ser.ChartType = mainType
            ser.Values = b.SeriesRef("_DATA_FRONT")
            If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
            FormatColumnSeries(ser, frontRowFormats(0))
            FormatSlotPoints(ser, frontRowFormats)
            ' With a back series the front columns overlap it, shifted to the right (down for
            ' bars), where the label positions n + 0.1 and n - 0.1 put their labels.
            Try
                group = ser.Parent
                group.GapWidth = If(hasBack, 40, 60)
                group.Overlap = If(hasBack, 60, 0)
            Catch exGroup As Exception
                Log.Warn(exGroup, "Column group spacing")
            End Try
            VELBENO_COM.Release(group) : VELBENO_COM.Release(ser)

            ' Label carriers and the baseline.
            Dim plusPos As XlDataLabelPosition = If(isBar, XlDataLabelPosition.xlLabelPositionRight, XlDataLabelPosition.xlLabelPositionAbove)
            Dim minusPos As XlDataLabelPosition = If(isBar, XlDataLabelPosition.xlLabelPositionLeft, XlDataLabelPosition.xlLabelPositionBelow)
            If isBar Then
                AddLabelSeries(ch, "Labels front +", b.SeriesRef("_LAB_FRONT_VAL_PL"), b.SeriesRef("_LAB_FRONT_POS"), plusPos)
                AddLabelSeries(ch, "Labels front -", b.SeriesRef("_LAB_FRONT_VAL_MN"), b.SeriesRef("_LAB_FRONT_POS"), minusPos)
                If hasBack Then
                    AddLabelSeries(ch, "Labels back +", b.SeriesRef("_LAB_BACK_VAL_PL"), b.SeriesRef("_LAB_BACK_POS"), plusPos)
                    AddLabelSeries(ch, "Labels back -", b.SeriesRef("_LAB_BACK_VAL_MN"), b.SeriesRef("_LAB_BACK_POS"), minusPos)
                End If
            Else
                AddLabelSeries(ch, "Labels front +", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LAB_FRONT_VAL_PL"), plusPos)
                AddLabelSeries(ch, "Labels front -", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LAB_FRONT_VAL_MN"), minusPos)
                If hasBack Then
                    AddLabelSeries(ch, "Labels back +", b.SeriesRef("_LAB_BACK_POS"), b.SeriesRef("_LAB_BACK_VAL_PL"), plusPos)
                    AddLabelSeries(ch, "Labels back -", b.SeriesRef("_LAB_BACK_POS"), b.SeriesRef("_LAB_BACK_VAL_MN"), minusPos)
                End If
            End If
            AddAxisSeries(ch, n, isBar)

            If isBar AndAlso ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                ' First category at the top.
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
                VELBENO_COM.Release(catAxis)
            End If
            FinishChart(ch, hasAxis, If(isBar, VELBENO_Language.ChtHeight, length))
            If isBar Then
                ch.ChartArea.Height = length
            End If
        Catch ex As Exception
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            VELBENO_COM.Release(pt) : VELBENO_COM.Release(points)
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Gives each point whose slot format differs from the series format the format of its slot,
    ''' so Front2 data drawn in another scenario keeps that look inside the joined series: the
    ''' column style of the slot's scenario, or what style gives a point for that format.
    ''' </summary>
    Friend Shared Sub FormatSlotPoints(ByVal ser As Excel.Series, ByVal rowFormats As List(Of Integer), Optional ByVal style As Action(Of Excel.Point, Integer) = Nothing)
        If style Is Nothing Then style = AddressOf ColumnPointStyle
        Dim points As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Try
            If rowFormats.Count = 0 OrElse rowFormats.TrueForAll(Function(f) f = rowFormats(0)) Then Exit Sub
            points = ser.Points
            For i As Integer = 1 To Math.Min(points.Count, rowFormats.Count)
                If rowFormats(i - 1) = rowFormats(0) Then Continue For
                pt = points.Item(i)
                style(pt, rowFormats(i - 1))
                VELBENO_COM.Release(pt)
            Next
        Catch ex As Exception
            Log.Warn(ex, "Slot point formatting")
        Finally
            VELBENO_COM.Release(pt) : VELBENO_COM.Release(points)
        End Try
    End Sub

    ''' <summary>Gives one point the column style (outline, fill or pattern) of scenario fmt (of stacked layer style fmt with StackedStyle).</summary>
    Private Shared Sub ColumnPointStyle(ByVal pt As Excel.Point, ByVal fmt As Integer, Optional ByVal styleOf As ColumnStyleOf = Nothing)
        Dim fill As Color, line As Color, pattern As Integer, lineSize As Double, linePattern As Integer, lineStyle As Integer
        If styleOf Is Nothing Then styleOf = AddressOf ColumnStyle
        styleOf(fmt, fill, line, pattern, lineSize, linePattern, lineStyle)
        pt.Format.Line.Visible = MsoTriState.msoTrue
        pt.Format.Line.ForeColor.RGB = RGB(line.R, line.G, line.B)
        pt.Format.Line.Weight = CSng(lineSize)
        Select Case pattern
            Case 0
                pt.Format.Fill.Solid()
                pt.Format.Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
            Case 1
                pt.Format.Fill.Solid()
                pt.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
            Case Else
                pt.Format.Fill.Patterned(VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(pattern))
                pt.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                pt.Format.Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the data of a front/back chart (COLUMN, BAR) into its block and points every name
    ''' at it, in the column layout of RefreshChartDataCOLUMN / RefreshChartDataBAR: offset -1 axis
    ''' flags (_DATA_AXIS_CHECK), +1 front input, +2 back input, +3 axis input, +4 clean front
    ''' (_DATA_FRONT), +5 clean back (_DATA_BACK), +6 axis labels (_DATA_AXIS), +7/+8 variance-line
    ''' values (_VL0_F, _VL0_B), +9 front label switch, +10 front label positions, +11/+12 front
    ''' label values, +13 back label switch, +14 back label positions, +15/+16 back label values,
    ''' +17 to +20 scale cells, +28 to +33 front highlight (C, A, R, G, B, P), +34 to +39 back
    ''' highlight, +40 to +45 front outline (A, R, G, B, LP, LS), +46 to +51 back outline.
    ''' </summary>
    Friend Shared Sub WriteFrontBackData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal frontRowFormats As List(Of Integer),
                                         ByVal back As SourceData, ByVal backRowFormats As List(Of Integer), ByVal axis As SourceData, ByVal n As Integer)
        Dim nF As Integer = front.Count, nB As Integer = back.Count, nA As Integer = axis.Count
        Dim hasBack As Boolean = nB > 0

        ' Inputs
        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_INPUT", 1, nF))
        If hasBack Then
            WriteInputColumn(b, 2, back)
            VELBENO_COM.Release(b.SetColumnName("_DATA_BACK_INPUT", 2, nB))
        End If
        If nA > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, nA))
        End If

        ' Clean values
        Dim cleanOf As Func(Of Integer, Integer, String) = Function(src, r) "=IF(OR(ISBLANK(" & b.Addr(src, r) & "),ISTEXT(" & b.Addr(src, r) & ")),""""," & b.Addr(src, r) & ")"
        WriteFormulaColumn(b, 4, nF, Function(r) cleanOf(1, r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT", 4, nF))
        If hasBack Then
            WriteFormulaColumn(b, 5, nB, Function(r) cleanOf(2, r))
            VELBENO_COM.Release(b.SetColumnName("_DATA_BACK", 5, nB))
        End If

        ' Axis labels: a flag of 0 hides that row's label.
        If nA > 0 Then
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 6, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If

        ' Variance-line values: "" counts as 0.
        WriteFormulaColumn(b, 7, nF, Function(r) "=IF(" & b.Addr(4, r) & "="""",0," & b.Addr(4, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_VL0_F", 7, nF))
        If hasBack Then
            WriteFormulaColumn(b, 8, nB, Function(r) "=IF(" & b.Addr(5, r) & "="""",0," & b.Addr(5, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_VL0_B", 8, nB))
        End If

        ' Labels: switch 1 labels every value.
        b.Cell(9, 1).Value = 1
        VELBENO_COM.Release(b.SetCellName("_LAB_FRONT_SWITCH", 9, 1))
        WriteValueColumn(b, 10, n, Function(r) If(hasBack, r + 0.1, CDbl(r)))
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_POS", 10, n))
        WriteLabelColumns(b, 4, nF, 9, 11, 12, "_LAB_FRONT_VAL_PL", "_LAB_FRONT_VAL_MN")
        If hasBack Then
            b.Cell(13, 1).Value = 1
            VELBENO_COM.Release(b.SetCellName("_LAB_BACK_SWITCH", 13, 1))
            WriteValueColumn(b, 14, nB, Function(r) r - 0.1)
            VELBENO_COM.Release(b.SetColumnName("_LAB_BACK_POS", 14, nB))
            WriteLabelColumns(b, 5, nB, 13, 15, 16, "_LAB_BACK_VAL_PL", "_LAB_BACK_VAL_MN")
        End If

        ' Scale
        Dim valueColumns As New List(Of String) From {b.Addr(7, 1) & ":" & b.Addr(7, nF)}
        If hasBack Then valueColumns.Add(b.Addr(8, 1) & ":" & b.Addr(8, nB))
        WriteScaleCells(b, 17, valueColumns)

        ' Highlight and outline values of every point, in the colours of its slot.
        WriteHighlightColumns(b, 28, 40, nF, frontRowFormats, "_DATA_FRONT_HIGHLIGHT_", "_BF_")
        If hasBack Then WriteHighlightColumns(b, 34, 46, nB, backRowFormats, "_DATA_BACK_HIGHLIGHT_", "_BB_")
    End Sub

    ''' <summary>
    ''' Writes the six highlight columns (C = 0 for not highlighted, then A, R, G, B of the fill and
    ''' the fill pattern P) and the six outline columns (A, R, G, B of the line, line pattern LP,
    ''' line style LS) of count points, and names them baseName &amp; C/A/R/G/B/P and baseName &amp;
    ''' outlineTag &amp; A/R/G/B/LP/LS.
    ''' </summary>
    Private Shared Sub WriteHighlightColumns(ByVal b As ChartBlock, ByVal fillOffset As Integer, ByVal lineOffset As Integer, ByVal count As Integer,
                                             ByVal rowFormats As List(Of Integer), ByVal baseName As String, ByVal outlineTag As String)
        Dim fills As New List(Of Color), lines As New List(Of Color), patterns As New List(Of Integer), linePatterns As New List(Of Integer), lineStyles As New List(Of Integer)
        For r As Integer = 1 To count
            Dim fill As Color, line As Color, pattern As Integer, lineSize As Double, linePattern As Integer, lineStyle As Integer
            ColumnStyle(If(r <= rowFormats.Count, rowFormats(r - 1), 0), fill, line, pattern, lineSize, linePattern, lineStyle)
            fills.Add(fill) : lines.Add(line) : patterns.Add(pattern) : linePatterns.Add(linePattern) : lineStyles.Add(lineStyle)
        Next
        WriteValueColumn(b, fillOffset, count, Function(r) 0)
        WriteValueColumn(b, fillOffset + 1, count, Function(r) 255)
        WriteValueColumn(b, fillOffset + 2, count, Function(r) CInt(fills(r - 1).R))
        WriteValueColumn(b, fillOffset + 3, count, Function(r) CInt(fills(r - 1).G))
        WriteValueColumn(b, fillOffset + 4, count, Function(r) CInt(fills(r - 1).B))
        WriteValueColumn(b, fillOffset + 5, count, Function(r) patterns(r - 1))
        Dim fillTags() As String = {"C", "A", "R", "G", "B", "P"}
        For i As Integer = 0 To 5
            VELBENO_COM.Release(b.SetColumnName(baseName & fillTags(i), fillOffset + i, count))
        Next
        WriteValueColumn(b, lineOffset, count, Function(r) 255)
        WriteValueColumn(b, lineOffset + 1, count, Function(r) CInt(lines(r - 1).R))
        WriteValueColumn(b, lineOffset + 2, count, Function(r) CInt(lines(r - 1).G))
        WriteValueColumn(b, lineOffset + 3, count, Function(r) CInt(lines(r - 1).B))
        WriteValueColumn(b, lineOffset + 4, count, Function(r) linePatterns(r - 1))
        WriteValueColumn(b, lineOffset + 5, count, Function(r) lineStyles(r - 1))
        Dim lineTags() As String = {"A", "R", "G", "B", "LP", "LS"}
        For i As Integer = 0 To 5
            VELBENO_COM.Release(b.SetColumnName(baseName & outlineTag.TrimStart("_"c) & lineTags(i), lineOffset + i, count))
        Next
    End Sub

End Class
