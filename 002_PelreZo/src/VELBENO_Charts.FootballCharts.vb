Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Draws a football-field chart at the cell Dest of the active sheet: one floating column per
    ''' category, from its low value (Low1 to Low4, joined in that order) up to its high value
    ''' (High1 to High4). Axis1 to Axis4 are joined into the category labels. FormatLowK is the
    ''' scenario index (0 to 3) of the active style for the columns of slot K. With PivotBool the
    ''' low and high values are the data fields PtDataFieldLowName and PtDataFieldHighName of the
    ''' pivot PtName on sheet PtShName, their item names the categories (PtAxisBool shows them).
    ''' </summary>
    Public Shared Sub FootballHorizontal(ByVal Dest As String, ByVal Low1 As String, ByVal FormatLow1 As Integer, ByVal Low2 As String, ByVal Low3 As String, ByVal Low4 As String,
                                         ByVal High1 As String, ByVal High2 As String, ByVal High3 As String, ByVal High4 As String,
                                         ByVal FormatLow2 As Integer, ByVal FormatLow3 As Integer, ByVal FormatLow4 As Integer,
                                         ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                         ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                         ByVal PtDataFieldLowName As String, ByVal PtDataFieldHighName As String,
                                         ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        FootballChart("FOOTHOR", Dest, {Low1, Low2, Low3, Low4}, {FormatLow1, FormatLow2, FormatLow3, FormatLow4}, {High1, High2, High3, High4}, {Axis1, Axis2, Axis3, Axis4},
                      PivotBool, PtShName, PtName, PtDataFieldLowName, PtDataFieldHighName, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Draws a football-field chart with floating bars, categories top to bottom. The arguments
    ''' are those of FootballHorizontal.
    ''' </summary>
    Public Shared Sub FootballVertical(ByVal Dest As String, ByVal Low1 As String, ByVal FormatLow1 As Integer, ByVal Low2 As String, ByVal Low3 As String, ByVal Low4 As String,
                                       ByVal High1 As String, ByVal High2 As String, ByVal High3 As String, ByVal High4 As String,
                                       ByVal FormatLow2 As Integer, ByVal FormatLow3 As Integer, ByVal FormatLow4 As Integer,
                                       ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                       ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                       ByVal PtDataFieldLowName As String, ByVal PtDataFieldHighName As String,
                                       ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        FootballChart("FOOTVER", Dest, {Low1, Low2, Low3, Low4}, {FormatLow1, FormatLow2, FormatLow3, FormatLow4}, {High1, High2, High3, High4}, {Axis1, Axis2, Axis3, Axis4},
                      PivotBool, PtShName, PtName, PtDataFieldLowName, PtDataFieldHighName, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Builds a FOOTHOR or FOOTVER chart: the engine block in the column layout that
    ''' RefreshChartDataFOOTBALLHORIZONTAL reads and re-points, then a stacked chart of an
    ''' invisible "Low" series and the visible "Range" series (high minus low) on top of it.
    ''' </summary>
    Private Shared Sub FootballChart(ByVal typeCode As String, ByVal Dest As String, ByVal lows() As String, ByVal lowFormats() As Integer, ByVal highs() As String, ByVal axes() As String,
                                     ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String, ByVal fieldLow As String, ByVal fieldHigh As String,
                                     ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim isVertical As Boolean = (typeCode = "FOOTVER")
        Try
            Dim low As SourceData, high As SourceData, axis As SourceData
            Dim rowFormats As New List(Of Integer)
            If PivotBool Then
                low = SourceData.FromPivot(PtShName, PtName, fieldLow, grandTotal, smartSort)
                high = SourceData.FromPivot(PtShName, PtName, fieldHigh, grandTotal, smartSort)
                axis = If(low.Count > 0, low.AxisFromItems(), high.AxisFromItems())
                For i As Integer = 1 To low.Count : rowFormats.Add(lowFormats(0)) : Next
            Else
                low = New SourceData
                For slot As Integer = 0 To 3
                    Dim slotLinks As List(Of String) = CellLinks(lows(slot))
                    low.Links.AddRange(slotLinks)
                    For i As Integer = 1 To slotLinks.Count : rowFormats.Add(lowFormats(slot)) : Next
                Next
                high = SourceData.FromRanges(highs)
                axis = SourceData.FromRanges(axes)
            End If
            If low.Count = 0 OrElse high.Count = 0 Then
                Throw New ArgumentException("No low or high data for the " & typeCode & " chart.")
            End If
            Dim hasAxis As Boolean = axis.Count > 0 And (Not PivotBool Or axisBool)
            Dim n As Integer = Math.Max(low.Count, Math.Max(high.Count, axis.Count))

            b = ChartBlock.Open(typeCode, n)
            WriteFootballData(b, low, high, axis, rowFormats, n)
            VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_LOW_INPUT_PT", PivotSettingText(PtShName, PtName, fieldLow, grandTotal, smartSort, axisBool)))
            VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_HIGH_INPUT_PT", PivotSettingText(PtShName, PtName, fieldHigh, grandTotal, smartSort, axisBool)))

            Dim length As Double = n * VELBENO_Language.ChtSizeFront
            Dim stackType As XlChartType = If(isVertical, XlChartType.xlBarStacked, XlChartType.xlColumnStacked)
            If isVertical Then
                ch = AddBlockChart(b, Dest, "1S", VELBENO_Language.ChtHeight, length, stackType)
            Else
                ch = AddBlockChart(b, Dest, "1S", length, VELBENO_Language.ChtHeight, stackType)
            End If
            seriesCol = ch.SeriesCollection

            ' The low part carries the range up to its start and is not drawn.
            ser = seriesCol.NewSeries
            ser.Name = "Low"
            ser.ChartType = stackType
            ser.Values = b.SeriesRef("_DATA_LOW")
            If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
            ser.Format.Fill.Visible = MsoTriState.msoFalse
            ser.Format.Line.Visible = MsoTriState.msoFalse
            VELBENO_COM.Release(ser)

            ser = seriesCol.NewSeries
            ser.Name = "Range"
            ser.ChartType = stackType
            ser.Values = b.SeriesRef("_DATA_DIFF")
            If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
            FormatColumnSeries(ser, rowFormats(0))
            FormatSlotPoints(ser, rowFormats)
            Try
                group = ser.Parent
                group.GapWidth = 60
                group.Overlap = 100
            Catch exGroup As Exception
                Log.Warn(exGroup, "Football group spacing")
            End Try
            VELBENO_COM.Release(group) : VELBENO_COM.Release(ser)

            ' Low labels at the start of each range, high labels at its end.
            If isVertical Then
                AddLabelSeries(ch, "Labels low", b.SeriesRef("_LAB_FRONT_VAL"), b.SeriesRef("_LAB_FRONT_POS"), XlDataLabelPosition.xlLabelPositionLeft)
                AddLabelSeries(ch, "Labels high", b.SeriesRef("_LAB_BACK_VAL"), b.SeriesRef("_LAB_BACK_POS"), XlDataLabelPosition.xlLabelPositionRight)
            Else
                AddLabelSeries(ch, "Labels low", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LAB_FRONT_VAL"), XlDataLabelPosition.xlLabelPositionBelow)
                AddLabelSeries(ch, "Labels high", b.SeriesRef("_LAB_BACK_POS"), b.SeriesRef("_LAB_BACK_VAL"), XlDataLabelPosition.xlLabelPositionAbove)
            End If
            AddAxisSeries(ch, n, isVertical)

            If isVertical AndAlso ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
                VELBENO_COM.Release(catAxis)
            End If
            FinishChart(ch, hasAxis, If(isVertical, VELBENO_Language.ChtHeight, length))
            If isVertical Then ch.ChartArea.Height = length
        Catch ex As Exception
            CreationFailed(ex, ch, "football")
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a football chart's block, in the layout of RefreshChartDataFOOTBALLHORIZONTAL:
    ''' offset -1 axis flags (_DATA_AXIS_CHECK), 0 the range length high minus low, at least 0
    ''' (_DATA_DIFF), +1 to +3 low, high and axis inputs, +4/+5 low and high kept only where both
    ''' are numbers (_DATA_LOW, _DATA_HIGH), +6 axis labels (_DATA_AXIS), +7/+8 zero-filled copies
    ''' (_VL0_F, _VL0_B), +9 to +11 low label switch, positions and values, +12 to +14 the same
    ''' for the high labels, +24 to +27 scale cells, +28 to +33 highlight (_DATA_DIFF_HIGHLIGHT_C
    ''' ... _P) and +40 to +45 outline values (_DATA_DIFF_HIGHLIGHT_BF_A ... _LS).
    ''' </summary>
    Private Shared Sub WriteFootballData(ByVal b As ChartBlock, ByVal low As SourceData, ByVal high As SourceData, ByVal axis As SourceData, ByVal rowFormats As List(Of Integer), ByVal n As Integer)
        Dim nL As Integer = low.Count, nH As Integer = high.Count, nA As Integer = axis.Count

        WriteInputColumn(b, 1, low)
        VELBENO_COM.Release(b.SetColumnName("_DATA_LOW_INPUT", 1, nL))
        WriteInputColumn(b, 2, high)
        VELBENO_COM.Release(b.SetColumnName("_DATA_HIGH_INPUT", 2, nH))

        ' A half-filled row draws no range.
        Dim bothOf As Func(Of Integer, Integer, Integer, String) = Function(keep, other, r) "=IF(OR(ISBLANK(" & b.Addr(keep, r) & "),ISTEXT(" & b.Addr(keep, r) & "),ISBLANK(" & b.Addr(other, r) & "),ISTEXT(" & b.Addr(other, r) & ")),""""," & b.Addr(keep, r) & ")"
        WriteFormulaColumn(b, 4, nL, Function(r) bothOf(1, 2, r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_LOW", 4, nL))
        WriteFormulaColumn(b, 5, nH, Function(r) bothOf(2, 1, r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_HIGH", 5, nH))
        WriteFormulaColumn(b, 0, nL, Function(r) "=IF((" & b.Addr(5, r) & "-" & b.Addr(4, r) & ")<0,0," & b.Addr(5, r) & "-" & b.Addr(4, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_DATA_DIFF", 0, nL))

        If nA > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, nA))
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 6, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If

        WriteFormulaColumn(b, 7, nL, Function(r) "=IF(" & b.Addr(4, r) & "="""",0," & b.Addr(4, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_VL0_F", 7, nL))
        WriteFormulaColumn(b, 8, nH, Function(r) "=IF(" & b.Addr(5, r) & "="""",0," & b.Addr(5, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_VL0_B", 8, nH))

        ' Labels: switch 1 labels every value; low and high labels share the positions 1 to n.
        WriteFootballLabels(b, 4, nL, 9, "_LAB_FRONT")
        WriteFootballLabels(b, 5, nL, 12, "_LAB_BACK")

        WriteScaleCells(b, 24, New List(Of String) From {b.Addr(7, 1) & ":" & b.Addr(7, nL), b.Addr(8, 1) & ":" & b.Addr(8, Math.Max(nH, 1))})
        WriteStyleColumns(b, 28, 40, nL, rowFormats, "_DATA_DIFF_HIGHLIGHT_", "BF_")
    End Sub

    ''' <summary>
    ''' The switch cell (first row of switchOffset, _SWITCH), the positions 1 to count (next column,
    ''' _POS) and the label values (the column after, _VAL) of one side of a football chart. The
    ''' switch picks the labels as for the other charts: 1 every value, 2 the minimum, 3 the
    ''' maximum, 4 both, 5 odd points, 6 the first, 7 the last, 8 first and last.
    ''' </summary>
    Private Shared Sub WriteFootballLabels(ByVal b As ChartBlock, ByVal valueOffset As Integer, ByVal count As Integer, ByVal switchOffset As Integer, ByVal baseName As String)
        If Not b.HasName(baseName & "_SWITCH") Then
            b.Cell(switchOffset, 1).Value = 1
            VELBENO_COM.Release(b.SetCellName(baseName & "_SWITCH", switchOffset, 1))
        End If
        WriteValueColumn(b, switchOffset + 1, count, Function(r) CDbl(r))
        VELBENO_COM.Release(b.SetColumnName(baseName & "_POS", switchOffset + 1, count))
        Dim column As String = b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, count)
        Dim sw As String = b.Addr(switchOffset, 1)
        WriteFormulaColumn(b, switchOffset + 2, count, Function(r) ChooseLabelFormula(b.Addr(valueOffset, r), sw, column, b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, r)))
        VELBENO_COM.Release(b.SetColumnName(baseName & "_VAL", switchOffset + 2, count))
    End Sub

    ''' <summary>
    ''' The label formula of the football refresh: the value v of a row when the switch picks it,
    ''' otherwise #N/A (no label); a blank value is #N/A too.
    ''' </summary>
    Friend Shared Function ChooseLabelFormula(ByVal v As String, ByVal switchCell As String, ByVal column As String, ByVal running As String) As String
        Return "=IF(" & v & "="""",NA(),CHOOSE(" & switchCell & "," & v & "," &
            "IF(" & v & "=MIN(" & column & ")," & v & ",NA())," &
            "IF(" & v & "=MAX(" & column & ")," & v & ",NA())," &
            "IF(OR(" & v & "=MAX(" & column & ")," & v & "=MIN(" & column & "))," & v & ",NA())," &
            "IF(ISODD(COUNT(" & running & "))," & v & ",NA())," &
            "IF(COUNT(" & running & ")=1," & v & ",NA())," &
            "IF(COUNT(" & running & ")=COUNT(" & column & ")," & v & ",NA())," &
            "IF(OR(COUNT(" & running & ")=1,COUNT(" & running & ")=COUNT(" & column & "))," & v & ",NA()),NA()))"
    End Function

    ''' <summary>
    ''' Writes the six highlight columns (C = 0, A, R, G, B of the fill, fill pattern P) from
    ''' fillOffset and the six outline columns (A, R, G, B of the line, line pattern LP, line style
    ''' LS) from lineOffset, each point in the column style of its scenario, and names them
    ''' baseName &amp; C ... P and baseName &amp; outlineTag &amp; A ... LS, as the refresh
    ''' routines read them to style added points.
    ''' </summary>
    Friend Shared Sub WriteStyleColumns(ByVal b As ChartBlock, ByVal fillOffset As Integer, ByVal lineOffset As Integer, ByVal count As Integer,
                                        ByVal rowFormats As List(Of Integer), ByVal baseName As String, ByVal outlineTag As String)
        Dim fills As New List(Of Color), lines As New List(Of Color), patterns As New List(Of Integer), linePatterns As New List(Of Integer), lineStyles As New List(Of Integer)
        For r As Integer = 1 To count
            Dim fill As Color, line As Color, pattern As Integer, lineSize As Double, linePattern As Integer, lineStyle As Integer
            ColumnStyle(If(r <= rowFormats.Count, rowFormats(r - 1), 0), fill, line, pattern, lineSize, linePattern, lineStyle)
            fills.Add(fill) : lines.Add(line) : patterns.Add(pattern) : linePatterns.Add(linePattern) : lineStyles.Add(lineStyle)
        Next
        Dim fillValues() As Func(Of Integer, Object) = {Function(r) 0, Function(r) 255, Function(r) CInt(fills(r - 1).R), Function(r) CInt(fills(r - 1).G), Function(r) CInt(fills(r - 1).B), Function(r) patterns(r - 1)}
        Dim fillTags() As String = {"C", "A", "R", "G", "B", "P"}
        For i As Integer = 0 To 5
            WriteValueColumn(b, fillOffset + i, count, fillValues(i))
            VELBENO_COM.Release(b.SetColumnName(baseName & fillTags(i), fillOffset + i, count))
        Next
        Dim lineValues() As Func(Of Integer, Object) = {Function(r) 255, Function(r) CInt(lines(r - 1).R), Function(r) CInt(lines(r - 1).G), Function(r) CInt(lines(r - 1).B), Function(r) linePatterns(r - 1), Function(r) lineStyles(r - 1)}
        Dim lineTags() As String = {"A", "R", "G", "B", "LP", "LS"}
        For i As Integer = 0 To 5
            WriteValueColumn(b, lineOffset + i, count, lineValues(i))
            VELBENO_COM.Release(b.SetColumnName(baseName & outlineTag & lineTags(i), lineOffset + i, count))
        Next
    End Sub

End Class
