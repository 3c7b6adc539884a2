Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Draws a tornado chart at the cell Dest of the active sheet: one row per category, the
    ''' front values (Front1 to Front4, joined) as bars to the left of the middle line, the back
    ''' values (Back1 to Back4) as bars to the right. The Format arguments are scenario indexes
    ''' (0 to 3) of the active style, one per slot. Xaxis1 to Xaxis4 are joined into the category
    ''' labels. With CheckTopLabel each side gets a title above it: the cells TopLabelLeft and
    ''' TopLabelRight, or, with CheckPivotLabels, the texts themselves (the pivot field names).
    ''' CheckPlotGap leaves a gap between the two sides; CheckPlotInside puts the value labels
    ''' inside the bar ends. With RadioPivot the values are the fields FrontValue and BackValue of the
    ''' pivot DataSet on sheet PivotTable, their item names the categories (CheckAxisPivot shows
    ''' them).
    ''' </summary>
    Public Shared Sub Tornado(ByVal Dest As String,
            ByVal Front1 As String,
            ByVal Front1Format As Integer,
            ByVal CheckTopLabel As Boolean,
            ByVal TopLabelLeft As String,
            ByVal TopLabelRight As String,
            ByVal CheckPivotLabels As Boolean,
            ByVal CheckPlotGap As Boolean,
            ByVal CheckPlotInside As Boolean,
            ByVal Front2 As String,
            ByVal Front3 As String,
            ByVal Front4 As String,
            ByVal Back1 As String,
            ByVal Back2 As String,
            ByVal Back3 As String,
            ByVal Back4 As String,
            ByVal Front2Format As Integer,
            ByVal Front3Format As Integer,
            ByVal Front4Format As Integer,
            ByVal Back1Format As Integer,
            ByVal Back2Format As Integer,
            ByVal Back3Format As Integer,
            ByVal Back4Format As Integer,
            ByVal Xaxis1 As String,
            ByVal Xaxis2 As String,
            ByVal Xaxis3 As String,
            ByVal Xaxis4 As String,
            ByVal RadioPivot As Boolean,
            ByVal PivotTable As String,
            ByVal DataSet As String,
            ByVal FrontValue As String,
            ByVal BackValue As String,
            ByVal CheckGrandTotal As Boolean,
            ByVal CheckSmartSort As Boolean,
            ByVal CheckAxisPivot As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Try
            Dim frontFormats() As Integer = {Front1Format, Front2Format, Front3Format, Front4Format}
            Dim backFormats() As Integer = {Back1Format, Back2Format, Back3Format, Back4Format}
            Dim front As SourceData, back As SourceData, axis As SourceData
            Dim frontRowFormats As New List(Of Integer), backRowFormats As New List(Of Integer)
            If RadioPivot Then
                front = SourceData.FromPivot(PivotTable, DataSet, FrontValue, CheckGrandTotal, CheckSmartSort)
                back = SourceData.FromPivot(PivotTable, DataSet, BackValue, CheckGrandTotal, CheckSmartSort)
                axis = If(front.Count > 0, front.AxisFromItems(), back.AxisFromItems())
                For i As Integer = 1 To front.Count : frontRowFormats.Add(Front1Format) : Next
                For i As Integer = 1 To back.Count : backRowFormats.Add(Back1Format) : Next
            Else
                front = New SourceData
                back = New SourceData
                Dim fronts() As String = {Front1, Front2, Front3, Front4}
                Dim backs() As String = {Back1, Back2, Back3, Back4}
                For slot As Integer = 0 To 3
                    Dim slotLinks As List(Of String) = CellLinks(fronts(slot))
                    front.Links.AddRange(slotLinks)
                    For i As Integer = 1 To slotLinks.Count : frontRowFormats.Add(frontFormats(slot)) : Next
                    slotLinks = CellLinks(backs(slot))
                    back.Links.AddRange(slotLinks)
                    For i As Integer = 1 To slotLinks.Count : backRowFormats.Add(backFormats(slot)) : Next
                Next
                axis = SourceData.FromRanges(Xaxis1, Xaxis2, Xaxis3, Xaxis4)
            End If
            If front.Count = 0 OrElse back.Count = 0 Then
                Throw New ArgumentException("No left or right data for the tornado chart.")
            End If
            Dim hasAxis As Boolean = axis.Count > 0 And (Not RadioPivot Or CheckAxisPivot)
            Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

            b = ChartBlock.Open("TORNADO", n)
            ' Switches: gap between the sides, labels inside the bars.
            b.Cell(9, 1).Value = If(CheckPlotGap, 1, 0)
            VELBENO_COM.Release(b.SetCellName("_DATA_GAP_SWITCH", 9, 1))
            b.Cell(11, 1).Value = If(CheckPlotInside, 1, 0)
            VELBENO_COM.Release(b.SetCellName("_LAB_INSIDE_SWITCH", 11, 1))
            WriteTornadoData(b, front, frontRowFormats, back, backRowFormats, axis, n)
            VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_FRONT_INPUT_PT", PivotSettingText(PivotTable, DataSet, FrontValue, CheckGrandTotal, CheckSmartSort, CheckAxisPivot)))
            VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_BACK_INPUT_PT", PivotSettingText(PivotTable, DataSet, BackValue, CheckGrandTotal, CheckSmartSort, CheckAxisPivot)))

            ' Titles of the two sides: 0 from cells, 1 the given texts (pivot field names), 2 none.
            Dim topMode As Integer = If(Not CheckTopLabel, 2, If(CheckPivotLabels, 1, 0))
            b.Cell(54, 1).Value = topMode
            VELBENO_COM.Release(b.SetCellName("_TOP_PIVOT", 54, 1))
            WriteTornadoTopLabels(b, topMode, TopLabelLeft, TopLabelRight, front.Count, back.Count)

            Dim length As Double = n * VELBENO_Language.ChtSizeBack
            ch = AddBlockChart(b, Dest, "2S", VELBENO_Language.ChtHeight, length, XlChartType.xlBarStacked)
            seriesCol = ch.SeriesCollection
            Dim parts() As String = {"Gap left", "_DATA_GAP_MN", "Left", "_DATA_FRONT_NEG", "Gap right", "_DATA_GAP_PL", "Right", "_DATA_BACK"}
            For i As Integer = 0 To 3
                ser = seriesCol.NewSeries
                ser.Name = parts(2 * i)
                ser.ChartType = XlChartType.xlBarStacked
                ser.Values = b.SeriesRef(parts(2 * i + 1))
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                Select Case i
                    Case 1
                        FormatColumnSeries(ser, frontRowFormats(0))
                        FormatSlotPoints(ser, frontRowFormats)
                    Case 3
                        FormatColumnSeries(ser, backRowFormats(0))
                        FormatSlotPoints(ser, backRowFormats)
                    Case Else
                        ' The gaps only push the bars apart.
                        ser.Format.Fill.Visible = MsoTriState.msoFalse
                        ser.Format.Line.Visible = MsoTriState.msoFalse
                End Select
                If i = 0 Then
                    Try
                        group = ser.Parent
                        group.GapWidth = 40
                        group.Overlap = 100
                    Catch exGroup As Exception
                        Log.Warn(exGroup, "Tornado group spacing")
                    End Try
                    VELBENO_COM.Release(group)
                End If
                VELBENO_COM.Release(ser)
            Next

            ' Value labels, each linked to its label cell; a label the switch hides has no point.
            Dim inside As Boolean = CheckPlotInside
            AddCellLabelSeries(ch, b, "Labels left", "_DATA_LAB_MNPOS", "_DATA_LAB_CAT", 16, n, If(inside, XlDataLabelPosition.xlLabelPositionRight, XlDataLabelPosition.xlLabelPositionLeft))
            AddCellLabelSeries(ch, b, "Labels right", "_DATA_LAB_PLPOS", "_DATA_LAB_CAT", 19, n, If(inside, XlDataLabelPosition.xlLabelPositionLeft, XlDataLabelPosition.xlLabelPositionRight))
            If topMode <> 2 Then
                AddCellLabelSeries(ch, b, "Top labels", "_TOP_POS_X", "_TOP_POS_Y", 52, 2, XlDataLabelPosition.xlLabelPositionCenter)
            End If
            AddAxisSeries(ch, n, True)

            If ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
                VELBENO_COM.Release(catAxis)
            End If
            FinishChart(ch, hasAxis, VELBENO_Language.ChtHeight)
            ch.ChartArea.Height = length
        Catch ex As Exception
            CreationFailed(ex, ch, "tornado")
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a tornado chart's block and points its names: offset -1 axis flags
    ''' (_DATA_AXIS_CHECK), +1 to +3 front, back and axis inputs, +4/+5 clean front and back values
    ''' (_DATA_FRONT, _DATA_BACK), +6 axis labels (_DATA_AXIS), +7/+8 zero-filled copies (_VL0_F,
    ''' _VL0_B), +9 gap switch, +10 gap size (_DATA_GAP: 15 % of the largest value when the switch
    ''' is 1), +11 inside-label switch, +12/+13 the gap of every row to the left and right
    ''' (_DATA_GAP_MN, _DATA_GAP_PL), +14 the front values negated, drawn to the left
    ''' (_DATA_FRONT_NEG), +15 to +17 left label switch, label values (_DATA_LAB_MN) and their x
    ''' positions (_DATA_LAB_MNPOS), +18 to +20 the same on the right (_DATA_LAB_PL,
    ''' _DATA_LAB_PLPOS), +21 row positions (_DATA_LAB_CAT), +22 to +25 scale cells, +28 to +51
    ''' highlight and outline values of the front (_DATA_FRONT_HIGHLIGHT_...) and back
    ''' (_DATA_BACK_HIGHLIGHT_...) bars. Also used by RefreshChartDataTORNADO.
    ''' </summary>
    Friend Shared Sub WriteTornadoData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal frontRowFormats As List(Of Integer),
                                       ByVal back As SourceData, ByVal backRowFormats As List(Of Integer), ByVal axis As SourceData, ByVal n As Integer)
        Dim nF As Integer = front.Count, nB As Integer = back.Count, nA As Integer = axis.Count

        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_INPUT", 1, nF))
        WriteInputColumn(b, 2, back)
        VELBENO_COM.Release(b.SetColumnName("_DATA_BACK_INPUT", 2, nB))
        Dim cleanOf As Func(Of Integer, Integer, String) = Function(src, r) "=IF(OR(ISBLANK(" & b.Addr(src, r) & "),ISTEXT(" & b.Addr(src, r) & ")),""""," & b.Addr(src, r) & ")"
        WriteFormulaColumn(b, 4, nF, Function(r) cleanOf(1, r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT", 4, nF))
        WriteFormulaColumn(b, 5, nB, Function(r) cleanOf(2, r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_BACK", 5, nB))

        If nA > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, nA))
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 6, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If

        WriteFormulaColumn(b, 7, nF, Function(r) "=IF(" & b.Addr(4, r) & "="""",0," & b.Addr(4, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_VL0_F", 7, nF))
        WriteFormulaColumn(b, 8, nB, Function(r) "=IF(" & b.Addr(5, r) & "="""",0," & b.Addr(5, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_VL0_B", 8, nB))
        Dim frontColumn As String = b.Addr(7, 1) & ":" & b.Addr(7, nF)
        Dim backColumn As String = b.Addr(8, 1) & ":" & b.Addr(8, nB)

        ' The gap, the same for every row.
        Dim gapCell As Excel.Range = b.Cell(10, 1)
        gapCell.Formula = "=IF(" & b.Addr(9, 1) & "=1,0.15*MAX(0," & frontColumn & "," & backColumn & "),0)"
        VELBENO_COM.Release(gapCell)
        VELBENO_COM.Release(b.SetCellName("_DATA_GAP", 10, 1))
        Dim gap As String = b.Addr(10, 1)
        WriteFormulaColumn(b, 12, n, Function(r) "=-" & gap)
        VELBENO_COM.Release(b.SetColumnName("_DATA_GAP_MN", 12, n))
        WriteFormulaColumn(b, 13, n, Function(r) "=" & gap)
        VELBENO_COM.Release(b.SetColumnName("_DATA_GAP_PL", 13, n))
        WriteFormulaColumn(b, 14, nF, Function(r) "=IF(" & b.Addr(4, r) & "="""",""""," & "-" & b.Addr(4, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_NEG", 14, nF))

        ' Labels: the switch picks the values as for the other charts; the x position is the bar
        ' end, or #N/A where no label shows.
        WriteValueColumn(b, 21, n, Function(r) CDbl(r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_LAB_CAT", 21, n))
        WriteTornadoLabels(b, 4, nF, 15, "_LAB_FRONT_SWITCH", "_DATA_LAB_MN", "-")
        WriteTornadoLabels(b, 5, nB, 18, "_LAB_BACK_SWITCH", "_DATA_LAB_PL", "")

        WriteScaleCells(b, 22, New List(Of String) From {b.Addr(14, 1) & ":" & b.Addr(14, nF), b.Addr(12, 1) & ":" & b.Addr(13, n), backColumn})
        ' A refresh passes no formats: it keeps and extends the colours the points have.
        If frontRowFormats IsNot Nothing Then WriteStyleColumns(b, 28, 40, nF, frontRowFormats, "_DATA_FRONT_HIGHLIGHT_", "BF_")
        If backRowFormats IsNot Nothing Then WriteStyleColumns(b, 34, 46, nB, backRowFormats, "_DATA_BACK_HIGHLIGHT_", "BB_")
    End Sub

    Private Shared Sub WriteTornadoLabels(ByVal b As ChartBlock, ByVal valueOffset As Integer, ByVal count As Integer, ByVal switchOffset As Integer,
                                          ByVal switchName As String, ByVal valueName As String, ByVal sign As String)
        If Not b.HasName(switchName) Then
            b.Cell(switchOffset, 1).Value = 1
            VELBENO_COM.Release(b.SetCellName(switchName, switchOffset, 1))
        End If
        Dim column As String = b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, count)
        Dim sw As String = b.Addr(switchOffset, 1)
        WriteFormulaColumn(b, switchOffset + 1, count, Function(r) ChooseLabelFormula(b.Addr(valueOffset, r), sw, column, b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, r)))
        VELBENO_COM.Release(b.SetColumnName(valueName, switchOffset + 1, count))
        WriteFormulaColumn(b, switchOffset + 2, count, Function(r) "=IF(ISNA(" & b.Addr(switchOffset + 1, r) & "),NA()," & sign & "(" & b.Addr(10, 1) & "+" & b.Addr(valueOffset, r) & "))")
        VELBENO_COM.Release(b.SetColumnName(valueName & "POS", switchOffset + 2, count))
    End Sub

    ''' <summary>
    ''' The titles of the two sides in one row: +52 left and +53 right (_TOP_LEFT, _TOP_RIGHT: a
    ''' link to the title cell, or the text itself in mode 1), their x positions over the middle of
    ''' each side at +55/+56 (_TOP_POS_X) and their height above the first row at +57/+58
    ''' (_TOP_POS_Y), nF and nB being the front and back lengths. An empty left or right keeps
    ''' what the cell holds.
    ''' </summary>
    Friend Shared Sub WriteTornadoTopLabels(ByVal b As ChartBlock, ByVal topMode As Integer, ByVal leftText As String, ByVal rightText As String, ByVal nF As Integer, ByVal nB As Integer)
        Dim cell As Excel.Range = Nothing
        Dim texts() As String = {leftText, rightText}
        For i As Integer = 0 To 1
            cell = b.Cell(52 + i, 1)
            If topMode = 2 Then
                cell.Value = ""
            ElseIf texts(i) <> "" Then
                If topMode = 1 Then
                    cell.Value = texts(i)
                Else
                    Dim lnk As String = CellLinks(texts(i))(0)
                    cell.Formula = "=IF(ISBLANK(" & lnk & "),""""," & lnk & ")"
                End If
            End If
            VELBENO_COM.Release(cell)
        Next
        VELBENO_COM.Release(b.SetCellName("_TOP_LEFT", 52, 1))
        VELBENO_COM.Release(b.SetCellName("_TOP_RIGHT", 53, 1))
        Dim frontMax As String = "MAX(0," & b.Addr(7, 1) & ":" & b.Addr(7, nF) & ")"
        Dim backMax As String = "MAX(0," & b.Addr(8, 1) & ":" & b.Addr(8, nB) & ")"
        b.Cell(55, 1).Formula = "=-(" & b.Addr(10, 1) & "+" & frontMax & "/2)"
        b.Cell(56, 1).Formula = "=" & b.Addr(10, 1) & "+" & backMax & "/2"
        b.Cell(57, 1).Value = 0.2
        b.Cell(58, 1).Value = 0.2
        VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_TOP_POS_X", b.CalcSheet.Range(b.Addr(55, 1) & ":" & b.Addr(56, 1))))
        VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_TOP_POS_Y", b.CalcSheet.Range(b.Addr(57, 1) & ":" & b.Addr(58, 1))))
    End Sub

    ''' <summary>
    ''' Adds an invisible scatter series (x from xSuffix, y from ySuffix) whose data labels show
    ''' the cells of textOffset, rows 1 to count (for count 2 of one row: textOffset and the next
    ''' column), in the data-label font of the active style.
    ''' </summary>
    Friend Shared Sub AddCellLabelSeries(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal name As String, ByVal xSuffix As String, ByVal ySuffix As String,
                                           ByVal textOffset As Integer, ByVal count As Integer, ByVal position As XlDataLabelPosition)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        Dim labels As Excel.DataLabels = Nothing
        Try
            ser.Name = name
            ser.ChartType = XlChartType.xlXYScatter
            ser.XValues = b.SeriesRef(xSuffix)
            ser.Values = b.SeriesRef(ySuffix)
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            ser.HasDataLabels = True
            labels = ser.DataLabels
            labels.Position = position
            With labels.Font
                .Name = My.Settings.StyleActiveFontDLabelsFont.Name
                .Size = My.Settings.StyleActiveFontDLabelsFont.Size
                .Color = My.Settings.StyleActiveFontDLabelsColor
            End With
            RelinkCellLabels(ser, b, textOffset, count, name = "Top labels")
        Catch ex As Exception
            Log.Warn(ex, "Label series " & name)
        Finally
            VELBENO_COM.Release(labels) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>Links label k of a label series to its cell (row k, or column k of one row).</summary>
    Friend Shared Sub RelinkCellLabels(ByVal ser As Excel.Series, ByVal b As ChartBlock, ByVal textOffset As Integer, ByVal count As Integer, ByVal acrossRow As Boolean)
        Dim labels As Excel.DataLabels = Nothing
        Dim label As Excel.DataLabel = Nothing
        Try
            labels = ser.DataLabels
            For k As Integer = 1 To Math.Min(count, labels.Count)
                label = labels.Item(k)
                label.Formula = "='" & b.CalcSheet.Name & "'!" & If(acrossRow, b.Addr(textOffset + k - 1, 1), b.Addr(textOffset, k))
                VELBENO_COM.Release(label)
            Next
        Finally
            VELBENO_COM.Release(label) : VELBENO_COM.Release(labels)
        End Try
    End Sub

End Class
