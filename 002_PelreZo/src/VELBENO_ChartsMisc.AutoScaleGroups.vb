' Aligns the value scale of groups of charts on the active Excel sheet so that, within a group,
' one data unit takes the same screen length in every chart. Charts are sorted into up to nine
' groups by the alternative text of the first shape inside each chart. That shape's name also
' carries the chart type keyword and the prefix of the chart's workbook names. For each group, a
' first pass resets every axis to automatic and keeps the smallest points-per-unit ratio. A second
' pass fixes each axis minimum and sets the maximum so the plot area spans exactly that ratio,
' releasing each COM object as soon as it is done with.
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports NLog
Imports System.Drawing

Partial Public Class VELBENO_ChartsMisc

#Region "Group Scale Charts"
    Partial Public Class VELBENO_Scale
        ''' <summary>
        ''' Every chart is classified before any group is scaled, because a group's shared ratio
        ''' depends on all of its members. Any error outside the per-chart classification is logged
        ''' and stops the remaining work.
        ''' </summary>
        Public Shared Sub AutoScaleGroups()
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim sel As Object = Nothing
            Dim ws As Excel.Worksheet = Nothing
            Dim charts_xl As Excel.ChartObjects = Nothing
            Dim chartobject_xl As Excel.ChartObject = Nothing
            Dim chart_xl As Excel.Chart = Nothing
            Dim shapes_xl As Excel.Shapes = Nothing
            Dim shapex_xl As Excel.Shape = Nothing
            Dim axis As Excel.Axis = Nothing
            Dim plotarea As Excel.PlotArea = Nothing
            Dim names As Excel.Names = Nothing
            Dim min As Excel.Name = Nothing
            Dim max As Excel.Name = Nothing
            Dim sminref As Excel.Range = Nothing
            Dim smaxref As Excel.Range = Nothing
            Try
                ws = xlApp.ActiveSheet
                names = xlApp.Names
                charts_xl = ws.ChartObjects
                ' These act as a very large starting value, so the first real ratio in a group
                ' replaces them. They are reset for every group so one group's ratio never leaks
                ' into the next.
                Dim maxhorizonal_ts As Double = 100000000
                Dim maxvertical_ts As Double = 100000000
                If charts_xl.Count > 0 Then
                    ' Nine buckets, one for each group number from 1 to 9. Each tuple holds the
                    ' chart type keyword, the chart object name used to look the chart up again,
                    ' and the prefix for its scale cell names.
                    Dim scale_list As New List(Of List(Of Tuple(Of String, String, String))) From {New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String)), New List(Of Tuple(Of String, String, String))}
                    Dim charts_list As New List(Of Tuple(Of String, String, String))
                    sel = xlApp.Selection
                    ' The order of the visit only changes the order of tuples within a bucket. The
                    ' result does not depend on it, since each group keeps only its minimum ratio.
                    For i As Integer = charts_xl.Count To 1 Step -1
                        chartobject_xl = charts_xl.Item(i)
                        chart_xl = chartobject_xl.Chart
                        plotarea = chart_xl.PlotArea
                        shapes_xl = chart_xl.Shapes
                        ' A chart without an embedded shape, or a shape name without the expected
                        ' markers, throws here. The empty Catch then just leaves that chart out of
                        ' every group.
                        Try
                            shapex_xl = shapes_xl.Item(1)
                            If Left(shapex_xl.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                ' For a name of the form "A_B_COLUMN#7", the second underscore is
                                ' at zero-based index 3 and "#" is at 10, so kpi_length is 10 - 3
                                ' - 1 = 6. Mid counts from 1, so it starts at 3 + 2 = 5 and yields
                                ' "COLUMN".
                                Dim start_id As Integer = shapex_xl.Name.IndexOf("#")
                                Dim kpi_start As Integer = shapex_xl.Name.IndexOf("_", shapex_xl.Name.IndexOf("_") + 1)
                                Dim kpi_length As Integer = start_id - kpi_start - 1
                                Dim kpi As String = Mid(shapex_xl.Name, kpi_start + 2, kpi_length)
                                ' The prefix is everything before "#", with the chart prefix
                                ' swapped for the general one. It is later joined with fixed
                                ' suffixes to find the chart's scale cells.
                                Dim prefx As String = Replace(Left(shapex_xl.Name, start_id), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                                ' The alternative text holds the group number. Select Case
                                ' compares it with the numeric cases, so any value outside 1 to 9
                                ' leaves the chart ungrouped.
                                Dim axisid As String = shapex_xl.AlternativeText
                                Select Case axisid
                                    Case 1
                                        scale_list(0).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 2
                                        scale_list(1).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 3
                                        scale_list(2).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 4
                                        scale_list(3).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 5
                                        scale_list(4).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 6
                                        scale_list(5).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 7
                                        scale_list(6).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 8
                                        scale_list(7).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                    Case 9
                                        scale_list(8).Add(Tuple.Create(kpi, chartobject_xl.Name, prefx))
                                End Select
                            End If
                        Catch ex As Exception
                        End Try
                        ' References are released and cleared on every iteration. This way the
                        ' Finally block only meets what an exception left behind.
                        VELBENO_COM.Release(shapex_xl)
                        shapex_xl = Nothing
                        VELBENO_COM.Release(plotarea)
                        plotarea = Nothing
                        VELBENO_COM.Release(shapes_xl)
                        shapes_xl = Nothing
                        VELBENO_COM.Release(chart_xl)
                        chart_xl = Nothing
                        VELBENO_COM.Release(chartobject_xl)
                        chartobject_xl = Nothing
                    Next
                    ' Groups with no charts are skipped. A group with a single chart still passes
                    ' through both passes.
                    For Each scale_group_list As List(Of Tuple(Of String, String, String)) In scale_list
                        If scale_group_list.Count > 0 Then
                            Dim pa_actual_height As Double = 0
                            Dim pa_actual_width As Double = 0
                            maxhorizonal_ts = 100000000
                            maxvertical_ts = 100000000
                            For Each chart_scale As Tuple(Of String, String, String) In scale_group_list
                                chartobject_xl = charts_xl.Item(CStr(chart_scale.Item2))
                                chart_xl = chartobject_xl.Chart
                                plotarea = chart_xl.PlotArea
                                If chart_xl IsNot Nothing Then
                                    ' The chart's scale cells are found through workbook-level
                                    ' names built from the prefix. If either name is missing, the
                                    ' lookup throws and the outer Catch ends the whole run.
                                    Dim name_chart_scale_min As String = chart_scale.Item3 & "_DATA_SCALE_MIN_EDIT"
                                    Dim name_chart_scale_max As String = chart_scale.Item3 & "_DATA_SCALE_MAX_EDIT"
                                    min = names.Item(name_chart_scale_min, Missing.Value, Missing.Value)
                                    max = names.Item(name_chart_scale_max, Missing.Value, Missing.Value)
                                    sminref = min.RefersToRange
                                    smaxref = max.RefersToRange
                                    ' "X" is written into both scale input cells of each chart
                                    ' before its axis is measured.
                                    sminref.Value = "X"
                                    smaxref.Value = "X"


                                    ' Most chart types are measured on the primary value axis,
                                    ' while VARIANCEVERREL uses the primary category axis. The
                                    ' axis is turned on if hidden and set fully automatic, so its
                                    ' span reflects the data alone.
                                    Select Case chart_scale.Item1
                                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                            If chart_xl.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                                chart_xl.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                            End If
                                            axis = chart_xl.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                            axis.MinorUnitIsAuto = True
                                            axis.MajorUnitIsAuto = True
                                            axis.MinimumScaleIsAuto = True
                                            axis.MaximumScaleIsAuto = True
                                        Case "VARIANCEVERREL"
                                            If chart_xl.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                                chart_xl.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                            End If
                                            axis = chart_xl.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                            axis.MinorUnitIsAuto = True
                                            axis.MajorUnitIsAuto = True
                                            axis.MinimumScaleIsAuto = True
                                            axis.MaximumScaleIsAuto = True
                                    End Select
                                    ' This is the automatic data span of the chart. For example,
                                    ' an axis from 0 to 100 gives a scale of 100.
                                    Dim scale As Double = axis.MaximumScale - axis.MinimumScale
                                    ' The axis is only needed for this reading. The second pass
                                    ' turns it back on.
                                    axis.Delete()
                                    Select Case chart_scale.Item1
                                        ' Types in this case compare against plot height and
                                        ' bar-like types against plot width. The ratio is points
                                        ' per data unit: a 200-point plot over a span of 100 gives
                                        ' 2. A zero span divides to positive infinity and never
                                        ' replaces the kept minimum.
                                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                            If (plotarea.InsideHeight / scale) < maxvertical_ts Then
                                                maxvertical_ts = (plotarea.InsideHeight / scale)
                                            End If
                                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                            If (plotarea.InsideWidth / scale) < maxhorizonal_ts Then
                                                maxhorizonal_ts = (plotarea.InsideWidth / scale)
                                            End If
                                    End Select
                                End If
                                VELBENO_COM.Release(smaxref) : VELBENO_COM.Release(sminref) : VELBENO_COM.Release(max) : VELBENO_COM.Release(min) : VELBENO_COM.Release(axis) : VELBENO_COM.Release(plotarea)
                                smaxref = Nothing : sminref = Nothing : max = Nothing : min = Nothing : axis = Nothing : plotarea = Nothing
                                VELBENO_COM.Release(chart_xl)
                                chart_xl = Nothing
                                VELBENO_COM.Release(chartobject_xl)
                                chartobject_xl = Nothing
                            Next
                            ' The second pass applies the group's smallest ratio to every chart,
                            ' using the plot size read before the axis is changed.
                            For Each chart_scale As Tuple(Of String, String, String) In scale_group_list
                                chartobject_xl = charts_xl.Item(CStr(chart_scale.Item2))
                                chart_xl = chartobject_xl.Chart
                                plotarea = chart_xl.PlotArea
                                pa_actual_height = plotarea.InsideHeight
                                pa_actual_width = plotarea.InsideWidth
                                Select Case chart_scale.Item1
                                    Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                        If chart_xl.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                            chart_xl.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                        End If
                                        axis = chart_xl.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                        ' Both units are fixed to small values instead of
                                        ' automatic. The following self-assignment turns the
                                        ' current automatic minimum into a fixed one, so the new
                                        ' maximum is measured from it.
                                        axis.MinorUnitIsAuto = False
                                        axis.MinorUnit = 1 / 10000
                                        axis.MajorUnitIsAuto = False
                                        axis.MajorUnit = 1 / 1000
                                        axis.MinimumScaleIsAuto = False
                                        axis.MinimumScale = axis.MinimumScale
                                        axis.MaximumScaleIsAuto = False
                                    Case "VARIANCEVERREL"
                                        If chart_xl.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                            chart_xl.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                        End If
                                        axis = chart_xl.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                        axis.MinorUnitIsAuto = False
                                        axis.MinorUnit = 1 / 10000
                                        axis.MajorUnitIsAuto = False
                                        axis.MajorUnit = 1 / 1000
                                        axis.MinimumScaleIsAuto = False
                                        axis.MinimumScale = axis.MinimumScale
                                        axis.MaximumScaleIsAuto = False
                                End Select

                                ' The same type split as in the first pass decides whether height
                                ' or width sets the span. This keeps each chart on the dimension
                                ' its ratio was taken from.
                                Select Case chart_scale.Item1
                                    Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                        ' Span is plot length divided by the shared ratio. With a
                                        ' group minimum of 2 and a 300-point plot whose minimum is
                                        ' 0, the maximum becomes 150. A 200-point chart whose own
                                        ' ratio was 2 keeps a span of 100. WorksheetFunction.Round
                                        ' trims the result to three decimals.
                                        axis.MaximumScale = xlApp.WorksheetFunction.Round(pa_actual_height / maxvertical_ts + axis.MinimumScale, 3)
                                    Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                        axis.MaximumScale = xlApp.WorksheetFunction.Round(pa_actual_width / maxhorizonal_ts + axis.MinimumScale, 3)
                                End Select

                                ' Once its bounds are fixed, the axis is removed again.
                                If axis IsNot Nothing Then axis.Delete()
                                VELBENO_COM.Release(axis)
                                axis = Nothing
                                VELBENO_COM.Release(plotarea)
                                plotarea = Nothing
                                VELBENO_COM.Release(chart_xl)
                                chart_xl = Nothing
                                VELBENO_COM.Release(chartobject_xl)
                                chartobject_xl = Nothing
                            Next
                        End If
                    Next
                End If
            Catch ex As Exception
                ' The error is only logged, not rethrown. Charts already rescaled before the
                ' failure keep their changes.
                Log.Error(ex, "Error during auto scale group")
            Finally
                ' Releases whatever references were still assigned when an exception cut a loop
                ' short. On normal completion, the per-chart ones are already cleared, and only
                ' the sheet-level objects remain here.
                VELBENO_COM.Release(smaxref)
                VELBENO_COM.Release(sminref)
                VELBENO_COM.Release(min)
                VELBENO_COM.Release(max)
                VELBENO_COM.Release(names)
                VELBENO_COM.Release(plotarea)
                VELBENO_COM.Release(axis)
                VELBENO_COM.Release(shapex_xl)
                VELBENO_COM.Release(shapes_xl)
                VELBENO_COM.Release(chart_xl)
                VELBENO_COM.Release(chartobject_xl)
                VELBENO_COM.Release(charts_xl)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(sel)
            End Try
        End Sub
    End Class
#End Region

End Class
