Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Draws a line chart of up to six lines at the cell Dest of the active sheet. LineK1 to
    ''' LineK4 are joined, in that order, into line K; a line with no range is left out. The
    ''' format arguments are scenario indexes (0 to 3) of the active style: FormatLineK1 gives
    ''' line K its line style, MarkersK1 switches its markers on and FormatMarkersK1 gives their
    ''' style; the points joined from LineK2 to LineK4 take the format and markers of their own
    ''' slot. Axis1 to Axis4 are joined into the category labels. With PivotBool the lines come
    ''' from the data fields PtDataField1 to PtDataField6 of the pivot PtName on sheet PtShName,
    ''' their item names being the categories (PtAxisBool shows them).
    ''' </summary>
    Public Shared Sub Line(ByVal Dest As String,
                                ByVal Line11 As String, ByVal Line12 As String, ByVal Line13 As String, ByVal Line14 As String, ByVal Line21 As String, ByVal Line22 As String, ByVal Line23 As String, ByVal Line24 As String, ByVal Line31 As String, ByVal Line32 As String, ByVal Line33 As String, ByVal Line34 As String, ByVal Line41 As String, ByVal Line42 As String, ByVal Line43 As String, ByVal Line44 As String, ByVal Line51 As String, ByVal Line52 As String, ByVal Line53 As String, ByVal Line54 As String, ByVal Line61 As String, ByVal Line62 As String, ByVal Line63 As String, ByVal Line64 As String,
                                ByVal FormatLine11 As Integer, ByVal FormatLine12 As Integer, ByVal FormatLine13 As Integer, ByVal FormatLine14 As Integer, ByVal FormatLine21 As Integer, ByVal FormatLine22 As Integer, ByVal FormatLine23 As Integer, ByVal FormatLine24 As Integer, ByVal FormatLine31 As Integer, ByVal FormatLine32 As Integer, ByVal FormatLine33 As Integer, ByVal FormatLine34 As Integer, ByVal FormatLine41 As Integer, ByVal FormatLine42 As Integer, ByVal FormatLine43 As Integer, ByVal FormatLine44 As Integer, ByVal FormatLine51 As Integer, ByVal FormatLine52 As Integer, ByVal FormatLine53 As Integer, ByVal FormatLine54 As Integer, ByVal FormatLine61 As Integer, ByVal FormatLine62 As Integer, ByVal FormatLine63 As Integer, ByVal FormatLine64 As Integer,
                                ByVal Markers11 As Boolean, ByVal Markers12 As Boolean, ByVal Markers13 As Boolean, ByVal Markers14 As Boolean, ByVal Markers21 As Boolean, ByVal Markers22 As Boolean, ByVal Markers23 As Boolean, ByVal Markers24 As Boolean, ByVal Markers31 As Boolean, ByVal Markers32 As Boolean, ByVal Markers33 As Boolean, ByVal Markers34 As Boolean, ByVal Markers41 As Boolean, ByVal Markers42 As Boolean, ByVal Markers43 As Boolean, ByVal Markers44 As Boolean, ByVal Markers51 As Boolean, ByVal Markers52 As Boolean, ByVal Markers53 As Boolean, ByVal Markers54 As Boolean, ByVal Markers61 As Boolean, ByVal Markers62 As Boolean, ByVal Markers63 As Boolean, ByVal Markers64 As Boolean,
                                ByVal FormatMarkers11 As Integer, ByVal FormatMarkers12 As Integer, ByVal FormatMarkers13 As Integer, ByVal FormatMarkers14 As Integer, ByVal FormatMarkers21 As Integer, ByVal FormatMarkers22 As Integer, ByVal FormatMarkers23 As Integer, ByVal FormatMarkers24 As Integer, ByVal FormatMarkers31 As Integer, ByVal FormatMarkers32 As Integer, ByVal FormatMarkers33 As Integer, ByVal FormatMarkers34 As Integer, ByVal FormatMarkers41 As Integer, ByVal FormatMarkers42 As Integer, ByVal FormatMarkers43 As Integer, ByVal FormatMarkers44 As Integer, ByVal FormatMarkers51 As Integer, ByVal FormatMarkers52 As Integer, ByVal FormatMarkers53 As Integer, ByVal FormatMarkers54 As Integer, ByVal FormatMarkers61 As Integer, ByVal FormatMarkers62 As Integer, ByVal FormatMarkers63 As Integer, ByVal FormatMarkers64 As Integer,
                                ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                ByVal PtDataField1 As String, ByVal PtDataField2 As String, ByVal PtDataField3 As String, ByVal PtDataField4 As String, ByVal PtDataField5 As String, ByVal PtDataField6 As String,
                                ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        ' Packs the 24 range, format and marker arguments into flat arrays in which index k*4 + j
        ' belongs to line k+1, slot j+1. For example, Line32 lands at index 5. LineChart relies on
        ' this order when it slices each line's four slots back out, so the order of the array
        ' elements must match the parameter order.
        LineChart("LINE", Dest, {Line11, Line12, Line13, Line14, Line21, Line22, Line23, Line24, Line31, Line32, Line33, Line34, Line41, Line42, Line43, Line44, Line51, Line52, Line53, Line54, Line61, Line62, Line63, Line64},
                  {FormatLine11, FormatLine12, FormatLine13, FormatLine14, FormatLine21, FormatLine22, FormatLine23, FormatLine24, FormatLine31, FormatLine32, FormatLine33, FormatLine34, FormatLine41, FormatLine42, FormatLine43, FormatLine44, FormatLine51, FormatLine52, FormatLine53, FormatLine54, FormatLine61, FormatLine62, FormatLine63, FormatLine64},
                  {Markers11, Markers12, Markers13, Markers14, Markers21, Markers22, Markers23, Markers24, Markers31, Markers32, Markers33, Markers34, Markers41, Markers42, Markers43, Markers44, Markers51, Markers52, Markers53, Markers54, Markers61, Markers62, Markers63, Markers64},
                  {FormatMarkers11, FormatMarkers12, FormatMarkers13, FormatMarkers14, FormatMarkers21, FormatMarkers22, FormatMarkers23, FormatMarkers24, FormatMarkers31, FormatMarkers32, FormatMarkers33, FormatMarkers34, FormatMarkers41, FormatMarkers42, FormatMarkers43, FormatMarkers44, FormatMarkers51, FormatMarkers52, FormatMarkers53, FormatMarkers54, FormatMarkers61, FormatMarkers62, FormatMarkers63, FormatMarkers64},
                  {Axis1, Axis2, Axis3, Axis4}, PivotBool, PtShName, PtName,
                  {PtDataField1, PtDataField2, PtDataField3, PtDataField4, PtDataField5, PtDataField6}, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Draws a step chart: each value is a flat step one category wide, the steps of a line
    ''' joined by vertical risers. The arguments are those of Line.
    ''' </summary>
    Public Shared Sub StepChart(ByVal Dest As String,
                                ByVal Line11 As String, ByVal Line12 As String, ByVal Line13 As String, ByVal Line14 As String, ByVal Line21 As String, ByVal Line22 As String, ByVal Line23 As String, ByVal Line24 As String, ByVal Line31 As String, ByVal Line32 As String, ByVal Line33 As String, ByVal Line34 As String, ByVal Line41 As String, ByVal Line42 As String, ByVal Line43 As String, ByVal Line44 As String, ByVal Line51 As String, ByVal Line52 As String, ByVal Line53 As String, ByVal Line54 As String, ByVal Line61 As String, ByVal Line62 As String, ByVal Line63 As String, ByVal Line64 As String,
                                ByVal FormatLine11 As Integer, ByVal FormatLine12 As Integer, ByVal FormatLine13 As Integer, ByVal FormatLine14 As Integer, ByVal FormatLine21 As Integer, ByVal FormatLine22 As Integer, ByVal FormatLine23 As Integer, ByVal FormatLine24 As Integer, ByVal FormatLine31 As Integer, ByVal FormatLine32 As Integer, ByVal FormatLine33 As Integer, ByVal FormatLine34 As Integer, ByVal FormatLine41 As Integer, ByVal FormatLine42 As Integer, ByVal FormatLine43 As Integer, ByVal FormatLine44 As Integer, ByVal FormatLine51 As Integer, ByVal FormatLine52 As Integer, ByVal FormatLine53 As Integer, ByVal FormatLine54 As Integer, ByVal FormatLine61 As Integer, ByVal FormatLine62 As Integer, ByVal FormatLine63 As Integer, ByVal FormatLine64 As Integer,
                                ByVal Markers11 As Boolean, ByVal Markers12 As Boolean, ByVal Markers13 As Boolean, ByVal Markers14 As Boolean, ByVal Markers21 As Boolean, ByVal Markers22 As Boolean, ByVal Markers23 As Boolean, ByVal Markers24 As Boolean, ByVal Markers31 As Boolean, ByVal Markers32 As Boolean, ByVal Markers33 As Boolean, ByVal Markers34 As Boolean, ByVal Markers41 As Boolean, ByVal Markers42 As Boolean, ByVal Markers43 As Boolean, ByVal Markers44 As Boolean, ByVal Markers51 As Boolean, ByVal Markers52 As Boolean, ByVal Markers53 As Boolean, ByVal Markers54 As Boolean, ByVal Markers61 As Boolean, ByVal Markers62 As Boolean, ByVal Markers63 As Boolean, ByVal Markers64 As Boolean,
                                ByVal FormatMarkers11 As Integer, ByVal FormatMarkers12 As Integer, ByVal FormatMarkers13 As Integer, ByVal FormatMarkers14 As Integer, ByVal FormatMarkers21 As Integer, ByVal FormatMarkers22 As Integer, ByVal FormatMarkers23 As Integer, ByVal FormatMarkers24 As Integer, ByVal FormatMarkers31 As Integer, ByVal FormatMarkers32 As Integer, ByVal FormatMarkers33 As Integer, ByVal FormatMarkers34 As Integer, ByVal FormatMarkers41 As Integer, ByVal FormatMarkers42 As Integer, ByVal FormatMarkers43 As Integer, ByVal FormatMarkers44 As Integer, ByVal FormatMarkers51 As Integer, ByVal FormatMarkers52 As Integer, ByVal FormatMarkers53 As Integer, ByVal FormatMarkers54 As Integer, ByVal FormatMarkers61 As Integer, ByVal FormatMarkers62 As Integer, ByVal FormatMarkers63 As Integer, ByVal FormatMarkers64 As Integer,
                                ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                ByVal PtDataField1 As String, ByVal PtDataField2 As String, ByVal PtDataField3 As String, ByVal PtDataField4 As String, ByVal PtDataField5 As String, ByVal PtDataField6 As String,
                                ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        ' Passes the same flat arrays as Line, so both public entry points share one builder. The
        ' only difference is the type code "STEP", which LineChart compares case-sensitively to
        ' switch to step drawing.
        LineChart("STEP", Dest, {Line11, Line12, Line13, Line14, Line21, Line22, Line23, Line24, Line31, Line32, Line33, Line34, Line41, Line42, Line43, Line44, Line51, Line52, Line53, Line54, Line61, Line62, Line63, Line64},
                  {FormatLine11, FormatLine12, FormatLine13, FormatLine14, FormatLine21, FormatLine22, FormatLine23, FormatLine24, FormatLine31, FormatLine32, FormatLine33, FormatLine34, FormatLine41, FormatLine42, FormatLine43, FormatLine44, FormatLine51, FormatLine52, FormatLine53, FormatLine54, FormatLine61, FormatLine62, FormatLine63, FormatLine64},
                  {Markers11, Markers12, Markers13, Markers14, Markers21, Markers22, Markers23, Markers24, Markers31, Markers32, Markers33, Markers34, Markers41, Markers42, Markers43, Markers44, Markers51, Markers52, Markers53, Markers54, Markers61, Markers62, Markers63, Markers64},
                  {FormatMarkers11, FormatMarkers12, FormatMarkers13, FormatMarkers14, FormatMarkers21, FormatMarkers22, FormatMarkers23, FormatMarkers24, FormatMarkers31, FormatMarkers32, FormatMarkers33, FormatMarkers34, FormatMarkers41, FormatMarkers42, FormatMarkers43, FormatMarkers44, FormatMarkers51, FormatMarkers52, FormatMarkers53, FormatMarkers54, FormatMarkers61, FormatMarkers62, FormatMarkers63, FormatMarkers64},
                  {Axis1, Axis2, Axis3, Axis4}, PivotBool, PtShName, PtName,
                  {PtDataField1, PtDataField2, PtDataField3, PtDataField4, PtDataField5, PtDataField6}, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Builds a LINE or STEP chart: the engine block in the layout of WriteLineData, which the
    ''' LINE and STEP refresh routines re-point, then the chart on it.
    ''' </summary>
    Private Shared Sub LineChart(ByVal typeCode As String, ByVal Dest As String, ByVal ranges() As String, ByVal lineFormats() As Integer, ByVal markers() As Boolean, ByVal markerFormats() As Integer,
                                 ByVal axes() As String, ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                 ByVal fields() As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        ' These references are declared outside the Try so that the Finally block can release
        ' whatever was obtained before a failure, including a chart that was only partly built.
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        ' Only the exact text "STEP" selects step drawing. Any other code builds a plain line
        ' chart.
        Dim isStep As Boolean = (typeCode = "STEP")
        Try
            ' Holds one slot per line, indexed 0 to 5. A slot left as Nothing marks a line that is
            ' absent, and every later loop skips such slots.
            Dim sources(5) As SourceData
            Dim axis As SourceData = Nothing
            For k As Integer = 0 To 5
                If PivotBool Then
                    ' In pivot mode the range arguments are ignored. A line exists only when its
                    ' data field name is non-empty.
                    If fields(k) <> "" Then sources(k) = SourceData.FromPivot(PtShName, PtName, fields(k), grandTotal, smartSort)
                Else
                    ' Slices out this line's four range slots. For k = 2, these are indexes 8 to
                    ' 11, which hold Line31 to Line34.
                    Dim lineRanges() As String = {ranges(k * 4), ranges(k * 4 + 1), ranges(k * 4 + 2), ranges(k * 4 + 3)}
                    Dim src As SourceData = SourceData.FromRanges(lineRanges)
                    ' A line whose joined ranges give no values stays Nothing, so it counts as
                    ' absent rather than as an empty line.
                    If src.Count > 0 Then sources(k) = src
                End If
                ' In pivot mode the categories come from the item names of the first line that has
                ' any values. Later lines do not replace them.
                If PivotBool AndAlso axis Is Nothing AndAlso sources(k) IsNot Nothing AndAlso sources(k).Count > 0 Then
                    axis = sources(k).AxisFromItems()
                End If
            Next
            ' In range mode the categories always come from Axis1 to Axis4. The loop above never
            ' sets axis in this mode.
            If Not PivotBool Then axis = SourceData.FromRanges(axes)
            ' Guarantees a non-Nothing axis, so the Count reads below cannot fail. This matters in
            ' pivot mode when no line produced items.
            If axis Is Nothing Then axis = New SourceData
            ' The row count n is the largest of the axis count and every present line's count. For
            ' example, with 5 labels and lines of 7 and 4 values, n = 7, and the shorter sources
            ' occupy only their own rows.
            Dim n As Integer = axis.Count
            Dim lineCount As Integer = 0
            For k As Integer = 0 To 5
                If sources(k) IsNot Nothing Then
                    n = Math.Max(n, sources(k).Count)
                    lineCount += 1
                End If
            Next
            ' This throw lands in the Catch below, which hands it to CreationFailed. At this point
            ' no block or chart has been created yet.
            If lineCount = 0 OrElse n = 0 Then
                Throw New ArgumentException("No line data for the " & typeCode & " chart.")
            End If
            ' In range mode, any label is enough to show the axis. In pivot mode the axis is shown
            ' only when axisBool is set, so pivot item names can be computed but left unshown.
            Dim hasAxis As Boolean = axis.Count > 0 And (Not PivotBool Or axisBool)

            ' A step chart needs 2n rows because every value is written twice. For n = 7, the
            ' block opens with 14 rows.
            b = ChartBlock.Open(typeCode, If(isStep, 2 * n, n))
            ' The block must be filled and named before the chart exists, because every series
            ' below refers to these names through b.SeriesRef.
            WriteLineData(b, isStep, sources, axis, n)
            For k As Integer = 0 To 5
                If sources(k) IsNot Nothing Then
                    ' Stores the pivot settings text under the name of each present line. The
                    ' Excel.Name returned by SetName is released at once, since only its side
                    ' effect on the workbook is needed.
                    VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA" & (k + 1) & "_INPUT_PT", PivotSettingText(PtShName, PtName, fields(k), grandTotal, smartSort, axisBool)))
                End If
            Next

            ' The chart width grows linearly with the category count. For example, 7 categories
            ' give 7 times ChtSizeFront.
            Dim width As Double = n * VELBENO_Language.ChtSizeFront
            ' Steps need a scatter chart, because their x positions repeat (0, 1, 1, 2 ...) and a
            ' category axis cannot place two points at the same x.
            ch = AddBlockChart(b, Dest, "1S", width, VELBENO_Language.ChtHeight, If(isStep, XlChartType.xlXYScatterLinesNoMarkers, XlChartType.xlLine))
            seriesCol = ch.SeriesCollection
            For k As Integer = 0 To 5
                If sources(k) Is Nothing Then Continue For
                Dim lineNo As Integer = k + 1
                ' The same ser variable is reused for each line. It is released at the end of each
                ' iteration, and by the Finally block if an exception interrupts the loop.
                ser = seriesCol.NewSeries
                ser.Name = "Line " & lineNo
                If isStep Then
                    ' The whole series takes its marker switch from slot 1 of the line (index
                    ' k*4). Points from the other slots are adjusted afterwards.
                    ser.ChartType = If(markers(k * 4), XlChartType.xlXYScatterLines, XlChartType.xlXYScatterLinesNoMarkers)
                    ' Pairing x values 0, 1, 1, 2, 2 ... with every value written twice gives, for
                    ' values v1 and v2, the points (0,v1), (1,v1), (1,v2), (2,v2). These draw a
                    ' flat segment for each value and a vertical riser between them.
                    ser.XValues = b.SeriesRef("_DATA_STEP_X")
                    ser.Values = b.SeriesRef("_DATA" & lineNo & "_STEP")
                Else
                    ser.ChartType = If(markers(k * 4), XlChartType.xlLineMarkers, XlChartType.xlLine)
                    ser.Values = b.SeriesRef("_DATA" & lineNo)
                    ' Without axis labels, no XValues are set, and Excel falls back to its own
                    ' category numbering.
                    If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                End If
                ' Slot 1's line format, markers and marker format become the base look of the
                ' whole series.
                FormatLineSeries(ser, lineFormats(k * 4), markers(k * 4), markerFormats(k * 4))
                ' Pivot lines have no per-slot ranges, so only the base format from slot 1 applies
                ' to them.
                If Not PivotBool Then
                    ' The points of the line's other slots (LineK2 to LineK4) take their own slot's format; a step draws each row twice.
                    Dim slots As List(Of Integer) = SlotsOfRows(ranges.Skip(k * 4).Take(4).ToArray(), False, n)
                    ' Each slot is doubled in place to match the doubled rows. For example, slots
                    ' [1, 1, 2] become [1, 1, 1, 1, 2, 2], so each slot still lines up with its
                    ' points.
                    If isStep Then slots = slots.SelectMany(Function(slot) {slot, slot}).ToList()
                    FormatSlotLinePoints(ser, slots, lineFormats.Skip(k * 4).Take(4).ToArray(), markers.Skip(k * 4).Take(4).ToArray(), markerFormats.Skip(k * 4).Take(4).ToArray())
                End If
                ' Released before the label series are added, so only one series reference is held
                ' at a time.
                VELBENO_COM.Release(ser)
                ' Each line gets two label series on the shared _LAB_POS positions. The _VAL_PL
                ' column is placed above its points and the _VAL_MN column below.
                AddLabelSeries(ch, "Labels " & lineNo & " +", b.SeriesRef("_LAB_POS"), b.SeriesRef("_LAB_DATA_" & lineNo & "_VAL_PL"), XlDataLabelPosition.xlLabelPositionAbove)
                AddLabelSeries(ch, "Labels " & lineNo & " -", b.SeriesRef("_LAB_POS"), b.SeriesRef("_LAB_DATA_" & lineNo & "_VAL_MN"), XlDataLabelPosition.xlLabelPositionBelow)
            Next
            If isStep Then
                ' A scatter chart has no category labels of its own: the "Axis labels" series
                ' carries them under the middle of each step.
                If hasAxis Then AddStepAxisLabels(ch, b, n)
                ' Draws the zero line from x = 0 to x = n, which is exactly the span of the step x
                ' positions.
                AddStepAxisLine(ch, n)
            Else
                ' Only line charts take AddAxisSeries. Step charts get their zero line from
                ' AddStepAxisLine above.
                AddAxisSeries(ch, n, False)
            End If
            ' Only line charts let FinishChart handle category labels. Step charts already carry
            ' theirs in the "Axis labels" series.
            FinishChart(ch, hasAxis And Not isStep, width)
        Catch ex As Exception
            ' Every failure, including the no-data case above, reaches CreationFailed together
            ' with the chart object, which may be Nothing or partly built, and the lower-case type
            ' name.
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            ' Runs on success and on failure alike. The series references are dropped first, then
            ' the chart, and the block last.
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the data of a LINE or STEP chart into its block and points every name at it. Offset
    ''' -1 axis flags (_DATA_AXIS_CHECK), +1 axis input (_DATA_AXIS_INPUT), +2 axis labels
    ''' (_DATA_AXIS), +3 step x positions (_DATA_STEP_X, 2n rows: 0, 1, 1, 2, 2 ...), +4 label
    ''' positions (_LAB_POS: the category k, for steps its middle k - 0.5), +5 zeros for the step
    ''' axis labels (_DATA_AXIS_LABS, the name the X-axis label jobs look for); then seven
    ''' columns per line K from 6 + 7 (K - 1): input
    ''' (_DATAK_INPUT), clean values (_DATAK), variance-line values (_VL0_K), label switch
    ''' (_LAB_DATA_K_SWITCH), label values (_LAB_DATA_K_VAL_PL / _VAL_MN) and, for steps, every
    ''' value twice (_DATAK_STEP); the scale cells follow at +48. Lines whose source is Nothing
    ''' keep what they have.
    ''' </summary>
    Friend Shared Sub WriteLineData(ByVal b As ChartBlock, ByVal isStep As Boolean, ByVal sources() As SourceData, ByVal axis As SourceData, ByVal n As Integer)
        ' The axis columns are rewritten only when there are labels. Otherwise any axis columns
        ' the block already holds are kept.
        If axis IsNot Nothing AndAlso axis.Count > 0 Then
            Dim nA As Integer = axis.Count
            WriteAxisInputColumn(b, 1, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 1, nA))
            ' Each flag starts at 1. The formula at offset 2 shows nothing when the flag is 0, a
            ' single space when the input cell is blank, and the input itself otherwise.
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 2, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(1, r) & "),"" ""," & b.Addr(1, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 2, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If
        If isStep Then
            ' Rows run from 1, so the values are 0, 1, 1, 2, 2 ..., n-1, n-1, n. The last x equals
            ' n, which matches the end of the step zero line.
            WriteValueColumn(b, 3, 2 * n, Function(r) CDbl(r \ 2))
            VELBENO_COM.Release(b.SetColumnName("_DATA_STEP_X", 3, 2 * n))
            ' Each label sits at the middle of its step. For example, row 1 gives 0.5, the centre
            ' of the step that spans 0 to 1.
            WriteValueColumn(b, 4, n, Function(r) r - 0.5)
            ' The step axis labels sit on the zero line. AddStepAxisLabels places their texts
            ' below these points.
            WriteValueColumn(b, 5, n, Function(r) 0)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_LABS", 5, n))
        Else
            ' On a line chart, the label position of row r is simply category r.
            WriteValueColumn(b, 4, n, Function(r) CDbl(r))
        End If
        VELBENO_COM.Release(b.SetColumnName("_LAB_POS", 4, n))

        For k As Integer = 0 To 5
            Dim src As SourceData = sources(k)
            If src Is Nothing Then Continue For
            Dim lineNo As Integer = k + 1
            Dim c As Integer = 6 + 7 * k
            Dim cnt As Integer = src.Count
            WriteInputColumn(b, c, src)
            VELBENO_COM.Release(b.SetColumnName("_DATA" & lineNo & "_INPUT", c, cnt))
            ' Blank and text inputs become empty text, while any other input passes through. For
            ' example, a cell holding "n/a" yields "".
            WriteFormulaColumn(b, c + 1, cnt, Function(r) "=IF(OR(ISBLANK(" & b.Addr(c, r) & "),ISTEXT(" & b.Addr(c, r) & ")),""""," & b.Addr(c, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_DATA" & lineNo, c + 1, cnt))
            ' This column copies the clean values but turns empty text into 0, so the scale
            ' computed below always reads numbers.
            WriteFormulaColumn(b, c + 2, cnt, Function(r) "=IF(" & b.Addr(c + 1, r) & "="""",0," & b.Addr(c + 1, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_VL0_" & lineNo, c + 2, cnt))
            ' The switch cell is written only when its name is missing, so a value already set
            ' there survives a refresh.
            If Not b.HasName("_LAB_DATA_" & lineNo & "_SWITCH") Then
                b.Cell(c + 3, 1).Value = 1
                VELBENO_COM.Release(b.SetCellName("_LAB_DATA_" & lineNo & "_SWITCH", c + 3, 1))
            End If
            ' Builds the two label columns at c+4 and c+5 from the clean values at c+1 and the
            ' switch at c+3, and names them for the label series in LineChart.
            WriteLabelColumns(b, c + 1, cnt, c + 3, c + 4, c + 5, "_LAB_DATA_" & lineNo & "_VAL_PL", "_LAB_DATA_" & lineNo & "_VAL_MN")
            If isStep Then
                ' Maps rows 1 and 2 to clean row 1, rows 3 and 4 to clean row 2, and so on. This
                ' is what gives each value its two step points.
                WriteFormulaColumn(b, c + 6, 2 * cnt, Function(r) "=" & b.Addr(c + 1, (r + 1) \ 2))
                VELBENO_COM.Release(b.SetColumnName("_DATA" & lineNo & "_STEP", c + 6, 2 * cnt))
            End If
        Next

        ' Scale over every line the block holds, written now or before.
        Dim valueColumns As New List(Of String)
        ' A line without a new source still counts toward the scale when its _VL0_K name exists,
        ' so lines kept from an earlier write keep shaping the scale.
        For k As Integer = 0 To 5
            Dim lineNo As Integer = k + 1
            Dim c As Integer = 6 + 7 * k
            Dim cnt As Integer = 0
            If sources(k) IsNot Nothing Then
                cnt = sources(k).Count
            ElseIf b.HasName("_VL0_" & lineNo) Then
                ' HasName takes the short suffix, while Names.Item needs the full name, so
                ' DataPrefix is added here.
                Dim vl As Excel.Name = b.Names.Item(b.DataPrefix & "_VL0_" & lineNo)
                Dim vlRange As Excel.Range = vl.RefersToRange
                cnt = vlRange.Count
                VELBENO_COM.Release(vlRange) : VELBENO_COM.Release(vl)
            End If
            ' Each present line adds the address span of rows 1 to cnt in its zero-filled column
            ' at c+2.
            If cnt > 0 Then valueColumns.Add(b.Addr(c + 2, 1) & ":" & b.Addr(c + 2, cnt))
        Next
        ' The scale cells are skipped when no line, new or kept, has any rows.
        If valueColumns.Count > 0 Then WriteScaleCells(b, 48, valueColumns)
    End Sub

    ''' <summary>
    ''' The "Axis labels" series of a step chart: invisible points under the middle of each step
    ''' whose data labels show the category texts of _DATA_AXIS.
    ''' </summary>
    Friend Shared Sub AddStepAxisLabels(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal n As Integer)
        ' Obtained before the Try, so the Finally block can release it whichever step fails.
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = Nothing
        Dim labels As Excel.DataLabels = Nothing
        Dim label As Excel.DataLabel = Nothing
        Try
            ser = seriesCol.NewSeries
            ser.Name = "Axis labels"
            ' A plain scatter series whose markers are switched off below. Its points stay
            ' invisible and only their data labels show.
            ser.ChartType = XlChartType.xlXYScatter
            ser.XValues = b.SeriesRef("_LAB_POS")
            ser.Values = b.SeriesRef("_DATA_AXIS_LABS")
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            ser.HasDataLabels = True
            labels = ser.DataLabels
            labels.Position = XlDataLabelPosition.xlLabelPositionBelow
            ' The label font and colour come from the active style's axis label settings in
            ' My.Settings.
            With labels.Font
                .Name = My.Settings.StyleActiveFontALabelsFont.Name
                .Size = My.Settings.StyleActiveFontALabelsFont.Size
                .Color = RGB(My.Settings.StyleActiveFontALabelsColor.R, My.Settings.StyleActiveFontALabelsColor.G, My.Settings.StyleActiveFontALabelsColor.B)
            End With
            ' Linking each label to its cell makes the labels follow later edits to the category
            ' texts.
            RelinkStepAxisLabels(ser, b, n)
        Catch ex As Exception
            ' A failure here is only logged. LineChart goes on and finishes the chart without axis
            ' labels.
            Log.Warn(ex, "Step axis labels")
        Finally
            VELBENO_COM.Release(label) : VELBENO_COM.Release(labels)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>Links label k of the step "Axis labels" series to axis-label cell k.</summary>
    Friend Shared Sub RelinkStepAxisLabels(ByVal ser As Excel.Series, ByVal b As ChartBlock, ByVal n As Integer)
        Dim labels As Excel.DataLabels = Nothing
        Dim label As Excel.DataLabel = Nothing
        Try
            labels = ser.DataLabels
            ' Math.Min keeps the loop within the labels that actually exist when the series has
            ' fewer than n points.
            For k As Integer = 1 To Math.Min(n, labels.Count)
                label = labels.Item(k)
                ' Label k shows row k of column offset 2, the _DATA_AXIS cell. The sheet name is
                ' quoted so that names with spaces still parse.
                label.Formula = "='" & b.CalcSheet.Name & "'!" & b.Addr(2, k)
                ' Each label is released as soon as it is linked. The Finally block covers a label
                ' still held when an exception breaks the loop.
                VELBENO_COM.Release(label)
            Next
        Finally
            VELBENO_COM.Release(label) : VELBENO_COM.Release(labels)
        End Try
    End Sub

    ''' <summary>
    ''' The zero line of a step chart, the series "Axis" from 0 to n along the step x positions.
    ''' </summary>
    Friend Shared Sub AddStepAxisLine(ByVal ch As Excel.Chart, ByVal n As Integer)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        ' The line has two points, (0,0) and (n,0). The zero array holds two default zeros.
        Dim xs() As Double = {0, n}
        Dim zero(1) As Double
        ser.Name = "Axis"
        ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
        ser.XValues = xs
        ser.Values = zero
        ' The zero line is drawn visibly in black with a weight of 2 points, whatever style the
        ' chart applies to its other series.
        With ser.Format.Line
            .Visible = MsoTriState.msoTrue
            .ForeColor.RGB = RGB(0, 0, 0)
            .Weight = 2
        End With
        ' Releases the two references this routine obtained. The series itself stays in the chart.
        VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
    End Sub

End Class
