Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

''' <summary>
''' Variance area charts. VARIANCEAREAZERO draws the variance front - back as a line over zero
''' with the area above zero and the area below zero in the variance colours; its block has the
''' layout RefreshChartDataVARIANCEAREAZERO re-points (data points 100 apart, a point between two
''' neighbours where the line crosses zero). VARIANCEAREAINPUT (standard) draws the front and the
''' back line and colours the area between them by which of the two is higher.
''' </summary>
Partial Public Class VELBENO_Charts

#Region "Zero line"

    ''' <summary>
    ''' Writes a zero-line variance-area block of 3n rows, as RefreshChartDataVARIANCEAREAZERO
    ''' writes it: +1/+2/+3 front, back and axis inputs, +4/+5 front and back on the odd rows of
    ''' 2n - 1 (_DATA_POSITIVE, _DATA_NEGATIVE), +7 x positions (_DAT), +8 the variances with the
    ''' zero crossings between them (_VAL), +9/+10 their parts below and above zero (_NEG, _POS),
    ''' +6 axis labels, +11 the variance per category (_MAIN), +12 its x positions (_LABELS_AXIS),
    ''' +13 to +15 label values, +16 switch, +17/+18 labels by sign, +20 the axis line's x
    ''' positions (_XAXIS), +21 the variance with 0 for gaps (_DATA_SCALE1), +40 to +50 line and
    ''' marker colours, +60/+61 the markers and their flags (rowMarkers, one per front row).
    ''' </summary>
    Friend Shared Sub WriteAreaZeroData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal back As SourceData, ByVal axis As SourceData,
                                        ByVal rowMarkers As List(Of Boolean), ByVal posColor As Color, ByVal negColor As Color, ByVal lineColor As Color, ByVal markerColor As Color, ByVal markerPattern As Integer)
        Dim n As Integer = front.Count
        Dim nB As Integer = back.Count
        ' Each front row becomes two chart rows, giving m = 2n - 1 rows: data point i sits on an
        ' odd row and the row after it holds the point between i and i + 1. With n = 3, data
        ' points use rows 1, 3 and 5, and the in-between points use rows 2 and 4.
        Dim m As Integer = 2 * n - 1
        ' Maps data point i to its row: odd(1) = 1, odd(3) = 5.
        Dim odd As Func(Of Integer, Integer) = Function(i) 2 * i - 1

        ' The input columns keep dense rows 1..n. Only the cleaned columns 4 and 5 and the columns
        ' derived from them use the spread-out odd rows.
        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE_INPUT", 1, n))
        WriteInputColumn(b, 2, back)
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE_INPUT", 2, nB))
        ' A blank or text input becomes #N/A. The variance on that row is then #N/A too, so the
        ' line and both areas break there instead of falling to zero.
        For i As Integer = 1 To n
            Dim cell As Excel.Range = b.Cell(4, odd(i))
            cell.Formula = "=IF(OR(ISBLANK(" & b.Addr(1, i) & "),ISTEXT(" & b.Addr(1, i) & ")),NA()," & b.Addr(1, i) & ")"
            VELBENO_COM.Release(cell)
        Next
        ' Back rows use the same odd-row spacing, so back row i lines up with front row i. The
        ' variance loop below runs over front rows only, so back rows past n never reach it.
        For i As Integer = 1 To nB
            Dim cell As Excel.Range = b.Cell(5, odd(i))
            cell.Formula = "=IF(OR(ISBLANK(" & b.Addr(2, i) & "),ISTEXT(" & b.Addr(2, i) & ")),NA()," & b.Addr(2, i) & ")"
            VELBENO_COM.Release(cell)
        Next
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE", 4, m))
        ' _DATA_NEGATIVE spans 2nB - 1 rows, its own length, which can differ from m.
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE", 5, 2 * nB - 1))

        ' Variances, with a point between each two: 0 where the line crosses zero, else their mean.
        For i As Integer = 1 To n
            ' The odd row holds the variance of data point i: front 120 and back 100 give 20.
            Dim cell As Excel.Range = b.Cell(8, odd(i))
            cell.Formula = "=" & b.Addr(4, odd(i)) & "-" & b.Addr(5, odd(i))
            VELBENO_COM.Release(cell)
            If i < n Then
                cell = b.Cell(8, 2 * i)
                ' If the two neighbouring variances have opposite signs, their product is below
                ' zero and the in-between point is 0, the zero crossing. Otherwise it is their
                ' mean, which lies on the straight segment and adds no bend. For example, 10 and
                ' -5 give 0, while 10 and 20 give 15. A zero at either end makes the product 0, so
                ' the mean is used.
                cell.Formula = "=IF(" & b.Addr(8, odd(i)) & "*" & b.Addr(8, odd(i + 1)) & "<0,0,(" & b.Addr(8, odd(i)) & "+" & b.Addr(8, odd(i + 1)) & ")/2)"
                VELBENO_COM.Release(cell)
            End If
        Next
        VELBENO_COM.Release(b.SetColumnName("_VAL", 8, m))
        ' _NEG and _POS split every row of _VAL at zero. Each sign change has a row at exactly 0,
        ' so the negative and positive areas meet at the crossing instead of overlapping. An #N/A
        ' variance stays #N/A in both columns.
        WriteFormulaColumn(b, 9, m, Function(r) "=MIN(0," & b.Addr(8, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_NEG", 9, m))
        WriteFormulaColumn(b, 10, m, Function(r) "=MAX(0," & b.Addr(8, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_POS", 10, m))

        ' x positions: data points 100 apart, the point between them where the line crosses zero.
        For i As Integer = 1 To n
            Dim cell As Excel.Range = b.Cell(7, odd(i))
            ' The first data point sits at x = 1, and each later one is 100 further, so point i
            ' sits at 1 + 100(i - 1): that is, 1, 101, 201.
            If i = 1 Then
                cell.Value = 1
            Else
                cell.Formula = "=" & b.Addr(7, odd(i - 1)) & "+100"
                ' The odd-row cell is released here because the variable is reused for the
                ' in-between cell. The release after the If covers the last cell held in either
                ' branch.
                VELBENO_COM.Release(cell)
                cell = b.Cell(7, 2 * i - 2)
                ' The in-between x comes from linear interpolation: (mid - prev)/(next - prev) of
                ' the way from the previous data point's x to the next one's. For variances 10
                ' then -5, the 0 lies 10/15 of the way along, at 1 + 66.7 = 67.7. Same-sign
                ' neighbours give exactly halfway, 51. Equal neighbours would divide by zero, and
                ' IFERROR then uses 1, placing the point at the next data point's x.
                cell.Formula = "=IFERROR((" & b.Addr(8, 2 * i - 2) & "-" & b.Addr(8, odd(i - 1)) & ")/(" & b.Addr(8, odd(i)) & "-" & b.Addr(8, odd(i - 1)) & "),1)*(" &
                               b.Addr(7, odd(i)) & "-" & b.Addr(7, odd(i - 1)) & ")+" & b.Addr(7, odd(i - 1))
            End If
            VELBENO_COM.Release(cell)
        Next
        VELBENO_COM.Release(b.SetColumnName("_DAT", 7, m))

        ' Axis labels
        If axis.Count > 0 Then
            ' Axis labels stay on dense rows 1..axis.Count, one per category, the same layout
            ' WriteTornadoData and WriteAreaStandardData use.
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, axis.Count))
            ' Every axis flag starts at 1. A row whose flag in column -1 is 0 shows an empty
            ' label, and a blank input shows a single space.
            WriteValueColumn(b, -1, axis.Count, Function(r) 1)
            WriteFormulaColumn(b, 6, axis.Count, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, axis.Count))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, axis.Count))
        End If
        ' _XAXIS has n + 1 x values from -49 in steps of 100, reaching half a step before the
        ' first data point and half a step after the last. With n = 3 they are -49, 51, 151 and
        ' 251.
        WriteValueColumn(b, 20, n + 1, Function(r) -49 + 100 * (r - 1))
        VELBENO_COM.Release(b.SetColumnName("_XAXIS", 20, n + 1))
        ' _LABELS_AXIS repeats the data points' x positions (1, 101, 201, ...) on dense rows. The
        ' variance line, markers and labels therefore sit on the data points and skip the crossing
        ' rows.
        WriteValueColumn(b, 12, n, Function(r) 1 + (r - 1) * 100)
        VELBENO_COM.Release(b.SetColumnName("_LABELS_AXIS", 12, n))

        ' Labels
        WriteFormulaColumn(b, 13, n, Function(r) "=IF(" & b.Addr(4, odd(r)) & "-" & b.Addr(5, odd(r)) & ">=0," & b.Addr(4, odd(r)) & "-" & b.Addr(5, odd(r)) & ","""")")
        ' Column 13 holds variances of zero or more and column 14 the negative ones, each ""
        ' otherwise. Column 15 takes whichever is filled, and IFERROR turns an #N/A variance into
        ' "".
        WriteFormulaColumn(b, 14, n, Function(r) "=IF(" & b.Addr(4, odd(r)) & "-" & b.Addr(5, odd(r)) & "<0," & b.Addr(4, odd(r)) & "-" & b.Addr(5, odd(r)) & ","""")")
        WriteFormulaColumn(b, 15, n, Function(r) "=IFERROR(IF(" & b.Addr(13, r) & "=""""," & b.Addr(14, r) & "," & b.Addr(13, r) & "),"""")")
        Dim sw As Excel.Range = b.Cell(16, 1)
        ' The switch is written only when the cell is empty, so a value already there is kept when
        ' the block is written again.
        If sw.Value Is Nothing OrElse CStr(sw.Value) = "" Then sw.Value = 1
        VELBENO_COM.Release(sw)
        VELBENO_COM.Release(b.SetCellName("_LAB_FRONT_SWITCH", 16, 1))
        ' This gets the variances of column 15 and the switch at 16, and fills columns 17 and 18
        ' under the names that the "Labels +" and "Labels -" series plot.
        WriteLabelColumns(b, 15, n, 16, 17, 18, "_LAB_FRONT_VAL_PL", "_LAB_FRONT_VAL_MN")
        ' "" becomes #N/A so the variance line leaves a gap at rows without a value instead of
        ' plotting zero.
        WriteFormulaColumn(b, 11, n, Function(r) "=IF(" & b.Addr(15, r) & "="""",NA()," & b.Addr(15, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_MAIN", 11, n))
        ' Gaps count as 0 here, so the scale ranges passed below hold a number on every row.
        WriteFormulaColumn(b, 21, n, Function(r) "=IFERROR(" & b.Addr(4, odd(r)) & "-" & b.Addr(5, odd(r)) & ",0)")
        VELBENO_COM.Release(b.SetColumnName("_DATA_SCALE1", 21, n))
        WriteScaleCells(b, 62, New List(Of String) From {b.Addr(21, 1) & ":" & b.Addr(21, n)})

        ' Markers
        WriteValueColumn(b, 61, n, Function(r) If(rowMarkers(r - 1), 1, 0))
        ' rowMarkers is read at r - 1 for r up to n, so it needs at least n flags. SlotsOfRows
        ' pads its list to n, so the list built in VarianceAreaZeroChart has them.
        VELBENO_COM.Release(b.SetColumnName("_MARKER_FRONT_CHECK", 61, n))
        ' A marker shows only where the row's flag is 1 and _MAIN holds a value. _MAIN's #N/A is
        ' neither blank nor text, so it passes through as #N/A.
        WriteFormulaColumn(b, 60, n, Function(r) "=IF(" & b.Addr(61, r) & "<>1,NA(),IF(OR(ISBLANK(" & b.Addr(11, r) & "),ISTEXT(" & b.Addr(11, r) & ")),NA()," & b.Addr(11, r) & "))")
        VELBENO_COM.Release(b.SetColumnName("_MARKER_FRONT", 60, n))
        ' Cell 35 is 1 when any row has a marker flag.
        b.Cell(35, 1).Value = If(rowMarkers.Contains(True), 1, 0)
        VELBENO_COM.Release(b.SetCellName("_MARKERS", 35, 1))

        ' Colours: line and markers of the variance, areas above and below zero.
        WriteColorColumns(b, 40, n, "_FRONT_HIGHLIGHT_", lineColor, Nothing)
        ' Each call fills five columns, or six when a pattern is given: 40 to 44, 45 to 50, 30 to
        ' 34 and 51 to 56.
        WriteColorColumns(b, 45, n, "_FRONT_MARKERS_HIGHLIGHT_", markerColor, markerPattern)
        WriteColorColumns(b, 30, n, "_BACK_HIGHLIGHT_", posColor, Nothing)
        ' The back-marker columns carry the negative colour with pattern 0, while the back
        ' highlight carries the positive colour.
        WriteColorColumns(b, 51, n, "_BACK_MARKERS_HIGHLIGHT_", negColor, 0)
    End Sub

    ''' <summary>Writes C (0), A, R, G, B and, when given, P columns of one colour and names them baseName &amp; tag.</summary>
    Private Shared Sub WriteColorColumns(ByVal b As ChartBlock, ByVal offset As Integer, ByVal count As Integer, ByVal baseName As String, ByVal color As Color, ByVal pattern As Integer?)
        ' Column C is always 0, and A, R, G and B are the colour's channels as integers.
        Dim values As New List(Of Object) From {0, CInt(color.A), CInt(color.R), CInt(color.G), CInt(color.B)}
        Dim tags As New List(Of String) From {"C", "A", "R", "G", "B"}
        ' In a one-line If, both statements after Then depend on the condition, so the P column is
        ' added only with a pattern.
        If pattern.HasValue Then values.Add(pattern.Value) : tags.Add("P")
        For i As Integer = 0 To values.Count - 1
            ' Copying into v, which is declared inside the loop, gives each lambda its own value
            ' rather than one shared through the loop index.
            Dim v As Object = values(i)
            WriteValueColumn(b, offset + i, count, Function(r) v)
            VELBENO_COM.Release(b.SetColumnName(baseName & tags(i), offset + i, count))
        Next
    End Sub

    ''' <summary>Builds a VARIANCEAREAZERO chart; markers and markerFmts hold each front slot's marker flag and format.</summary>
    Friend Shared Sub VarianceAreaZeroChart(ByVal Dest As String, ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                            ByVal varianceType As String, ByVal markers() As Boolean, ByVal markerFmts() As Integer,
                                            ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal fieldFront As String, ByVal fieldBack As String,
                                            ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Const typeCode As String = "VARIANCEAREAZERO"
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Try
            Dim front As SourceData = Nothing, back As SourceData = Nothing, axis As SourceData = Nothing
            ' front, back and axis are filled through ReadFrontBack's ByRef arguments.
            ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, fieldFront, fieldBack, grandTotal, smartSort, front, back, axis)
            ' An empty side throws. The Catch below passes the error to CreationFailed with
            ' whatever chart exists so far.
            If front.Count = 0 OrElse back.Count = 0 Then Throw New ArgumentException("The " & typeCode & " chart needs front and back data.")
            Dim n As Integer = front.Count
            ' With a pivot, category labels show only when axisBool is set; without one, they show
            ' whenever axis rows exist.
            Dim hasAxis As Boolean = axis.Count > 0 And (Not pivot Or axisBool)
            ' The marker flag and format of each front row: those of its slot.
            Dim slots As List(Of Integer) = SlotsOfRows(fronts, pivot, n)
            ' Each front row takes the marker flag and marker format of its slot. With a pivot,
            ' every row is slot 0.
            Dim rowMarkers As List(Of Boolean) = slots.Select(Function(slot) markers(slot)).ToList()
            Dim rowMarkerFmts As List(Of Integer) = slots.Select(Function(slot) markerFmts(slot)).ToList()

            Dim posColor As Color, negColor As Color
            VarianceColors(varianceType, False, posColor, negColor)
            Dim lineColor As Color = My.Settings.StyleActiveVarRelScenario1MarkerColor
            Dim markerColor As Color, markerStyle As Integer
            ' The marker colour and style for the whole series come from slot 0's format.
            ' FormatSlotMarkers later restyles the points of other formats.
            MarkerStyleOf(markerFmts(0), markerColor, markerStyle)
            ' The block gets three times the longest input as its row count, leaving room for the
            ' 2n - 1 spread-out rows.
            b = ChartBlock.Open(typeCode, 3 * Math.Max(n, Math.Max(back.Count, axis.Count)))
            WriteAreaZeroData(b, front, back, axis, rowMarkers, posColor, negColor, lineColor, markerColor, 0)
            WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, fieldFront, grandTotal, smartSort, axisBool)
            WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, fieldBack, grandTotal, smartSort, axisBool)

            Dim length As Double = n * VELBENO_Language.ChtSizeFront
            ch = AddBlockChart(b, Dest, "1S", length, VELBENO_Language.ChtHeight, XlChartType.xlXYScatterLinesNoMarkers)
            seriesCol = ch.SeriesCollection
            ' The areas above and below zero, on the x positions with the crossings.
            For Each part As String In {"_NEG", "_POS"}
                ' The areas use _DAT, the x positions that include the crossings, so each fill
                ' changes colour exactly at the zero point between two data points.
                ser = seriesCol.NewSeries
                ser.Name = If(part = "_POS", "Positive", "Negative")
                ser.ChartType = XlChartType.xlArea
                ser.XValues = b.SeriesRef("_DAT")
                ser.Values = b.SeriesRef(part)
                ApplyFill(ser.Format, If(part = "_POS", posColor, negColor), 0, If(part = "_POS", posColor, negColor), 0)
                ser.Format.Line.Visible = MsoTriState.msoFalse
                VELBENO_COM.Release(ser)
            Next
            ' The category labels.
            ser = seriesCol.NewSeries
            ' This invisible line of zeros, with no markers, has the category labels as x values
            ' when hasAxis is set.
            ser.Name = "Axis support"
            ser.ChartType = XlChartType.xlLine
            ' zeros(n - 1) holds n elements, one per category.
            Dim zeros(n - 1) As Integer
            ser.Values = zeros
            If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
            ser.Format.Line.Visible = MsoTriState.msoFalse
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            VELBENO_COM.Release(ser)
            ' The variance line through the data points, the markers, the zero line.
            ser = seriesCol.NewSeries
            ser.Name = "Variance"
            ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
            ser.XValues = b.SeriesRef("_LABELS_AXIS")
            ' The line runs through the data points only, not the crossing rows. #N/A in _MAIN
            ' breaks it at gaps.
            ser.Values = b.SeriesRef("_MAIN")
            With ser.Format.Line
                .Visible = MsoTriState.msoTrue
                .ForeColor.RGB = RGB(lineColor.R, lineColor.G, lineColor.B)
                .Weight = CSng(My.Settings.StyleActiveVarRelLineScenario1Weight)
            End With
            VELBENO_COM.Release(ser)
            ser = seriesCol.NewSeries
            ser.Name = "Markers"
            ser.ChartType = XlChartType.xlXYScatter
            ser.XValues = b.SeriesRef("_LABELS_AXIS")
            ' _MARKER_FRONT is #N/A on unflagged rows, so only flagged rows show a marker.
            ser.Values = b.SeriesRef("_MARKER_FRONT")
            ser.Format.Line.Visible = MsoTriState.msoFalse
            ApplyMarker(ser, markerColor, markerStyle)
            ' ApplyMarker gives the whole series slot 0's marker, and then points whose slot
            ' format differs are restyled.
            FormatSlotMarkers(ser, rowMarkerFmts)
            VELBENO_COM.Release(ser)
            ser = seriesCol.NewSeries
            ser.Name = "Axis"
            ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
            ser.XValues = b.SeriesRef("_XAXIS")
            ' axisZeros(n) holds n + 1 zeros, matching the n + 1 x values of _XAXIS, so the zero
            ' line spans half a step beyond the first and last points.
            Dim axisZeros(n) As Integer
            ser.Values = axisZeros
            Dim axisColor As Color = My.Settings.StyleActiveVarAbsAxisScenario1Color
            With ser.Format.Line
                .Visible = MsoTriState.msoTrue
                .ForeColor.RGB = RGB(axisColor.R, axisColor.G, axisColor.B)
                .Weight = CSng(My.Settings.StyleActiveVarAbsAxisScenario1Weight)
            End With
            VELBENO_COM.Release(ser)
            ' Both label series sit at the data points' x positions: "+" puts its labels above and
            ' "-" below.
            AddLabelSeries(ch, "Labels +", b.SeriesRef("_LABELS_AXIS"), b.SeriesRef("_LAB_FRONT_VAL_PL"), XlDataLabelPosition.xlLabelPositionAbove)
            AddLabelSeries(ch, "Labels -", b.SeriesRef("_LABELS_AXIS"), b.SeriesRef("_LAB_FRONT_VAL_MN"), XlDataLabelPosition.xlLabelPositionBelow)
            FinishChart(ch, hasAxis, length)
        Catch ex As Exception
            ' The lower-case type code names the chart kind for CreationFailed.
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            ' This runs on success and failure alike, so COM references and the block are released
            ' even when creation throws.
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>The marker colour and style of scenario fmt (0 to 3) in the active style.</summary>
    Friend Shared Sub MarkerStyleOf(ByVal fmt As Integer, ByRef color As Color, ByRef style As Integer)
        ' Formats 1 to 3 choose marker settings 2 to 4. 0, and any value outside 1 to 3, falls to
        ' setting 1.
        Select Case fmt
            Case 1 : color = My.Settings.StyleActiveMarkerColor2 : style = My.Settings.StyleActiveMarkerStyle2
            Case 2 : color = My.Settings.StyleActiveMarkerColor3 : style = My.Settings.StyleActiveMarkerStyle3
            Case 3 : color = My.Settings.StyleActiveMarkerColor4 : style = My.Settings.StyleActiveMarkerStyle4
            Case Else : color = My.Settings.StyleActiveMarkerColor1 : style = My.Settings.StyleActiveMarkerStyle1
        End Select
    End Sub

    ''' <summary>The slot (0 to 3) of each of the count rows joined from ranges; slot 0 for a pivot's rows.</summary>
    Friend Shared Function SlotsOfRows(ByVal ranges() As String, ByVal pivot As Boolean, ByVal count As Integer) As List(Of Integer)
        Dim slots As New List(Of Integer)
        ' With a pivot, the upper bound -1 makes this loop run zero times, so every row gets slot
        ' 0 from the padding below.
        For slot As Integer = 0 To If(pivot, -1, 3)
            ' Each cell link of a slot's range adds one row of that slot, in the order Tornado
            ' joins slots through CellLinks. Ranges of 3, 0 and 2 cells in slots 0, 1 and 2 give
            ' 0, 0, 0, 2, 2.
            For Each link As String In CellLinks(ranges(slot)) : slots.Add(slot) : Next
        Next
        ' Pads to count with slot 0 so callers can index every row. A list already longer than
        ' count is returned unchanged.
        Do While slots.Count < count : slots.Add(0) : Loop
        Return slots
    End Function

    ''' <summary>
    ''' Gives each marker whose slot format differs from the series format (the first row's) the
    ''' marker colour and style of its slot, as FormatSlotPoints does for columns.
    ''' </summary>
    Friend Shared Sub FormatSlotMarkers(ByVal ser As Excel.Series, ByVal rowFormats As List(Of Integer))
        ' The callback restyles one point: the marker shape comes from its format's style code,
        ' with a solid fill in its colour.
        FormatSlotPoints(ser, rowFormats, Sub(pt, fmt)
                                              Dim color As Color, style As Integer
                                              MarkerStyleOf(fmt, color, style)
                                              pt.MarkerStyle = MarkerStyleCode(style)
                                              pt.Format.Fill.Solid()
                                              pt.Format.Fill.ForeColor.RGB = RGB(color.R, color.G, color.B)
                                          End Sub)
    End Sub

    ''' <summary>Gives a series markers of the given colour and style (codes as FormatLineSeries reads them).</summary>
    Friend Shared Sub ApplyMarker(ByVal ser As Excel.Series, ByVal color As Color, ByVal style As Integer)
        ' The fill is made solid before its colour is set.
        ser.MarkerStyle = MarkerStyleCode(style)
        ser.Format.Fill.Solid()
        ser.Format.Fill.ForeColor.RGB = RGB(color.R, color.G, color.B)
    End Sub

    ''' <summary>The marker of a style code (as FormatLineSeries reads them).</summary>
    Friend Shared Function MarkerStyleCode(ByVal style As Integer) As XlMarkerStyle
        Select Case style
            Case 1 : Return XlMarkerStyle.xlMarkerStyleSquare
            Case 2 : Return XlMarkerStyle.xlMarkerStyleDiamond
            Case 3 : Return XlMarkerStyle.xlMarkerStyleTriangle
            Case 4 : Return XlMarkerStyle.xlMarkerStyleX
            Case Else : Return XlMarkerStyle.xlMarkerStyleCircle
        End Select
    End Function

#End Region

#Region "Standard"

    ''' <summary>
    ''' Writes a standard variance-area block: +1/+2/+3 front, back and axis inputs
    ''' (_DATA_POSITIVE_INPUT, _DATA_NEGATIVE_INPUT, _DATA_AXIS_INPUT), +4/+5 the two lines
    ''' (_DATA_FRONT, _DATA_BACK; #N/A for gaps), +6 axis labels, +7 the lower of the two
    ''' (_DATA_AREA_BASE), +8 how far front lies above back (_DATA_AREA_POS), +9 how far below
    ''' (_DATA_AREA_NEG), +10 to +13 front labels (switch, positions, _LABELS_FRONT_POS/_NEG), +14
    ''' to +17 back labels, +20 to +23 scale cells, +28 to +39 / +40 to +51 colours of the two
    ''' lines, +52 the marker flags of front and back (_MARKERS).
    ''' </summary>
    Friend Shared Sub WriteAreaStandardData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal back As SourceData, ByVal axis As SourceData, ByVal n As Integer,
                                            ByVal frontLine As Color, ByVal backLine As Color, ByVal frontMarkers As Boolean, ByVal backMarkers As Boolean)
        ' Unlike the zero-line block, rows here are dense: row r is category r in every column.
        Dim nF As Integer = front.Count, nB As Integer = back.Count
        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE_INPUT", 1, nF))
        WriteInputColumn(b, 2, back)
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE_INPUT", 2, nB))
        If axis.Count > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, axis.Count))
            WriteValueColumn(b, -1, axis.Count, Function(r) 1)
            WriteFormulaColumn(b, 6, axis.Count, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, axis.Count))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, axis.Count))
        End If
        ' A blank input compares equal to "" and becomes #N/A, which breaks the line at that row.
        Dim lineOf As Func(Of String, String) = Function(a) "=IF(" & a & "="""",NA()," & a & ")"
        WriteFormulaColumn(b, 4, nF, Function(r) lineOf(b.Addr(1, r)))
        WriteFormulaColumn(b, 5, nB, Function(r) lineOf(b.Addr(2, r)))
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT", 4, nF))
        VELBENO_COM.Release(b.SetColumnName("_DATA_BACK", 5, nB))
        ' Stacking base, then pos, then neg reaches the higher line, because at most one of pos
        ' and neg is above 0. Front 120 and back 100 give base 100, pos 20, neg 0. Front 80 and
        ' back 100 give base 80, pos 0, neg 20. Where either line is #N/A, IFERROR gives 0 in all
        ' three columns, so no band is drawn.
        WriteFormulaColumn(b, 7, n, Function(r) "=IFERROR(MIN(" & b.Addr(4, r) & "," & b.Addr(5, r) & "),0)")
        WriteFormulaColumn(b, 8, n, Function(r) "=IFERROR(MAX(" & b.Addr(4, r) & "-" & b.Addr(5, r) & ",0),0)")
        WriteFormulaColumn(b, 9, n, Function(r) "=IFERROR(MAX(" & b.Addr(5, r) & "-" & b.Addr(4, r) & ",0),0)")
        VELBENO_COM.Release(b.SetColumnName("_DATA_AREA_BASE", 7, n))
        VELBENO_COM.Release(b.SetColumnName("_DATA_AREA_POS", 8, n))
        VELBENO_COM.Release(b.SetColumnName("_DATA_AREA_NEG", 9, n))

        ' Labels of both lines.
        For Each side As String In {"FRONT", "BACK"}
            ' Front labels use columns 10 to 13 on column 4's values; back labels use columns 14
            ' to 17 on column 5's values.
            Dim first As Integer = If(side = "FRONT", 10, 14)
            Dim valueCol As Integer = If(side = "FRONT", 4, 5)
            Dim count As Integer = If(side = "FRONT", nF, nB)
            Dim sw As Excel.Range = b.Cell(first, 1)
            ' As in the zero-line block, the switch is written only when the cell is empty, so the
            ' setting in the cell is kept on a rewrite.
            If sw.Value Is Nothing OrElse CStr(sw.Value) = "" Then sw.Value = 1
            VELBENO_COM.Release(sw)
            VELBENO_COM.Release(b.SetCellName("_LAB_" & side & "_SWITCH", first, 1))
            ' The label x positions are the category numbers 1..count.
            WriteValueColumn(b, first + 1, count, Function(r) r)
            VELBENO_COM.Release(b.SetColumnName("_LAB_" & side & "_POS", first + 1, count))
            WriteLabelColumns(b, valueCol, count, first, first + 2, first + 3, "_LABELS_" & side & "_POS", "_LABELS_" & side & "_NEG")
        Next
        WriteScaleCells(b, 20, New List(Of String) From {b.Addr(4, 1) & ":" & b.Addr(4, nF), b.Addr(5, 1) & ":" & b.Addr(5, nB)})

        ' Each line gets a uniform highlight in its slot-0 colour. Per-slot point formats are
        ' applied on the chart by FormatSlotLinePoints, not written here.
        WriteUniformHighlight(b, 28, 40, nF, frontLine, 0, frontLine, 0, 0, "_DATA_FRONT", "BF")
        WriteUniformHighlight(b, 34, 46, nB, backLine, 0, backLine, 0, 0, "_DATA_BACK", "BB")
        ' _MARKERS is one cell per side, the front flag first and the back flag second. Each is 1
        ' if any slot of that side has markers.
        b.Cell(52, 1).Value = If(frontMarkers, 1, 0)
        b.Cell(52, 2).Value = If(backMarkers, 1, 0)
        VELBENO_COM.Release(b.SetColumnName("_MARKERS", 52, 2))
    End Sub

    ''' <summary>
    ''' Builds a VARIANCEAREAINPUT (standard variance area) chart; the format, marker and marker
    ''' format arrays hold those of each front and back slot.
    ''' </summary>
    Friend Shared Sub VarianceAreaStandardChart(ByVal Dest As String, ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                                ByVal frontFmts() As Integer, ByVal backFmts() As Integer, ByVal varianceType As String, ByVal colorUnder As Boolean,
                                                ByVal frontMarkers() As Boolean, ByVal frontMarkerFmts() As Integer, ByVal backMarkers() As Boolean, ByVal backMarkerFmts() As Integer,
                                                ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal fieldFront As String, ByVal fieldBack As String,
                                                ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Const typeCode As String = "VARIANCEAREAINPUT"
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Try
            Dim front As SourceData = Nothing, back As SourceData = Nothing, axis As SourceData = Nothing
            ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, fieldFront, fieldBack, grandTotal, smartSort, front, back, axis)
            If front.Count = 0 OrElse back.Count = 0 Then Throw New ArgumentException("The " & typeCode & " chart needs front and back data.")
            ' The block and chart are sized by the longest of front, back and axis, not by the
            ' front length alone as in the zero-line chart.
            Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))
            Dim hasAxis As Boolean = axis.Count > 0 And (Not pivot Or axisBool)
            Dim posColor As Color, negColor As Color
            VarianceColors(varianceType, False, posColor, negColor)
            ' The colour of each whole line comes from the format of its slot 0.
            Dim frontLine As Color = LineColorOf(frontFmts(0)), backLine As Color = LineColorOf(backFmts(0))
            ' Slot lists are kept per side so that FormatSlotLinePoints can restyle single points.
            Dim frontSlots As List(Of Integer) = SlotsOfRows(fronts, pivot, front.Count), backSlots As List(Of Integer) = SlotsOfRows(backs, pivot, back.Count)

            b = ChartBlock.Open(typeCode, n)
            ' Contains(True) turns the per-slot marker flags into one flag per side.
            WriteAreaStandardData(b, front, back, axis, n, frontLine, backLine, frontMarkers.Contains(True), backMarkers.Contains(True))
            WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, fieldFront, grandTotal, smartSort, axisBool)
            WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, fieldBack, grandTotal, smartSort, axisBool)

            Dim length As Double = n * VELBENO_Language.ChtSizeFront
            ch = AddBlockChart(b, Dest, "1S", length, VELBENO_Language.ChtHeight, XlChartType.xlAreaStacked)
            seriesCol = ch.SeriesCollection
            ' Stacked areas: the lower line (shown only as the colour under the chart), then the
            ' gap to the higher one in the colour of the variance's direction.
            For Each part As String In {"_DATA_AREA_BASE", "_DATA_AREA_POS", "_DATA_AREA_NEG"}
                ' The series order matters for stacking: base first, then pos and neg stacked on
                ' top of it.
                ser = seriesCol.NewSeries
                ser.Name = If(part.EndsWith("BASE"), "Base", If(part.EndsWith("POS"), "Positive", "Negative"))
                ser.ChartType = XlChartType.xlAreaStacked
                ser.Values = b.SeriesRef(part)
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                ser.Format.Line.Visible = MsoTriState.msoFalse
                If part.EndsWith("BASE") Then
                    ' With colorUnder, the band from zero up to the lower line gets the active
                    ' style's area colour. Otherwise the base is invisible and only the variance
                    ' band shows.
                    If colorUnder Then
                        Dim under As Color = My.Settings.StyleActiveVarAbsArea
                        ser.Format.Fill.Solid()
                        ser.Format.Fill.ForeColor.RGB = RGB(under.R, under.G, under.B)
                    Else
                        ser.Format.Fill.Visible = MsoTriState.msoFalse
                    End If
                Else
                    ' The band above the base is in the positive colour where front is higher and
                    ' in the negative colour where back is higher.
                    Dim fill As Color = If(part.EndsWith("POS"), posColor, negColor)
                    ser.Format.Fill.Solid()
                    ser.Format.Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
                End If
                VELBENO_COM.Release(ser)
            Next
            ' The two lines.
            For Each side As String In {"Back", "Front"}
                ' The two lines are plain line series drawn with the areas. Back is added before
                ' Front.
                ser = seriesCol.NewSeries
                ser.Name = side
                ser.ChartType = XlChartType.xlLine
                ser.Values = b.SeriesRef("_DATA_" & side.ToUpper)
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                If side = "Front" Then
                    ' The whole line gets slot 0's format and marker, and then points of other
                    ' slots are restyled.
                    FormatLineSeries(ser, frontFmts(0), frontMarkers(0), frontMarkerFmts(0))
                    FormatSlotLinePoints(ser, frontSlots, frontFmts, frontMarkers, frontMarkerFmts)
                Else
                    FormatLineSeries(ser, backFmts(0), backMarkers(0), backMarkerFmts(0))
                    FormatSlotLinePoints(ser, backSlots, backFmts, backMarkers, backMarkerFmts)
                End If
                VELBENO_COM.Release(ser)
            Next
            ' Front labels go above for "+" and below for "-". The back label series below use the
            ' reverse positions.
            AddLabelSeries(ch, "Labels front +", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LABELS_FRONT_POS"), XlDataLabelPosition.xlLabelPositionAbove)
            AddLabelSeries(ch, "Labels front -", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LABELS_FRONT_NEG"), XlDataLabelPosition.xlLabelPositionBelow)
            AddLabelSeries(ch, "Labels back +", b.SeriesRef("_LAB_BACK_POS"), b.SeriesRef("_LABELS_BACK_POS"), XlDataLabelPosition.xlLabelPositionBelow)
            AddLabelSeries(ch, "Labels back -", b.SeriesRef("_LAB_BACK_POS"), b.SeriesRef("_LABELS_BACK_NEG"), XlDataLabelPosition.xlLabelPositionAbove)
            FinishChart(ch, hasAxis, length)
        Catch ex As Exception
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Gives each point of a line whose slot (in slots, one per row) is not slot 1 the line format
    ''' and markers of its slot, as FormatSlotPoints does for columns.
    ''' </summary>
    Friend Shared Sub FormatSlotLinePoints(ByVal ser As Excel.Series, ByVal slots As List(Of Integer), ByVal formats() As Integer, ByVal markers() As Boolean, ByVal markerFormats() As Integer)
        Dim points As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Try
            ' Exits early when every row's slot matches slot 0 in format, marker flag and marker
            ' format, since the series-wide formatting already covers all points.
            If slots.TrueForAll(Function(s) formats(s) = formats(0) AndAlso markers(s) = markers(0) AndAlso markerFormats(s) = markerFormats(0)) Then Exit Sub
            points = ser.Points
            ' Stops at the shorter of the point and slot counts, so any extra points keep the
            ' series format.
            For i As Integer = 1 To Math.Min(points.Count, slots.Count)
                Dim slot As Integer = slots(i - 1)
                ' Slot-0 points keep the series format set from slot 0.
                If slot = 0 Then Continue For
                pt = points.Item(i)
                FormatLine(pt.Format, formats(slot))
                ' A slot without markers gets no marker on its points, even where the series has
                ' markers.
                If markers(slot) Then
                    Dim color As Color, style As Integer
                    MarkerStyleOf(markerFormats(slot), color, style)
                    pt.MarkerStyle = MarkerStyleCode(style)
                    pt.Format.Fill.Solid()
                    pt.Format.Fill.ForeColor.RGB = RGB(color.R, color.G, color.B)
                Else
                    pt.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                End If
                VELBENO_COM.Release(pt)
            Next
        Catch ex As Exception
            ' A failure is only logged, and the chart keeps the formatting applied before it.
            Log.Warn(ex, "Slot line formatting")
        Finally
            VELBENO_COM.Release(pt) : VELBENO_COM.Release(points)
        End Try
    End Sub

    ''' <summary>The line colour of scenario fmt (0 to 3) in the active style.</summary>
    Friend Shared Function LineColorOf(ByVal fmt As Integer) As Color
        ' As in MarkerStyleOf, formats 1 to 3 choose colours 2 to 4, and any other value chooses
        ' colour 1.
        Select Case fmt
            Case 1 : Return My.Settings.StyleActiveLineColor2
            Case 2 : Return My.Settings.StyleActiveLineColor3
            Case 3 : Return My.Settings.StyleActiveLineColor4
            Case Else : Return My.Settings.StyleActiveLineColor1
        End Select
    End Function

#End Region

End Class
