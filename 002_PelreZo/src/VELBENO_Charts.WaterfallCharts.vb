Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

''' <summary>
''' Waterfall charts (WATERFALLHOR, WATERFALLVER) and variance waterfalls (VARIANCEWATHOR,
''' VARIANCEWATVER). Each bar floats from the running total before its value to the running total
''' after it; a total bar stands on zero and sets the running total to its value. The bars are
''' stacked columns (bars when vertical): an invisible base and the visible part, split at zero so
''' that a bar crossing zero is drawn right.
''' </summary>
Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Writes the waterfall columns of m rows from the values in column +4 and the total flags in
    ''' column +26 (1 = total bar), pillars in +27 (_PILLARCHK): +5 running total after the row (_DATA_END), +7 the same as
    ''' variance-line values (_VL0_F), +8 running total before the row (_DATA_START), +9/+10 bar
    ''' bottom and top, +11/+12 invisible bases above and below zero (_DATA_BASE_PL/_MN), +13/+14
    ''' visible parts above and below zero (_DATA_BAR_PL/_MN), +15 the label values
    ''' (_DATA_LABWART, the cells the labels show), +16 label switch, +17 label positions, +18/+19
    ''' label values by sign (_LAB_FRONT_CALC_PL/_MN), +20 to +23 scale cells, +24/+25 label
    ''' anchors on the bar ends (_LAB_FRONT_VAL_PL/_MN, the names the label jobs find the label
    ''' carriers by), +28 to +33 fill and +40
    ''' to +45 outline of each bar (_DATA_FRONT_HIGHLIGHT_...), in rowFills.
    ''' </summary>
    Friend Shared Sub WriteWaterfallColumns(ByVal b As ChartBlock, ByVal m As Integer, ByVal rowFills As List(Of Color), ByVal rowPatterns As List(Of Integer))
        Dim prevEnd As Func(Of Integer, String) = Function(r) If(r = 1, "0", b.Addr(5, r - 1))
        ' Pillar checks +27 (_PILLARCHK, kept as the cumulative jobs left them): "X" draws the bar
        ' from zero to the running total, a number n from zero to the sum of the n bars before it.
        Dim vals As String = b.Addr(4, 1) & ":" & b.Addr(4, m)
        WriteFormulaColumn(b, 5, m, Function(r) "=IF(ISNUMBER(" & b.Addr(27, r) & "),SUMPRODUCT((ROW(" & vals & ")>=ROW()-" & b.Addr(27, r) & ")*(ROW(" & vals & ")<ROW())*" & vals & ")," &
                                                "IF(" & b.Addr(26, r) & "=1," & b.Addr(4, r) & "," & prevEnd(r) & "+" & b.Addr(4, r) & "))")
        VELBENO_COM.Release(b.SetColumnName("_DATA_END", 5, m))
        VELBENO_COM.Release(b.SetColumnName("_PILLARCHK", 27, m))
        WriteFormulaColumn(b, 7, m, Function(r) "=" & b.Addr(5, r))
        VELBENO_COM.Release(b.SetColumnName("_VL0_F", 7, m))
        WriteFormulaColumn(b, 8, m, Function(r) "=IF(OR(" & b.Addr(26, r) & "=1," & b.Addr(27, r) & "<>""""),0," & prevEnd(r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_DATA_START", 8, m))
        WriteFormulaColumn(b, 9, m, Function(r) "=MIN(" & b.Addr(5, r) & "," & b.Addr(8, r) & ")")
        WriteFormulaColumn(b, 10, m, Function(r) "=MAX(" & b.Addr(5, r) & "," & b.Addr(8, r) & ")")
        WriteFormulaColumn(b, 11, m, Function(r) "=IF(" & b.Addr(9, r) & ">=0," & b.Addr(9, r) & ",0)")
        WriteFormulaColumn(b, 12, m, Function(r) "=IF(" & b.Addr(10, r) & "<=0," & b.Addr(10, r) & ",0)")
        WriteFormulaColumn(b, 13, m, Function(r) "=IF(" & b.Addr(9, r) & ">=0," & b.Addr(10, r) & "-" & b.Addr(9, r) & ",MAX(" & b.Addr(10, r) & ",0))")
        WriteFormulaColumn(b, 14, m, Function(r) "=IF(" & b.Addr(10, r) & "<=0," & b.Addr(9, r) & "-" & b.Addr(10, r) & ",MIN(" & b.Addr(9, r) & ",0))")
        VELBENO_COM.Release(b.SetColumnName("_DATA_BASE_PL", 11, m))
        VELBENO_COM.Release(b.SetColumnName("_DATA_BASE_MN", 12, m))
        VELBENO_COM.Release(b.SetColumnName("_DATA_BAR_PL", 13, m))
        VELBENO_COM.Release(b.SetColumnName("_DATA_BAR_MN", 14, m))

        ' Labels: the value of each bar, above a rising bar, below a falling one.
        WriteFormulaColumn(b, 15, m, Function(r) "=IF(" & b.Addr(27, r) & "=""""," & b.Addr(4, r) & "," & b.Addr(5, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_DATA_LABWART", 15, m))
        Dim sw As Excel.Range = b.Cell(16, 1)
        If sw.Value Is Nothing OrElse CStr(sw.Value) = "" Then sw.Value = 1
        VELBENO_COM.Release(sw)
        VELBENO_COM.Release(b.SetCellName("_LAB_FRONT_SWITCH", 16, 1))
        WriteValueColumn(b, 17, m, Function(r) r)
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_POS", 17, m))
        WriteLabelColumns(b, 15, m, 16, 18, 19, "_LAB_FRONT_CALC_PL", "_LAB_FRONT_CALC_MN")
        WriteFormulaColumn(b, 24, m, Function(r) "=IF(ISNA(" & b.Addr(18, r) & "),NA()," & b.Addr(10, r) & ")")
        WriteFormulaColumn(b, 25, m, Function(r) "=IF(ISNA(" & b.Addr(19, r) & "),NA()," & b.Addr(9, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_VAL_PL", 24, m))
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_VAL_MN", 25, m))
        VELBENO_COM.Release(b.SetColumnName("_DATA_TOTAL", 26, m))

        WriteScaleCells(b, 20, New List(Of String) From {b.Addr(9, 1) & ":" & b.Addr(9, m), b.Addr(10, 1) & ":" & b.Addr(10, m)})

        ' Fill and outline of every bar.
        Dim tags() As String = {"A", "R", "G", "B"}
        WriteValueColumn(b, 28, m, Function(r) 0)
        WriteValueColumn(b, 29, m, Function(r) CInt(rowFills(r - 1).A))
        WriteValueColumn(b, 30, m, Function(r) CInt(rowFills(r - 1).R))
        WriteValueColumn(b, 31, m, Function(r) CInt(rowFills(r - 1).G))
        WriteValueColumn(b, 32, m, Function(r) CInt(rowFills(r - 1).B))
        WriteValueColumn(b, 33, m, Function(r) rowPatterns(r - 1))
        Dim fillTags() As String = {"C", "A", "R", "G", "B", "P"}
        For i As Integer = 0 To 5
            VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_HIGHLIGHT_" & fillTags(i), 28 + i, m))
        Next
        WriteValueColumn(b, 40, m, Function(r) CInt(rowFills(r - 1).A))
        WriteValueColumn(b, 41, m, Function(r) CInt(rowFills(r - 1).R))
        WriteValueColumn(b, 42, m, Function(r) CInt(rowFills(r - 1).G))
        WriteValueColumn(b, 43, m, Function(r) CInt(rowFills(r - 1).B))
        WriteValueColumn(b, 44, m, Function(r) 0)
        WriteValueColumn(b, 45, m, Function(r) 0)
        Dim lineTags() As String = {"A", "R", "G", "B", "LP", "LS"}
        For i As Integer = 0 To 5
            VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_HIGHLIGHT_BF_" & lineTags(i), 40 + i, m))
        Next
    End Sub

    ''' <summary>Writes the axis label column +6 (with its flags at -1) of m rows from the given texts or links.</summary>
    Friend Shared Sub WriteWaterfallAxis(ByVal b As ChartBlock, ByVal m As Integer, ByVal labelOfRow As Func(Of Integer, String))
        WriteValueColumn(b, -1, m, Function(r) 1)
        WriteFormulaColumn(b, 6, m, Function(r) "=IF(" & b.Addr(-1, r) & "=0,""""," & labelOfRow(r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, m))
        VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, m))
    End Sub

    ''' <summary>A source cell or constant as an axis-label expression: a blank cell shows a space.</summary>
    Friend Shared Function AxisLabelExpression(ByVal src As SourceData, ByVal index As Integer) As String
        If index < 0 OrElse index >= src.Count Then Return """ """
        If src.IsPivot Then Return """" & CStr(src.Values(index)).Replace("""", """""") & """"
        Return "IF(ISBLANK(" & src.Links(index) & "),"" ""," & src.Links(index) & ")"
    End Function

    ''' <summary>
    ''' The fill of each bar once the values are calculated: total rows in their own colour,
    ''' rising bars in up, falling bars in down.
    ''' </summary>
    Friend Shared Function WaterfallRowFills(ByVal b As ChartBlock, ByVal m As Integer, ByVal totalFill As Func(Of Integer, Color), ByVal up As Color, ByVal down As Color) As List(Of Color)
        Dim fills As New List(Of Color)
        b.App.Calculate()
        For r As Integer = 1 To m
            Dim flag As Excel.Range = b.Cell(26, r)
            Dim value As Excel.Range = b.Cell(4, r)
            Dim isTotal As Boolean = IsNumeric(flag.Value) AndAlso CDbl(flag.Value) = 1
            If isTotal Then
                fills.Add(totalFill(r))
            ElseIf IsNumeric(value.Value) AndAlso CDbl(value.Value) < 0 Then
                fills.Add(down)
            Else
                fills.Add(up)
            End If
            VELBENO_COM.Release(value) : VELBENO_COM.Release(flag)
        Next
        Return fills
    End Function

    ''' <summary>
    ''' Builds the chart of a waterfall block of m rows: invisible bases, the visible bar parts
    ''' coloured per bar, the labels and the category axis.
    ''' </summary>
    Friend Shared Sub AddWaterfallChart(ByRef ch As Excel.Chart, ByVal b As ChartBlock, ByVal Dest As String, ByVal m As Integer, ByVal vertical As Boolean, ByVal hasAxis As Boolean,
                                        ByVal rowFills As List(Of Color), ByVal rowPatterns As List(Of Integer))
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim length As Double = m * VELBENO_Language.ChtSizeFront
        Dim mainType As XlChartType = If(vertical, XlChartType.xlBarStacked, XlChartType.xlColumnStacked)
        If vertical Then
            ch = AddBlockChart(b, Dest, "1S", VELBENO_Language.ChtHeight, length, mainType)
        Else
            ch = AddBlockChart(b, Dest, "1S", length, VELBENO_Language.ChtHeight, mainType)
        End If
        Try
            seriesCol = ch.SeriesCollection
            Dim weight As Double = My.Settings.StyleActiveColumnLineSize1
            For Each part As String In {"_DATA_BASE_PL", "_DATA_BASE_MN", "_DATA_BAR_PL", "_DATA_BAR_MN"}
                ser = seriesCol.NewSeries
                ser.Name = If(part.StartsWith("_DATA_BASE"), "Base", "Bars") & If(part.EndsWith("PL"), " +", " -")
                ser.ChartType = mainType
                ser.Values = b.SeriesRef(part)
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                If part.StartsWith("_DATA_BASE") Then
                    ser.Format.Fill.Visible = MsoTriState.msoFalse
                    ser.Format.Line.Visible = MsoTriState.msoFalse
                Else
                    ColorWaterfallPoints(ser, rowFills, rowPatterns, weight)
                End If
                VELBENO_COM.Release(ser)
            Next
            Try
                ser = seriesCol.Item(1)
                group = ser.Parent
                group.Overlap = 100
                group.GapWidth = 50
            Catch exGroup As Exception
                Log.Warn(exGroup, "Waterfall group spacing")
            End Try
            VELBENO_COM.Release(group) : VELBENO_COM.Release(ser)

            If vertical Then
                AddLinkedLabelSeries(ch, b, "Labels +", "_LAB_FRONT_VAL_PL", "_LAB_FRONT_POS", 15, m, XlDataLabelPosition.xlLabelPositionRight)
                AddLinkedLabelSeries(ch, b, "Labels -", "_LAB_FRONT_VAL_MN", "_LAB_FRONT_POS", 15, m, XlDataLabelPosition.xlLabelPositionLeft)
            Else
                AddLinkedLabelSeries(ch, b, "Labels +", "_LAB_FRONT_POS", "_LAB_FRONT_VAL_PL", 15, m, XlDataLabelPosition.xlLabelPositionAbove)
                AddLinkedLabelSeries(ch, b, "Labels -", "_LAB_FRONT_POS", "_LAB_FRONT_VAL_MN", 15, m, XlDataLabelPosition.xlLabelPositionBelow)
            End If
            If b.HasName("_DATA_AXIS_PLOT") Then AddAxisPlotSeries(ch, b, m, vertical, False) Else AddAxisSeries(ch, m, vertical)

            If vertical AndAlso ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
            End If
            FinishChart(ch, hasAxis, If(vertical, VELBENO_Language.ChtHeight, length))
            If vertical Then ch.ChartArea.Height = length
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>Gives each point of a bar series the fill of its row.</summary>
    Friend Shared Sub ColorWaterfallPoints(ByVal ser As Excel.Series, ByVal rowFills As List(Of Color), ByVal rowPatterns As List(Of Integer), ByVal weight As Double)
        Dim points As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Try
            If rowFills.Count > 0 Then ApplyFill(ser.Format, rowFills(0), rowPatterns(0), rowFills(0), weight)
            points = ser.Points
            For i As Integer = 1 To Math.Min(points.Count, rowFills.Count)
                pt = points.Item(i)
                ApplyFill(pt.Format, rowFills(i - 1), rowPatterns(i - 1), rowFills(i - 1), weight)
                VELBENO_COM.Release(pt)
            Next
        Catch ex As Exception
            Log.Warn(ex, "Waterfall point colours")
        Finally
            VELBENO_COM.Release(pt) : VELBENO_COM.Release(points)
        End Try
    End Sub

    ''' <summary>
    ''' A label carrier whose points sit at the label anchors and whose labels show the label
    ''' values of column textOffset, linked cell by cell.
    ''' </summary>
    Friend Shared Sub AddLinkedLabelSeries(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal name As String, ByVal xSuffix As String, ByVal ySuffix As String,
                                           ByVal textOffset As Integer, ByVal m As Integer, ByVal position As XlDataLabelPosition)
        AddLabelSeries(ch, name, b.SeriesRef(xSuffix), b.SeriesRef(ySuffix), position)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.Item(seriesCol.Count)
        LinkLabels(ser, b, textOffset, m)
        VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
    End Sub

    ''' <summary>Links the data label of point i to the calc cell of column textOffset, row i.</summary>
    Friend Shared Sub LinkLabels(ByVal ser As Excel.Series, ByVal b As ChartBlock, ByVal textOffset As Integer, ByVal m As Integer)
        Dim points As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Dim lbl As Excel.DataLabel = Nothing
        Try
            points = ser.Points
            For i As Integer = 1 To Math.Min(points.Count, m)
                pt = points.Item(i)
                pt.HasDataLabel = True
                lbl = pt.DataLabel
                lbl.Formula = "='" & b.CalcSheet.Name & "'!" & b.Addr(textOffset, i)
                VELBENO_COM.Release(lbl) : VELBENO_COM.Release(pt)
            Next
        Catch ex As Exception
            Log.Warn(ex, "Waterfall label links")
        Finally
            VELBENO_COM.Release(lbl) : VELBENO_COM.Release(pt) : VELBENO_COM.Release(points)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the colour choice of a waterfall in the name _DATA_COLOR_SETTING, as "[part1][part2]..."
    ''' like the pivot settings, so a refresh colours the new bars the same way.
    ''' </summary>
    Friend Shared Sub WriteColorSetting(ByVal b As ChartBlock, ByVal ParamArray parts() As String)
        VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_COLOR_SETTING", "[" & String.Join("][", parts) & "]"))
    End Sub

    ''' <summary>The parts of _DATA_COLOR_SETTING; empty when the name is missing.</summary>
    Friend Shared Function ReadColorSetting(ByVal b As ChartBlock) As List(Of String)
        Dim parts As New List(Of String)
        Dim nm As Excel.Name = Nothing
        Try
            nm = b.Names.Item(b.DataPrefix & "_DATA_COLOR_SETTING")
            For Each found As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(CStr(nm.RefersTo), "\[(.*?)\]")
                parts.Add(found.Groups(1).Value)
            Next
        Catch ex As Exception
            Log.Warn(ex, "No colour setting")
        Finally
            VELBENO_COM.Release(nm)
        End Try
        Return parts
    End Function

#Region "Waterfall"

    ''' <summary>
    ''' Writes a waterfall block: +1 the joined front input (_DATA_FRONT_INPUT), +3 axis input,
    ''' +4 the values ("" as 0, _DATA_FRONT), +26 total flags (the rows in totalRows), then the
    ''' waterfall columns. A bar in the scenario colour (a total, or any bar with constColor) takes
    ''' the format of its row in rowFormats (its front slot's), else fmt. Returns the row fills.
    ''' </summary>
    Friend Shared Function WriteWaterfallData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal axis As SourceData, ByVal n As Integer,
                                              ByVal totalRows As List(Of Integer), ByVal constColor As Boolean, ByVal colorType As String, ByVal fmt As Integer,
                                              Optional ByVal rowFormats As List(Of Integer) = Nothing) As List(Of Color)
        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT_INPUT", 1, front.Count))
        WriteFormulaColumn(b, 4, n, Function(r) If(r <= front.Count, "=IF(" & b.Addr(1, r) & "="""",0," & b.Addr(1, r) & ")", "=0"))
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT", 4, n))
        WriteValueColumn(b, 26, n, Function(r) If(totalRows.Contains(r), 1, 0))
        If axis.Count > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, axis.Count))
            WriteWaterfallAxis(b, n, Function(r) AxisLabelExpression(axis, r - 1))
        End If

        Dim scenFill As Color, scenLine As Color, pattern As Integer, lineSize As Double, linePattern As Integer, lineStyle As Integer
        ColumnStyle(fmt, scenFill, scenLine, pattern, lineSize, linePattern, lineStyle)
        Dim up As Color, down As Color
        If constColor Then
            up = scenFill : down = scenFill
        Else
            VarianceColors(colorType, False, up, down)
        End If
        Dim fills As List(Of Color) = WaterfallRowFills(b, n, Function(r) scenFill, up, down)
        Dim patterns As New List(Of Integer)
        For r As Integer = 1 To n
            Dim rowFill As Color = scenFill, rowPattern As Integer = pattern
            If rowFormats IsNot Nothing AndAlso r <= rowFormats.Count Then ColumnStyle(rowFormats(r - 1), rowFill, scenLine, rowPattern, lineSize, linePattern, lineStyle)
            If constColor OrElse totalRows.Contains(r) Then fills(r - 1) = rowFill
            patterns.Add(If(constColor OrElse totalRows.Contains(r), rowPattern, 0))
        Next
        WriteWaterfallColumns(b, n, fills, patterns)
        Return fills
    End Function

    ''' <summary>
    ''' The rows drawn as totals: the given ones, and with a pivot's grand total its last row.
    ''' </summary>
    Friend Shared Function WaterfallTotalRows(ByVal given As List(Of Integer), ByVal pivotGrandTotal As Boolean, ByVal n As Integer) As List(Of Integer)
        Dim rows As New List(Of Integer)
        If given IsNot Nothing Then rows.AddRange(given)
        If pivotGrandTotal AndAlso n > 0 AndAlso Not rows.Contains(n) Then rows.Add(n)
        Return rows
    End Function

    ''' <summary>Builds a WATERFALLHOR or WATERFALLVER chart; formats holds the scenario format of each front slot.</summary>
    Friend Shared Sub WaterfallChart(ByVal typeCode As String, ByVal vertical As Boolean, ByVal Dest As String, ByVal fronts() As String, ByVal formats() As Integer, ByVal axes() As String,
                                     ByVal constColor As Boolean, ByVal colorType As String, ByVal totals As List(Of Integer),
                                     ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal field As String,
                                     ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Try
            Dim front As SourceData, axis As SourceData
            If pivot Then
                front = SourceData.FromPivot(ptSheet, ptName, field, grandTotal, smartSort)
                axis = front.AxisFromItems()
            Else
                front = SourceData.FromRanges(fronts)
                axis = SourceData.FromRanges(axes)
            End If
            If front.Count = 0 Then Throw New ArgumentException("No data for the " & typeCode & " chart.")
            Dim n As Integer = Math.Max(front.Count, axis.Count)
            Dim hasAxis As Boolean = axis.Count > 0 And (Not pivot Or axisBool)
            Dim totalRows As List(Of Integer) = WaterfallTotalRows(totals, pivot And grandTotal, n)
            Dim rowFormats As List(Of Integer) = SlotsOfRows(fronts, pivot, n).Select(Function(slot) formats(slot)).ToList()

            b = ChartBlock.Open(typeCode, n)
            Dim fills As List(Of Color) = WriteWaterfallData(b, front, axis, n, totalRows, constColor, colorType, formats(0), rowFormats)
            WritePivotSetting(b, "_DATA_FRONT_INPUT_PT", ptSheet, ptName, field, grandTotal, smartSort, axisBool)
            WriteColorSetting(b, constColor.ToString, colorType, formats(0).ToString, String.Join(",", rowFormats))
            AddWaterfallChart(ch, b, Dest, n, vertical, hasAxis, fills, PatternsOf(b, n))
        Catch ex As Exception
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>The fill patterns the block keeps per bar (_DATA_FRONT_HIGHLIGHT_P).</summary>
    Friend Shared Function PatternsOf(ByVal b As ChartBlock, ByVal m As Integer) As List(Of Integer)
        Dim patterns As New List(Of Integer)
        For r As Integer = 1 To m
            Dim cell As Excel.Range = b.Cell(33, r)
            patterns.Add(If(IsNumeric(cell.Value), CInt(cell.Value), 0))
            VELBENO_COM.Release(cell)
        Next
        Return patterns
    End Function

#End Region

#Region "Variance waterfall"

    ''' <summary>
    ''' Writes a variance-waterfall block of n + 2 rows: the back total first, one variance
    ''' (front - back) per category, the front total last. +1 front input
    ''' (_DATA_POSITIVE_INPUT), +2 back input (_DATA_NEGATIVE_INPUT), +3 axis input, +4 the bar
    ''' values, +26 total flags (first, last and the given rows), then the waterfall columns, +34
    ''' the zero baseline, one row longer (_DATA_AXIS_PLOT); the two totals are labelled with the
    ''' scenario names of their formats. Returns the row fills.
    ''' </summary>
    Friend Shared Function WriteVarianceWaterfallData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal back As SourceData, ByVal axis As SourceData, ByVal n As Integer,
                                                      ByVal extraTotals As List(Of Integer), ByVal direction As String, ByVal frontFmt As Integer, ByVal backFmt As Integer) As List(Of Color)
        Dim m As Integer = n + 2
        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE_INPUT", 1, front.Count))
        WriteInputColumn(b, 2, back)
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE_INPUT", 2, back.Count))
        Dim frontCol As String = b.Addr(1, 1) & ":" & b.Addr(1, Math.Max(front.Count, 1))
        Dim backCol As String = b.Addr(2, 1) & ":" & b.Addr(2, Math.Max(back.Count, 1))
        WriteFormulaColumn(b, 4, m, Function(r)
                                        If r = 1 Then Return "=SUM(" & backCol & ")"
                                        If r = m Then Return "=SUM(" & frontCol & ")"
                                        Return "=IFERROR(" & b.Addr(1, r - 1) & "-" & b.Addr(2, r - 1) & ",0)"
                                    End Function)
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT", 4, m))
        Dim totalRows As New List(Of Integer) From {1, m}
        If extraTotals IsNot Nothing Then totalRows.AddRange(extraTotals.Select(Function(i) i + 1))
        WriteValueColumn(b, 26, m, Function(r) If(totalRows.Contains(r), 1, 0))

        If axis.Count > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, axis.Count))
        End If
        Dim backName As String = ScenarioName(backFmt), frontName As String = ScenarioName(frontFmt)
        WriteWaterfallAxis(b, m, Function(r)
                                     If r = 1 Then Return """" & backName & """"
                                     If r = m Then Return """" & frontName & """"
                                     Return AxisLabelExpression(axis, r - 2)
                                 End Function)

        Dim backFill As Color, frontFill As Color, line As Color, lineSize As Double, linePattern As Integer, lineStyle As Integer
        Dim backPattern As Integer, frontPattern As Integer
        ColumnStyle(backFmt, backFill, line, backPattern, lineSize, linePattern, lineStyle)
        ColumnStyle(frontFmt, frontFill, line, frontPattern, lineSize, linePattern, lineStyle)
        Dim up As Color, down As Color
        VarianceColors(direction, False, up, down)
        Dim fills As List(Of Color) = WaterfallRowFills(b, m, Function(r) If(r = 1, backFill, frontFill), up, down)
        Dim patterns As New List(Of Integer)
        For r As Integer = 1 To m
            patterns.Add(If(r = 1, backPattern, If(totalRows.Contains(r), frontPattern, 0)))
        Next
        WriteWaterfallColumns(b, m, fills, patterns)
        ' The baseline: one zero more than there are bars, as the variance charts keep it.
        WriteValueColumn(b, 34, m + 1, Function(r) 0)
        VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_PLOT", 34, m + 1))
        Return fills
    End Function

    ''' <summary>The scenario name of format index fmt (0 to 3) in the active style.</summary>
    Friend Shared Function ScenarioName(ByVal fmt As Integer) As String
        Select Case fmt
            Case 1 : Return My.Settings.StyleActiveScenario2
            Case 2 : Return My.Settings.StyleActiveScenario3
            Case 3 : Return My.Settings.StyleActiveScenario4
            Case Else : Return My.Settings.StyleActiveScenario1
        End Select
    End Function

    ''' <summary>Builds a VARIANCEWATHOR or VARIANCEWATVER chart.</summary>
    Friend Shared Sub VarianceWaterfallChart(ByVal typeCode As String, ByVal vertical As Boolean, ByVal Dest As String,
                                             ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String, ByVal frontFmt As Integer, ByVal backFmt As Integer,
                                             ByVal direction As String, ByVal totals As List(Of Integer),
                                             ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal fieldFront As String, ByVal fieldBack As String,
                                             ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Try
            Dim front As SourceData = Nothing, back As SourceData = Nothing, axis As SourceData = Nothing
            ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, fieldFront, fieldBack, grandTotal, smartSort, front, back, axis)
            If front.Count = 0 OrElse back.Count = 0 Then Throw New ArgumentException("The " & typeCode & " chart needs front and back data.")
            Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))
            Dim hasAxis As Boolean = Not pivot Or axisBool

            b = ChartBlock.Open(typeCode, n + 2)
            Dim fills As List(Of Color) = WriteVarianceWaterfallData(b, front, back, axis, n, totals, direction, frontFmt, backFmt)
            WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, fieldFront, grandTotal, smartSort, axisBool)
            WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, fieldBack, grandTotal, smartSort, axisBool)
            WriteColorSetting(b, direction, frontFmt.ToString, backFmt.ToString)
            AddWaterfallChart(ch, b, Dest, n + 2, vertical, hasAxis, fills, PatternsOf(b, n + 2))
        Catch ex As Exception
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

#End Region

End Class
