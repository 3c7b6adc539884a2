Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

''' <summary>
''' Refresh routines of the waterfall, relative variance, variance-waterfall and standard
''' variance-area charts: the chart's engine block is found from its first inner shape, grown or
''' cleared to the new length and written again from the new sources (cell ranges, or in pivot
''' mode the pivot's data fields) in the layout its builder in VELBENO_Charts wrote, so the
''' series, which point at the block's names, follow.
''' </summary>
Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Public entry point for a horizontal waterfall refresh. It folds the four front and four axis
    ''' range strings into arrays and hands them to RefreshWaterfall with the code "WATERFALLHOR"
    ''' and vertical False. p10 is the pivot switch, cache is the pivot's sheet and table is its
    ''' name. The subtotal, smartsort and axis text flags go through AsBool, so "" or any text other
    ''' than "True" counts as False.
    ''' </summary>
    Public Shared Sub RefreshChartDataWATERFALLHORIZONTAL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p10 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The type code must equal the block's own TypeCode, or RefreshWaterfall leaves the chart
        ' untouched.
        RefreshWaterfall(paramChart, "WATERFALLHOR", False, {Front1, Front2, Front3, Front4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                         p10, cache, table, field1, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Same as the horizontal entry point, but passes "WATERFALLVER" and vertical True. The
    ''' baseline positions therefore go to the "Axis" series' Values instead of its XValues.
    ''' </summary>
    Public Shared Sub RefreshChartDataWATERFALLVERTICAL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p10 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' Unset optional ranges arrive as "" inside the arrays; the worker only treats the front
        ' as empty when all four join to "".
        RefreshWaterfall(paramChart, "WATERFALLVER", True, {Front1, Front2, Front3, Front4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                         p10, cache, table, field1, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Public entry point for the horizontal relative variance chart. It packs front, back and axis
    ''' ranges into four-slot arrays. p14 is the pivot switch, with field1 as the front data field
    ''' and field2 as the back data field.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEHORREL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "",
            Optional ByVal Back2 As String = "",
            Optional ByVal Back3 As String = "",
            Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p14 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The code ends with "REL", which makes RefreshVariance compute relative variances and
        ' pick the relative default colours.
        RefreshVariance(paramChart, "VARIANCEHORREL", False, {Front1, Front2, Front3, Front4}, {Back1, Back2, Back3, Back4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                        p14, cache, table, field1, field2, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Vertical twin of RefreshChartDataVARIANCEHORREL: it passes "VARIANCEVERREL" and vertical
    ''' True, so the baseline positions are written to the "Axis" series' Values.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEVERREL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "",
            Optional ByVal Back2 As String = "",
            Optional ByVal Back3 As String = "",
            Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p14 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' Both REL callers funnel into the same worker; only the code and the orientation differ.
        RefreshVariance(paramChart, "VARIANCEVERREL", True, {Front1, Front2, Front3, Front4}, {Back1, Back2, Back3, Back4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                        p14, cache, table, field1, field2, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Public entry point for the standard variance-area chart. There is no orientation or type
    ''' code argument: the worker fixes the code to "VARIANCEAREAINPUT" and always relinks as
    ''' horizontal.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEAREASTANDARD(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "",
            Optional ByVal Back2 As String = "",
            Optional ByVal Back3 As String = "",
            Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p14 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The text flags are converted here, so the worker only ever sees Booleans.
        RefreshVarianceAreaStandard(paramChart, {Front1, Front2, Front3, Front4}, {Back1, Back2, Back3, Back4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                                    p14, cache, table, field1, field2, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Public entry point for the horizontal variance waterfall. The parameters match the variance
    ''' entry points, and the call goes to RefreshVarianceWaterfall with "VARIANCEWATHOR".
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEWATERFALLHORIZONTAL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "",
            Optional ByVal Back2 As String = "",
            Optional ByVal Back3 As String = "",
            Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p14 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The worker resizes this chart's block to n + 2 rows rather than n, and relinks the
        ' series with that count.
        RefreshVarianceWaterfall(paramChart, "VARIANCEWATHOR", False, {Front1, Front2, Front3, Front4}, {Back1, Back2, Back3, Back4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                                 p14, cache, table, field1, field2, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>
    ''' Vertical variance waterfall: same path as the horizontal one, with "VARIANCEWATVER" and
    ''' vertical True.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEWATERFALLVERTICAL(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "",
            Optional ByVal Front2 As String = "",
            Optional ByVal Front3 As String = "",
            Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "",
            Optional ByVal Back2 As String = "",
            Optional ByVal Back3 As String = "",
            Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal p14 As Boolean = False,
            Optional ByVal cache As String = "",
            Optional ByVal table As String = "",
            Optional ByVal field1 As String = "",
            Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The block must carry the matching vertical code, or nothing is refreshed.
        RefreshVarianceWaterfall(paramChart, "VARIANCEWATVER", True, {Front1, Front2, Front3, Front4}, {Back1, Back2, Back3, Back4}, {Xaxis1, Xaxis2, Xaxis3, Xaxis4},
                                 p14, cache, table, field1, field2, AsBool(subtotal), AsBool(smartsort), AsBool(axis))
    End Sub

    ''' <summary>The pivot flags come as Boolean or as their text ("True"/"False", "" for none).</summary>
    Private Shared Function AsBool(ByVal value As Object) As Boolean
        ' A missing flag (Nothing) reads as False.
        If value Is Nothing Then Return False
        ' A real Boolean is taken as it is; only text goes through the comparison below.
        If TypeOf value Is Boolean Then Return CBool(value)
        Dim text As String = CStr(value)
        ' Only "True" in any letter case gives True: "TRUE" gives True, while "", "False", "1" or
        ' "yes" give False.
        Return text <> "" AndAlso String.Equals(text, "True", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Refreshes a variance chart built by VELBENO_Charts.VarianceChart from new front, back and
    ''' axis ranges (all empty: the chart keeps its data) or from the pivot fields field1 (front)
    ''' and field2 (back). Colours stay those the chart has.
    ''' </summary>
    Private Shared Sub RefreshVariance(ByVal paramChart As Excel.Chart, ByVal typeCode As String, ByVal vertical As Boolean,
                                       ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                       ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal field1 As String, ByVal field2 As String,
                                       ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        ' The application is needed only for the performance wrapper below.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        ' Both callers shown pass codes ending in "REL", so relative is True for them.
        Dim relative As Boolean = typeCode.EndsWith("REL")
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        ' The wrapper is disposed when the Using block ends, after the Finally has run, whether
        ' the refresh completed, left early or failed.
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                ' The engine block is located from the chart. It is Nothing when the chart has no
                ' block, in which case Exit Try goes straight to Finally.
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                ' A block of another chart type is left alone, so calling the wrong entry point
                ' for a chart changes nothing.
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try
                ' In range mode, all-empty fronts and backs mean "keep the data"; the axes are not
                ' consulted for this test.
                If Not pivot AndAlso String.Join("", fronts) & String.Join("", backs) = "" Then Exit Try

                ' These stay Nothing until ReadFrontBack fills them through its last three
                ' arguments; the Count checks below depend on that.
                Dim front As VELBENO_Charts.SourceData = Nothing, back As VELBENO_Charts.SourceData = Nothing, axis As VELBENO_Charts.SourceData = Nothing
                VELBENO_Charts.ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, field1, field2, grandTotal, smartSort, front, back, axis)
                ' A variance needs both sides, so an empty front or back aborts the refresh before
                ' anything is resized or written.
                If front.Count = 0 OrElse back.Count = 0 Then Exit Try
                ' The new length is the longest of the three sources. For example, front 5, back 4
                ' and axis 6 give n = 6.
                Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

                ' The defaults come from the "Good" direction for the relative or absolute kind. A
                ' colour already stored under the block's highlight names replaces its default, so
                ' user-chosen colours survive the refresh.
                Dim posColor As Color, negColor As Color
                VELBENO_Charts.VarianceColors("Good", relative, posColor, negColor)
                Dim keptPos As Color? = VELBENO_Charts.ReadHighlightColor(b, "_DATA_POSITIVE")
                Dim keptNeg As Color? = VELBENO_Charts.ReadHighlightColor(b, "_DATA_NEGATIVE")
                If keptPos.HasValue Then posColor = keptPos.Value
                If keptNeg.HasValue Then negColor = keptNeg.Value

                ' The baseline's extra point sits in the end-marker row, as the absolute types keep it.
                b.Resize(n)
                ' This is written after Resize(n), so the block already has room for n rows.
                VELBENO_Charts.WriteVarianceData(b, front, back, axis, n, relative, vertical, posColor, negColor)
                ' In pivot mode, the pivot source is recorded under the positive and negative
                ' input names: field1 for the front and field2 for the back.
                If pivot Then
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, field1, grandTotal, smartSort, axisBool)
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, field2, grandTotal, smartSort, axisBool)
                End If
                ' With a pivot, the axis flag decides whether labels show. With ranges, labels
                ' show only if the axis ranges gave values. RelinkSeries further requires the
                ' block to have a _DATA_AXIS name.
                Dim showAxis As Boolean = If(pivot, axisBool, axis.Count > 0)
                ' Relinking comes before resizing, so the size correction sees the new series
                ' lengths.
                RelinkSeries(paramChart, b, n, vertical, showAxis)
                ResizeAfterRefresh(paramChart, typeCode)
            Catch ex As Exception
                ' Any COM or parsing failure is logged and swallowed, so the caller never sees an
                ' exception from a refresh.
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                ' The block is released on every path, including the early exits, before the COM
                ' cleanup.
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        ' The END line is logged even when the refresh exited early or failed.
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

    ''' <summary>
    ''' After a refresh: the baseline ("Axis") spans the new number of slots, the data series show
    ''' the axis labels or none, and the category axis is there only with labels.
    ''' </summary>
    Private Shared Sub RelinkSeries(ByVal paramChart As Excel.Chart, ByVal b As VELBENO_Charts.ChartBlock, ByVal n As Integer, ByVal vertical As Boolean, ByVal showAxis As Boolean)
        ' The collection, the series and the axis are released in Finally.
        Dim seriesCol As Excel.SeriesCollection = paramChart.SeriesCollection
        Dim ser As Excel.Series = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Try
            ' Labels need a _DATA_AXIS name in the block, whatever the caller asked for.
            showAxis = showAxis AndAlso b.HasName("_DATA_AXIS")
            For i As Integer = 1 To seriesCol.Count
                ser = seriesCol.Item(i)
                ' The baseline series is found by its name "Axis", not by its position in the
                ' collection.
                If ser.Name = "Axis" Then
                    ' A vertical chart plots categories on the value side, so the baseline spans
                    ' the n slots through Values there and through XValues otherwise.
                    If vertical Then
                        ser.Values = VELBENO_Charts.AxisPlotPositions(n)
                    Else
                        ser.XValues = VELBENO_Charts.AxisPlotPositions(n)
                    End If
                ElseIf ser.ChartType <> XlChartType.xlXYScatter AndAlso ser.ChartType <> XlChartType.xlXYScatterLinesNoMarkers Then
                    ' When the axis is hidden, XValues are left as they were rather than cleared.
                    If showAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                End If
                ' Each series is released inside the loop before the next one is fetched.
                VELBENO_COM.Release(ser)
            Next
            ' With labels, the primary category axis is switched on and its labels are placed low.
            If showAxis Then
                paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
            ElseIf paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.Delete()
            End If
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>One slot per category after the new length, as for every other chart type.</summary>
    Private Shared Sub ResizeAfterRefresh(ByVal paramChart As Excel.Chart, ByVal typeCode As String)
        ' A resize failure is only a warning, so a refresh whose data was written is not reported
        ' as failed.
        Try
            ' Width and height get the same value, and only when the correction is positive.
            Dim size As Double = ReturnInitialChartSizeCorrection(paramChart)
            If size > 0 Then ChangeChartSize(paramChart, size, size, False, "", 0, False, False, "")
        Catch ex As Exception
            Log.Warn(ex, "Resize after " & typeCode & " refresh")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes a waterfall chart (WATERFALLHOR/WATERFALLVER) from new front and axis ranges
    ''' (front empty: the chart keeps its data) or from the pivot field field1. Total bars stay
    ''' where they were; with a pivot grand total the last bar is the total.
    ''' </summary>
    Private Shared Sub RefreshWaterfall(ByVal paramChart As Excel.Chart, ByVal typeCode As String, ByVal vertical As Boolean,
                                        ByVal fronts() As String, ByVal axes() As String,
                                        ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal field1 As String,
                                        ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        ' The application is used only for the performance wrapper.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                ' Only a block whose code matches this waterfall's orientation is refreshed.
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try
                Dim front As VELBENO_Charts.SourceData, axis As VELBENO_Charts.SourceData
                ' Pivot mode reads field1 from the pivot, and the axis labels come from the
                ' front's own items.
                If pivot Then
                    front = VELBENO_Charts.SourceData.FromPivot(ptSheet, ptName, field1, grandTotal, smartSort)
                    axis = front.AxisFromItems()
                Else
                    ' In range mode, a front of four empty strings leaves the chart as it is.
                    If String.Join("", fronts) = "" Then Exit Try
                    front = VELBENO_Charts.SourceData.FromRanges(fronts)
                    axis = VELBENO_Charts.SourceData.FromRanges(axes)
                    ' Without new axis ranges, the labels currently in the block are kept.
                    ' KeptAxis reads them before Resize changes the row count.
                    If axis.Count = 0 Then axis = KeptAxis(b)
                End If
                ' Every path that reaches this line has set both front and axis; an empty front
                ' aborts the refresh before the block is touched.
                If front.Count = 0 Then Exit Try
                ' For example, 7 front values with 5 kept labels give n = 7. The two extra slots
                ' have no label.
                Dim n As Integer = Math.Max(front.Count, axis.Count)

                ' What the chart keeps: its total rows (as far as they still fall inside) and its
                ' colour choice, with the slot format of each row.
                Dim totals As List(Of Integer) = FlaggedRows(b, 26, b.Rows).Where(Function(r) r <= n).ToList()
                ' pivot And grandTotal is True only when both are set, and WaterfallTotalRows then
                ' receives the grand-total case.
                totals = VELBENO_Charts.WaterfallTotalRows(totals, pivot And grandTotal, n)
                Dim setting As List(Of String) = VELBENO_Charts.ReadColorSetting(b)
                ' The colour setting is read by position. Item 0 is the constant-colour flag,
                ' parsed like the entry flags. Item 1 is the colour type, "Good" when missing.
                ' Item 2 is a numeric format, 0 when missing or not numeric.
                Dim constColor As Boolean = setting.Count > 0 AndAlso AsBool(setting(0))
                Dim colorType As String = If(setting.Count > 1, setting(1), "Good")
                Dim fmt As Integer = If(setting.Count > 2 AndAlso IsNumeric(setting(2)), CInt(setting(2)), 0)
                ' Item 3 is a comma list of per-row formats. Each item must be an integer;
                ' otherwise CInt throws before Resize, and the Catch logs the error with the block
                ' unchanged.
                Dim rowFormats As List(Of Integer) = If(setting.Count > 3, setting(3).Split(","c).Select(Function(f) CInt(f)).ToList(), Nothing)

                ' Everything the chart keeps has been read above, before the block changes size.
                b.Resize(n)
                ' This clears rows past n, up to b.Rows as it stands after Resize, in columns 1 to
                ' 45. When b.Rows is not beyond n, ClearRows returns at once.
                ClearRows(b, n + 1, b.Rows, 1, 45)
                ' The writer returns the fill of each bar, and RelinkWaterfall applies those fills
                ' to the chart's bar series.
                Dim newFills As List(Of Color) = VELBENO_Charts.WriteWaterfallData(b, front, axis, n, totals, constColor, colorType, fmt, rowFormats)
                ' Only the front's pivot source is recorded, since a waterfall has no back.
                If pivot Then VELBENO_Charts.WritePivotSetting(b, "_DATA_FRONT_INPUT_PT", ptSheet, ptName, field1, grandTotal, smartSort, axisBool)
                ' This uses the same axis rule as the variance chart: the pivot flag, or whether
                ' any labels exist. A kept axis counts as labels.
                RelinkWaterfall(paramChart, b, n, vertical, If(pivot, axisBool, axis.Count > 0), newFills)
                ResizeAfterRefresh(paramChart, typeCode)
            Catch ex As Exception
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

    ''' <summary>
    ''' Refreshes a variance waterfall (VARIANCEWATHOR/VARIANCEWATVER) from new front, back and
    ''' axis ranges, or from the pivot fields field1 (front) and field2 (back).
    ''' </summary>
    Private Shared Sub RefreshVarianceWaterfall(ByVal paramChart As Excel.Chart, ByVal typeCode As String, ByVal vertical As Boolean,
                                                ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                                ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal field1 As String, ByVal field2 As String,
                                                ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        ' The application is used only for the performance wrapper.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try
                ' Range mode with all-empty fronts and backs keeps the current data.
                If Not pivot AndAlso String.Join("", fronts) & String.Join("", backs) = "" Then Exit Try
                Dim front As VELBENO_Charts.SourceData = Nothing, back As VELBENO_Charts.SourceData = Nothing, axis As VELBENO_Charts.SourceData = Nothing
                VELBENO_Charts.ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, field1, field2, grandTotal, smartSort, front, back, axis)
                ' Both sides are required; if either is empty, nothing is written.
                If front.Count = 0 OrElse back.Count = 0 Then Exit Try
                ' Only range mode falls back to the stored axis inputs. In pivot mode,
                ' ReadFrontBack's axis stands even if it is empty.
                If Not pivot AndAlso axis.Count = 0 Then axis = KeptAxisInput(b)
                ' The block later holds n + 2 rows, so the variance data occupies rows 2 to n + 1.
                Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

                ' Kept: the inner total rows and the colour choice.
                Dim oldM As Integer = b.Rows
                ' The first and last rows are excluded, and the indices shift down by one. For
                ' example, oldM = 7, n = 4 and flags {1, 3, 6, 7} give {2, 5}, and 5 > n then
                ' drops out, leaving {2}.
                Dim inner As List(Of Integer) = FlaggedRows(b, 26, oldM).Where(Function(r) r > 1 AndAlso r < oldM AndAlso r - 1 <= n).Select(Function(r) r - 1).ToList()
                Dim setting As List(Of String) = VELBENO_Charts.ReadColorSetting(b)
                ' The setting is read by position: item 0 is the direction ("Good" by default),
                ' and items 1 and 2 are the front and back formats, each 0 unless numeric.
                Dim direction As String = If(setting.Count > 0, setting(0), "Good")
                Dim frontFmt As Integer = If(setting.Count > 1 AndAlso IsNumeric(setting(1)), CInt(setting(1)), 0)
                Dim backFmt As Integer = If(setting.Count > 2 AndAlso IsNumeric(setting(2)), CInt(setting(2)), 0)

                ' Two rows more than the data length: n = 4 gives a block of 6 rows.
                b.Resize(n + 2)
                ' Surplus rows start after n + 2; when b.Rows does not exceed that, ClearRows does
                ' nothing.
                ClearRows(b, n + 3, b.Rows, 1, 45)
                Dim newFills As List(Of Color) = VELBENO_Charts.WriteVarianceWaterfallData(b, front, back, axis, n, inner, direction, frontFmt, backFmt)
                ' The pivot sources are stored under the positive and negative input names, as the
                ' variance chart stores them.
                If pivot Then
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, field1, grandTotal, smartSort, axisBool)
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, field2, grandTotal, smartSort, axisBool)
                End If
                ' Unlike the other refreshes, range mode always asks for labels here, and the
                ' block's _DATA_AXIS name alone decides. The series span n + 2 slots.
                RelinkWaterfall(paramChart, b, n + 2, vertical, Not pivot Or axisBool, newFills)
                ResizeAfterRefresh(paramChart, typeCode)
            Catch ex As Exception
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                ' The block is released on every path before the COM cleanup.
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        ' The END line is logged even when the refresh exited early.
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

    ''' <summary>The rows 1 to count whose cell in column offset holds 1.</summary>
    Private Shared Function FlaggedRows(ByVal b As VELBENO_Charts.ChartBlock, ByVal offset As Integer, ByVal count As Integer) As List(Of Integer)
        ' Rows are numbered from 1 within the block, and the cell is addressed as column offset
        ' first, then row.
        Dim rows As New List(Of Integer)
        For r As Integer = 1 To count
            Dim cell As Excel.Range = b.Cell(offset, r)
            ' Both a numeric 1 and the text "1" count as a flag; 2, 0.5 or other text do not.
            If IsNumeric(cell.Value) AndAlso CDbl(cell.Value) = 1 Then rows.Add(r)
            ' Each cell is released as soon as it has been read, so no range stays referenced
            ' across the loop.
            VELBENO_COM.Release(cell)
        Next
        Return rows
    End Function

    ''' <summary>The axis labels a waterfall keeps, as constants, when a refresh brings none.</summary>
    Private Shared Function KeptAxis(ByVal b As VELBENO_Charts.ChartBlock) As VELBENO_Charts.SourceData
        ' The result is marked IsPivot. Without a _DATA_AXIS name, it stays empty, so n falls back
        ' to the front's count and the axis is hidden.
        Dim s As New VELBENO_Charts.SourceData With {.IsPivot = True}
        If Not b.HasName("_DATA_AXIS") Then Return s
        ' This reads column offset 6 over the current row count, copying each value, so the labels
        ' outlive the clearing and rewriting that follow.
        For r As Integer = 1 To b.Rows
            Dim cell As Excel.Range = b.Cell(6, r)
            s.Values.Add(cell.Value)
            VELBENO_COM.Release(cell)
        Next
        Return s
    End Function

    ''' <summary>The axis inputs a variance waterfall keeps, as constants, when a refresh brings none.</summary>
    Private Shared Function KeptAxisInput(ByVal b As VELBENO_Charts.ChartBlock) As VELBENO_Charts.SourceData
        ' The result is marked IsPivot and stays empty when the block has no _DATA_AXIS_INPUT
        ' name.
        Dim s As New VELBENO_Charts.SourceData With {.IsPivot = True}
        If Not b.HasName("_DATA_AXIS_INPUT") Then Return s
        ' The name is looked up with the block's DataPrefix, the same prefix the HasName check
        ' relies on.
        Dim nm As Excel.Name = b.Names.Item(b.DataPrefix & "_DATA_AXIS_INPUT")
        Dim rng As Excel.Range = nm.RefersToRange
        ' The named range is read cell by cell in Item order, giving one value per stored input.
        For i As Integer = 1 To rng.Count
            Dim cell As Excel.Range = rng.Item(i)
            s.Values.Add(cell.Value)
            VELBENO_COM.Release(cell)
        Next
        ' Both the range and the name are released after the copy; the values in s stay valid.
        VELBENO_COM.Release(rng) : VELBENO_COM.Release(nm)
        Return s
    End Function

    ''' <summary>Empties rows first to last of the columns fromOffset to toOffset (surplus rows after a shorter refresh).</summary>
    Private Shared Sub ClearRows(ByVal b As VELBENO_Charts.ChartBlock, ByVal first As Integer, ByVal last As Integer, ByVal fromOffset As Integer, ByVal toOffset As Integer)
        ' An empty span, such as last = n and first = n + 1, returns without touching the sheet.
        If last < first Then Exit Sub
        ' The address is built from the block's start row. For example, StartRow 10, first 6 and
        ' last 8 cover sheet rows 16 to 18, from column Col(fromOffset) to Col(toOffset).
        Dim rng As Excel.Range = b.CalcSheet.Range(VELBENO_Charts.ChartBlock.Col(fromOffset) & (b.StartRow + first) & ":" & VELBENO_Charts.ChartBlock.Col(toOffset) & (b.StartRow + last))
        ' Only the contents are cleared; the cell formats in those rows are kept.
        rng.ClearContents()
        VELBENO_COM.Release(rng)
    End Sub

    ''' <summary>
    ''' After a waterfall refresh: the bars take the fills of their rows, the labels are linked to
    ''' the new rows, the baseline spans the new slots, the axis shows or goes.
    ''' </summary>
    Private Shared Sub RelinkWaterfall(ByVal paramChart As Excel.Chart, ByVal b As VELBENO_Charts.ChartBlock, ByVal m As Integer, ByVal vertical As Boolean, ByVal showAxis As Boolean, ByVal fills As List(Of Color))
        ' The series, the axis and the collection are released in Finally, whichever path is
        ' taken.
        Dim seriesCol As Excel.SeriesCollection = paramChart.SeriesCollection
        Dim ser As Excel.Series = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Try
            ' Labels are shown only when the caller asks for them and the block has a _DATA_AXIS
            ' name.
            showAxis = showAxis AndAlso b.HasName("_DATA_AXIS")
            ' Patterns are read once for the m rows and shared by both bar series.
            Dim patterns As List(Of Integer) = VELBENO_Charts.PatternsOf(b, m)
            For i As Integer = 1 To seriesCol.Count
                ser = seriesCol.Item(i)
                Select Case ser.Name
                    Case "Axis"
                        ' Without a _DATA_AXIS_PLOT name, the baseline gets two points, half a
                        ' slot before the first slot and half a slot after the last: m = 6 gives
                        ' {0.5, 6.5}.
                        Dim pos As Object = If(b.HasName("_DATA_AXIS_PLOT"), CObj(VELBENO_Charts.AxisPlotPositions(m)), New Double() {0.5, m + 0.5})
                        ' As in RelinkSeries, a vertical chart takes the positions as Values and a
                        ' horizontal one as XValues.
                        If vertical Then ser.Values = pos Else ser.XValues = pos
                    Case "Bars +", "Bars -"
                        ' The bar points take the fills the writer returned, together with the
                        ' patterns. The line width comes from the StyleActiveColumnLineSize1
                        ' setting.
                        VELBENO_Charts.ColorWaterfallPoints(ser, fills, patterns, My.Settings.StyleActiveColumnLineSize1)
                    Case "Labels +", "Labels -"
                        ' The label series are relinked to column offset 15 over the new m rows,
                        ' so their text follows the data.
                        VELBENO_Charts.LinkLabels(ser, b, 15, m)
                End Select
                ' This test runs after the Select, so the "Bars" series, and any series whose name
                ' starts with "Base", get the category labels too.
                If ser.Name.StartsWith("Bars") OrElse ser.Name.StartsWith("Base") Then
                    ' When the axis is hidden, their XValues are left as they were.
                    If showAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                End If
                VELBENO_COM.Release(ser)
            Next
            ' The axis is shown with low labels, or deleted when it exists but has no labels, as
            ' in RelinkSeries.
            If showAxis Then
                paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
            ElseIf paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.Delete()
            End If
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes a standard variance-area chart (VARIANCEAREAINPUT) from new front, back and axis
    ''' ranges, or from the pivot fields field1 (front) and field2 (back). Line colours and
    ''' markers stay those the chart has.
    ''' </summary>
    Private Shared Sub RefreshVarianceAreaStandard(ByVal paramChart As Excel.Chart,
                                                   ByVal fronts() As String, ByVal backs() As String, ByVal axes() As String,
                                                   ByVal pivot As Boolean, ByVal ptSheet As String, ByVal ptName As String, ByVal field1 As String, ByVal field2 As String,
                                                   ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        ' The code is fixed here, so only a block of this type is ever refreshed by this routine.
        Const typeCode As String = "VARIANCEAREAINPUT"
        ' The application is used only for the performance wrapper.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try
                ' Range mode with all-empty fronts and backs keeps the current data.
                If Not pivot AndAlso String.Join("", fronts) & String.Join("", backs) = "" Then Exit Try
                Dim front As VELBENO_Charts.SourceData = Nothing, back As VELBENO_Charts.SourceData = Nothing, axis As VELBENO_Charts.SourceData = Nothing
                VELBENO_Charts.ReadFrontBack(fronts, backs, axes, pivot, ptSheet, ptName, field1, field2, grandTotal, smartSort, front, back, axis)
                ' Both sides are needed; if either is empty, the refresh exits before any read or
                ' write.
                If front.Count = 0 OrElse back.Count = 0 Then Exit Try
                ' The new length is the longest of the three sources.
                Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axis.Count))

                ' Line colours already stored under the front and back highlight names are kept.
                ' When none is stored, the defaults below apply.
                Dim frontLine As Color? = VELBENO_Charts.ReadHighlightColor(b, "_DATA_FRONT")
                Dim backLine As Color? = VELBENO_Charts.ReadHighlightColor(b, "_DATA_BACK")
                ' The marker flags sit in column offset 52, with row 1 for the front and row 2 for
                ' the back. A value of 1 or "1" means markers on.
                Dim markerFront As Excel.Range = b.Cell(52, 1), markerBack As Excel.Range = b.Cell(52, 2)
                Dim frontMarkers As Boolean = IsNumeric(markerFront.Value) AndAlso CDbl(markerFront.Value) = 1
                Dim backMarkers As Boolean = IsNumeric(markerBack.Value) AndAlso CDbl(markerBack.Value) = 1
                VELBENO_COM.Release(markerFront) : VELBENO_COM.Release(markerBack)

                ' All kept settings have been read before the resize.
                b.Resize(n)
                ' The clear stops at column 51, so the marker flags in column 52 survive even when
                ' n = 1 and row 2 falls in the cleared span.
                ClearRows(b, n + 1, b.Rows, 1, 51)
                ' Default line colours are LineColorOf(0) for the front and LineColorOf(1) for the
                ' back.
                VELBENO_Charts.WriteAreaStandardData(b, front, back, axis, n,
                                                     If(frontLine.HasValue, frontLine.Value, VELBENO_Charts.LineColorOf(0)),
                                                     If(backLine.HasValue, backLine.Value, VELBENO_Charts.LineColorOf(1)), frontMarkers, backMarkers)
                ' The pivot sources are stored under the same positive and negative input names
                ' the variance chart uses.
                If pivot Then
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_POSITIVE_INPUT_PT", ptSheet, ptName, field1, grandTotal, smartSort, axisBool)
                    VELBENO_Charts.WritePivotSetting(b, "_DATA_NEGATIVE_INPUT_PT", ptSheet, ptName, field2, grandTotal, smartSort, axisBool)
                End If
                ' The orientation is always horizontal, so the "Axis" series' XValues get the n
                ' baseline positions.
                RelinkSeries(paramChart, b, n, False, If(pivot, axisBool, axis.Count > 0))
                ResizeAfterRefresh(paramChart, typeCode)
            Catch ex As Exception
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                ' The block is released on every path before the COM cleanup.
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        ' The END line is logged on every path, including early exits.
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

End Class
