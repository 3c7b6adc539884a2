Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

''' <summary>
''' Variance charts, absolute and relative: the front series (actual) against the back series
''' (plan, prior year...), drawn as the difference front - back per category, positive and
''' negative parts in the variance colours of the active style. The engine block has the layout
''' RefreshChartDataVARIANCEHORABS / RefreshChartDataVARIANCEVERABS re-point; the relative types
''' keep that layout and hold the relative difference instead.
''' </summary>
Partial Public Class VELBENO_Charts

#Region "Front / back sources"

    ''' <summary>
    ''' The front, back and axis data of a front/back chart: the joined ranges, or in pivot mode
    ''' the data fields fieldFront and fieldBack of the pivot ptName on sheet ptSheet, with the
    ''' item names as axis.
    ''' </summary>
    Friend Shared Sub ReadFrontBack(ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                    ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String,
                                    ByVal fieldFront As String, ByVal fieldBack As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean,
                                    ByRef front As SourceData, ByRef back As SourceData, ByRef axis As SourceData)
        If pivot Then
            front = SourceData.FromPivot(ptSheet, ptName, fieldFront, grandTotal, smartSort)
            back = SourceData.FromPivot(ptSheet, ptName, fieldBack, grandTotal, smartSort)
            axis = If(front.Count > 0, front.AxisFromItems(), back.AxisFromItems())
        Else
            front = SourceData.FromRanges(fronts)
            back = SourceData.FromRanges(backs)
            axis = SourceData.FromRanges(axes)
        End If
    End Sub

    ''' <summary>
    ''' The colours of positive and negative variances: "Good" shows a positive variance in the
    ''' positive colour, "Bad" the other way round, "Neutral" both in the neutral colour.
    ''' </summary>
    Friend Shared Sub VarianceColors(ByVal variancesType As String, ByVal relative As Boolean, ByRef positive As Color, ByRef negative As Color)
        Dim good As Color = If(relative, My.Settings.StyleActiveVarRelPos, My.Settings.StyleActiveVarAbsPos)
        Dim bad As Color = If(relative, My.Settings.StyleActiveVarRelNeg, My.Settings.StyleActiveVarAbsNeg)
        Dim neutral As Color = If(relative, My.Settings.StyleActiveVarRelNeutral, My.Settings.StyleActiveVarAbsNeutral)
        Select Case variancesType
            Case "Bad"
                positive = bad : negative = good
            Case "Neutral"
                positive = neutral : negative = neutral
            Case Else
                positive = good : negative = bad
        End Select
    End Sub

    ''' <summary>
    ''' The absolute variance formula of the refresh routines: front - back when it has the wanted
    ''' sign, "" otherwise.
    ''' </summary>
    Friend Shared Function AbsoluteVarianceFormula(ByVal f As String, ByVal k As String, ByVal positive As Boolean) As String
        Dim fv As String = "IF(ISBLANK(" & f & "),NA()," & f & ")"
        Dim kv As String = "IF(ISBLANK(" & k & "),NA()," & k & ")"
        Return "=IF(IF(OR(ISERROR(" & fv & "),ISERROR(" & kv & ")),0," & fv & "-" & kv & ")" & If(positive, ">=0", "<0") & "," & fv & "-" & kv & ","""")"
    End Function

    ''' <summary>
    ''' The relative variance of front f to back k, in the unit the code cell picks (the
    ''' _DATA_CHECKNFORMAT codes: 0 and 1 per cent of |back|, 2 percentage points, 3 basis
    ''' points), when it has the wanted sign; "" otherwise and where it cannot be computed. A number
    ''' in the cut cell (_DATA_POSSWITCH/_NEGSWITCH; a fraction with code 0) caps it there.
    ''' </summary>
    Friend Shared Function RelativeVarianceFormula(ByVal f As String, ByVal k As String, ByVal code As String, ByVal positive As Boolean, ByVal cut As String) As String
        Dim rel As String = RelativeVariance(f, k, code)
        Dim capped As String = "IF(ISNUMBER(" & cut & ")," & If(positive, "MIN(", "MAX(") & rel & ",IF(" & code & "=0,100,1)*" & cut & ")," & rel & ")"
        Return "=IFERROR(IF(" & rel & If(positive, ">=0", "<0") & "," & capped & ",""""),"""")"
    End Function

    ''' <summary>The uncut relative variance of front f to back k in the unit of code.</summary>
    Friend Shared Function RelativeVariance(ByVal f As String, ByVal k As String, ByVal code As String) As String
        Dim d As String = "(" & f & "-" & k & ")"
        Return "IF(" & code & "=2," & d & "*100,IF(" & code & "=3," & d & "*10000," & d & "/ABS(" & k & ")*100))"
    End Function

    ''' <summary>
    ''' Writes six fill columns (C = 0, A, R, G, B, pattern P) and six line columns (A, R, G, B,
    ''' line pattern LP, line style LS) of count points in one colour, and names them (after the
    ''' chart's data prefix) baseName &amp; "_HIGHLIGHT_" C..P and baseName &amp; "_HIGHLIGHT_" &amp;
    ''' tag &amp; "_" A..LS.
    ''' </summary>
    Friend Shared Sub WriteUniformHighlight(ByVal b As ChartBlock, ByVal fillOffset As Integer, ByVal lineOffset As Integer, ByVal count As Integer,
                                            ByVal fill As Color, ByVal pattern As Integer, ByVal line As Color, ByVal linePattern As Integer, ByVal lineStyle As Integer,
                                            ByVal baseName As String, ByVal tag As String)
        Dim fillValues() As Object = {0, CInt(fill.A), CInt(fill.R), CInt(fill.G), CInt(fill.B), pattern}
        Dim fillTags() As String = {"C", "A", "R", "G", "B", "P"}
        For i As Integer = 0 To 5
            Dim v As Object = fillValues(i)
            WriteValueColumn(b, fillOffset + i, count, Function(r) v)
            VELBENO_COM.Release(b.SetColumnName(baseName & "_HIGHLIGHT_" & fillTags(i), fillOffset + i, count))
        Next
        Dim lineValues() As Object = {CInt(line.A), CInt(line.R), CInt(line.G), CInt(line.B), linePattern, lineStyle}
        Dim lineTags() As String = {"A", "R", "G", "B", "LP", "LS"}
        For i As Integer = 0 To 5
            Dim v As Object = lineValues(i)
            WriteValueColumn(b, lineOffset + i, count, Function(r) v)
            VELBENO_COM.Release(b.SetColumnName(baseName & "_HIGHLIGHT_" & tag & "_" & lineTags(i), lineOffset + i, count))
        Next
    End Sub

    ''' <summary>Fills a series (or point) format: solid colour, white, or pattern over white, with its outline.</summary>
    Friend Shared Sub ApplyFill(ByVal fmt As Excel.ChartFormat, ByVal fill As Color, ByVal pattern As Integer, ByVal line As Color, ByVal lineWeight As Double)
        fmt.Line.Visible = MsoTriState.msoTrue
        fmt.Line.ForeColor.RGB = RGB(line.R, line.G, line.B)
        fmt.Line.Weight = CSng(lineWeight)
        Select Case pattern
            Case 0
                fmt.Fill.Solid()
                fmt.Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
            Case 1
                fmt.Fill.Solid()
                fmt.Fill.ForeColor.RGB = RGB(255, 255, 255)
            Case Else
                fmt.Fill.Patterned(VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(pattern))
                fmt.Fill.BackColor.RGB = RGB(255, 255, 255)
                fmt.Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
        End Select
    End Sub

    ''' <summary>The baseline positions 0.5, 1.5 ... n + 0.5 of an axis-plot series.</summary>
    Friend Shared Function AxisPlotPositions(ByVal n As Integer) As Object()
        Dim pos(n) As Object
        For i As Integer = 0 To n
            pos(i) = i + 0.5
        Next
        Return pos
    End Function

    ''' <summary>
    ''' The fill colour a chart keeps in the first row of its highlight columns baseName &amp;
    ''' "_HIGHLIGHT_" A, R, G, B; Nothing when they are gone.
    ''' </summary>
    Friend Shared Function ReadHighlightColor(ByVal b As ChartBlock, ByVal baseName As String) As Color?
        Dim parts(3) As Integer
        Dim tags() As String = {"A", "R", "G", "B"}
        Dim nm As Excel.Name = Nothing
        Dim rng As Excel.Range = Nothing
        Dim cell As Excel.Range = Nothing
        Try
            For i As Integer = 0 To 3
                nm = b.Names.Item(b.DataPrefix & baseName & "_HIGHLIGHT_" & tags(i))
                rng = nm.RefersToRange
                cell = rng.Item(1)
                parts(i) = CInt(cell.Value)
                VELBENO_COM.Release(cell) : VELBENO_COM.Release(rng) : VELBENO_COM.Release(nm)
            Next
            Return Color.FromArgb(parts(0), parts(1), parts(2), parts(3))
        Catch ex As Exception
            Return Nothing
        Finally
            VELBENO_COM.Release(cell) : VELBENO_COM.Release(rng) : VELBENO_COM.Release(nm)
        End Try
    End Function

    ''' <summary>Writes the pivot setting text (the _PT name) of one input of the chart.</summary>
    Friend Shared Sub WritePivotSetting(ByVal b As ChartBlock, ByVal suffix As String, ByVal ptSheet As String, ByVal ptName As String, ByVal field As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & suffix, PivotSettingText(ptSheet, ptName, field, grandTotal, smartSort, axisBool)))
    End Sub

#End Region

#Region "Variance (absolute and relative)"

    ''' <summary>
    ''' First column of the label block: 11 for the horizontal types, 8 for the vertical ones, as
    ''' RefreshChartDataVARIANCEHORABS and RefreshChartDataVARIANCEVERABS keep them.
    ''' </summary>
    Friend Shared Function VarianceLabelOffset(ByVal vertical As Boolean) As Integer
        Return If(vertical, 8, 11)
    End Function

    ''' <summary>
    ''' Writes a variance block: offset -1 axis flags (_DATA_AXIS_CHECK), +1 front input
    ''' (_DATA_POSITIVE_INPUT), +2 back input (_DATA_NEGATIVE_INPUT), +3 axis input, +4 the
    ''' non-negative variances (_DATA_POSITIVE), +5 the negative ones (_DATA_NEGATIVE), +6 axis
    ''' labels (_DATA_AXIS), +7 the zero baseline, one row longer (_DATA_AXIS_PLOT), from the
    ''' label offset L: L label values (_LAB_FRONT_CALC), L+1 switch, L+2 positions, L+3/L+4
    ''' label values by sign; +16 the relative unit codes (_DATA_CHECKNFORMAT), +17/+18 the
    ''' outlier cuts (_DATA_POSSWITCH/_DATA_NEGSWITCH; these three relative only),
    ''' +20 to +23 scale cells, +28 to +39 fill and +50 to +61 outline of the positive and negative
    ''' columns, +40 the marks (_MARK).
    ''' </summary>
    Friend Shared Sub WriteVarianceData(ByVal b As ChartBlock, ByVal front As SourceData, ByVal back As SourceData, ByVal axis As SourceData,
                                        ByVal n As Integer, ByVal relative As Boolean, ByVal vertical As Boolean, ByVal posColor As Color, ByVal negColor As Color)
        Dim nF As Integer = front.Count, nB As Integer = back.Count, nA As Integer = axis.Count
        Dim L As Integer = VarianceLabelOffset(vertical)

        WriteInputColumn(b, 1, front)
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE_INPUT", 1, nF))
        WriteInputColumn(b, 2, back)
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE_INPUT", 2, nB))
        If nA > 0 Then
            WriteAxisInputColumn(b, 3, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 3, nA))
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 6, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(3, r) & "),"" ""," & b.Addr(3, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 6, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If

        ' Variances
        If relative Then
            ' The unit codes stay as the user (or the number-format job) left them.
            For r As Integer = 1 To n
                Dim codeCell As Excel.Range = b.Cell(16, r)
                If codeCell.Value Is Nothing OrElse CStr(codeCell.Value) = "" Then codeCell.Value = 0
                VELBENO_COM.Release(codeCell)
            Next
            VELBENO_COM.Release(b.SetColumnName("_DATA_CHECKNFORMAT", 16, n))
            ' The outlier cuts (+17 positive, +18 negative; empty or "x" uncut) stay as the cut job left them.
            VELBENO_COM.Release(b.SetColumnName("_DATA_POSSWITCH", 17, n))
            VELBENO_COM.Release(b.SetColumnName("_DATA_NEGSWITCH", 18, n))
            WriteFormulaColumn(b, 4, nF, Function(r) RelativeVarianceFormula(b.Addr(1, r), b.Addr(2, r), b.Addr(16, r), True, b.Addr(17, r)))
            WriteFormulaColumn(b, 5, nB, Function(r) RelativeVarianceFormula(b.Addr(1, r), b.Addr(2, r), b.Addr(16, r), False, b.Addr(18, r)))
        Else
            WriteFormulaColumn(b, 4, nF, Function(r) AbsoluteVarianceFormula(b.Addr(1, r), b.Addr(2, r), True))
            WriteFormulaColumn(b, 5, nB, Function(r) AbsoluteVarianceFormula(b.Addr(1, r), b.Addr(2, r), False))
        End If
        VELBENO_COM.Release(b.SetColumnName("_DATA_POSITIVE", 4, nF))
        VELBENO_COM.Release(b.SetColumnName("_DATA_NEGATIVE", 5, nB))

        ' The baseline: one zero more than there are categories.
        WriteValueColumn(b, 7, n + 1, Function(r) 0)
        VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_PLOT", 7, n + 1))

        ' Labels
        ' Relative labels show the uncut variance.
        WriteFormulaColumn(b, L, nF, Function(r) If(relative, "=IFERROR(" & RelativeVariance(b.Addr(1, r), b.Addr(2, r), b.Addr(16, r)) & ","""")",
                                                    "=IFERROR(IF(" & b.Addr(4, r) & "=""""," & b.Addr(5, r) & "," & b.Addr(4, r) & "),"""")"))
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_CALC", L, nF))
        Dim sw As Excel.Range = b.Cell(L + 1, 1)
        If sw.Value Is Nothing OrElse CStr(sw.Value) = "" Then sw.Value = 1
        VELBENO_COM.Release(sw)
        VELBENO_COM.Release(b.SetCellName("_LAB_FRONT_SWITCH", L + 1, 1))
        WriteValueColumn(b, L + 2, nF, Function(r) r)
        VELBENO_COM.Release(b.SetColumnName("_LAB_FRONT_POS", L + 2, nF))
        WriteLabelColumns(b, L, nF, L + 1, L + 3, L + 4, "_LAB_FRONT_VAL_PL", "_LAB_FRONT_VAL_MN")
        If relative Then
            ' The label texts of the relative types: the number-format and label jobs read them
            ' under these names.
            VELBENO_COM.Release(b.SetColumnName("_DATA_POSSUM", L + 3, nF))
            VELBENO_COM.Release(b.SetColumnName("_DATA_NEGSUM", L + 4, nF))
        End If

        ' Scale
        WriteScaleCells(b, 20, New List(Of String) From {b.Addr(4, 1) & ":" & b.Addr(4, Math.Max(nF, 1)), b.Addr(5, 1) & ":" & b.Addr(5, Math.Max(nB, 1))})

        ' Formats of every point: positive columns +28..+33 / +50..+55, negative +34..+39 / +56..+61.
        Dim pattern As Integer = My.Settings.StyleActiveVarAbsScenario1Pattern
        Dim lineStyle As Integer = My.Settings.StyleActiveVarAbsColumnScenario1LineStyle
        WriteUniformHighlight(b, 28, 50, nF, posColor, pattern, posColor, 0, lineStyle, "_DATA_POSITIVE", "BF")
        WriteUniformHighlight(b, 34, 56, nB, negColor, pattern, negColor, 0, lineStyle, "_DATA_NEGATIVE", "BB")
        WriteValueColumn(b, 40, nF, Function(r) 0)
        VELBENO_COM.Release(b.SetColumnName("_MARK", 40, nF))
    End Sub

    ''' <summary>
    ''' Builds a variance chart of type typeCode (VARIANCEHORABS, VARIANCEVERABS, VARIANCEHORREL,
    ''' VARIANCEVERREL): columns (bars when vertical) of the positive and negative variances on
    ''' a zero baseline, with their labels.
    ''' </summary>
    Friend Shared Sub VarianceChart(ByVal typeCode As String, ByVal vertical As Boolean, ByVal relative As Boolean, ByVal Dest As String,
                                    ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String, ByVal variancesType As String,
                                    ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal fieldFront As String, ByVal fieldBack As String,
                                    ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Log.InfoExtended("BEG", typeCode)
        Try
            Dim front As SourceData = Nothing, back As SourceData = Nothing, axis As SourceData = Nothing
            ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, fieldFront, fieldBack, grandTotal, smartSort, front, back, axis)
            If front.Count = 0 OrElse back.Count = 0 Then
                Throw New ArgumentException("The " & typeCode & " chart needs front and back data.")
            End If
            Dim hasAxis As Boolean = axis.Count > 0 And (Not pivot Or axisBool)
            Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

            Dim posColor As Color, negColor As Color
            VarianceColors(variancesType, relative, posColor, negColor)
            b = ChartBlock.Open(typeCode, n)
            WriteVarianceData(b, front, back, axis, n, relative, vertical, posColor, negColor)
            WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, fieldFront, grandTotal, smartSort, axisBool)
            WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, fieldBack, grandTotal, smartSort, axisBool)
            Dim length As Double = n * VELBENO_Language.ChtSizeFront
            Dim mainType As XlChartType = If(vertical, XlChartType.xlBarClustered, XlChartType.xlColumnClustered)
            If vertical Then
                ch = AddBlockChart(b, Dest, "1S", VELBENO_Language.ChtHeight, length, mainType)
            Else
                ch = AddBlockChart(b, Dest, "1S", length, VELBENO_Language.ChtHeight, mainType)
            End If
            seriesCol = ch.SeriesCollection
            Dim weight As Double = My.Settings.StyleActiveVarAbsColumnScenario1Weight
            Dim pattern As Integer = My.Settings.StyleActiveVarAbsScenario1Pattern
            For Each part As String In {"Positive", "Negative"}
                ser = seriesCol.NewSeries
                ser.Name = part
                ser.ChartType = mainType
                ser.Values = b.SeriesRef("_DATA_" & part.ToUpper)
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                ApplyFill(ser.Format, If(part = "Positive", posColor, negColor), pattern, If(part = "Positive", posColor, negColor), weight)
                VELBENO_COM.Release(ser)
            Next
            ' Both parts share one slot per category; relative variances are drawn as thin pins.
            Try
                ser = seriesCol.Item(1)
                group = ser.Parent
                group.Overlap = 100
                group.GapWidth = If(relative, 300, 50)
            Catch exGroup As Exception
                Log.Warn(exGroup, "Variance group spacing")
            End Try
            VELBENO_COM.Release(group) : VELBENO_COM.Release(ser)

            ' Labels, then the baseline.
            If vertical Then
                AddLabelSeries(ch, "Labels +", b.SeriesRef("_LAB_FRONT_VAL_PL"), b.SeriesRef("_LAB_FRONT_POS"), XlDataLabelPosition.xlLabelPositionRight)
                AddLabelSeries(ch, "Labels -", b.SeriesRef("_LAB_FRONT_VAL_MN"), b.SeriesRef("_LAB_FRONT_POS"), XlDataLabelPosition.xlLabelPositionLeft)
            Else
                AddLabelSeries(ch, "Labels +", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LAB_FRONT_VAL_PL"), XlDataLabelPosition.xlLabelPositionAbove)
                AddLabelSeries(ch, "Labels -", b.SeriesRef("_LAB_FRONT_POS"), b.SeriesRef("_LAB_FRONT_VAL_MN"), XlDataLabelPosition.xlLabelPositionBelow)
            End If
            AddAxisPlotSeries(ch, b, n, vertical, relative)

            If vertical AndAlso ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
                VELBENO_COM.Release(catAxis)
            End If
            FinishChart(ch, hasAxis, If(vertical, VELBENO_Language.ChtHeight, length))
            If vertical Then ch.ChartArea.Height = length
        Catch ex As Exception
            CreationFailed(ex, ch, typeCode.ToLower)
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
        Log.InfoExtended("END", typeCode)
    End Sub

    ''' <summary>
    ''' The baseline of a variance chart: a scatter line through the zeros of _DATA_AXIS_PLOT at
    ''' the slot borders 0.5 ... n + 0.5 (positions in Values for the vertical types), in the axis
    ''' line of the first scenario of the style. The refresh routines find it by that name.
    ''' </summary>
    Friend Shared Sub AddAxisPlotSeries(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal n As Integer, ByVal vertical As Boolean, ByVal relative As Boolean)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        Try
            ser.Name = "Axis"
            ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
            If vertical Then
                ser.XValues = b.SeriesRef("_DATA_AXIS_PLOT")
                ser.Values = AxisPlotPositions(n)
            Else
                ser.XValues = AxisPlotPositions(n)
                ser.Values = b.SeriesRef("_DATA_AXIS_PLOT")
            End If
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            ser.AxisGroup = XlAxisGroup.xlPrimary
            Dim color As Color = If(relative, My.Settings.StyleActiveVarRelAxisScenario1Color, My.Settings.StyleActiveVarAbsAxisScenario1Color)
            With ser.Format.Line
                .Visible = MsoTriState.msoTrue
                .ForeColor.RGB = RGB(color.R, color.G, color.B)
                .Weight = CSng(If(relative, My.Settings.StyleActiveVarRelAxisScenario1Weight, My.Settings.StyleActiveVarAbsAxisScenario1Weight))
                .DashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(If(relative, My.Settings.StyleActiveVarRelAxisScenario1LinePattern, My.Settings.StyleActiveVarAbsAxisScenario1LinePattern))
                .Style = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(If(relative, My.Settings.StyleActiveVarRelAxisScenario1LineStyle, My.Settings.StyleActiveVarAbsAxisScenario1LineStyle))
            End With
        Catch ex As Exception
            Log.Warn(ex, "Variance baseline formatting")
        Finally
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

#End Region

End Class
