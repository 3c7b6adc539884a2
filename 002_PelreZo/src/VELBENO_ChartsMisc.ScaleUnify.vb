' Makes the value scales of several selected charts share one drawing density, so that a data unit
' spans the same number of points in each chart of the same orientation. Unify makes two passes
' over the selected ShapeRange. The first pass reads each chart's axis span and plot size and
' keeps the smallest points-per-unit ratio, held separately for height-scaled and width-scaled
' charts. The second pass keeps each chart's minimum, sets its maximum so that plot size divided
' by that ratio gives the span, and writes a marker into the chart's MIN and MAX edit cells. Both
' passes take the chart type from the name of the first shape inside each chart, and they stop
' with a message on input they cannot use.
Imports Microsoft
Imports Microsoft.Office.Interop
Imports ObroVik
Imports PelreZo.DashboardUtils
Imports System.Windows.Controls

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Scale

#Region "Multiple selection"

        ''' <summary>
        ''' With check False, the messages for a selection without a count or with fewer than two
        ''' objects are suppressed; the messages about non-chart or unprefixed shapes are shown
        ''' either way. Exceptions are logged, not passed to the caller.
        ''' </summary>
        Public Shared Sub Unify(Optional check As Boolean = True)
            Dim iNumberOfObjects As Integer
            Dim XLApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim wb As Excel.Workbook = Nothing
            Dim ShapesSelection As Object = Nothing
            Dim wn As Excel.Names = Nothing
            Dim MinRange As Excel.Name = Nothing
            Dim MaxRange As Excel.Name = Nothing
            Dim chartShapes As Excel.Shapes = Nothing
            Dim shape As Excel.Shape = Nothing
            Dim chart As Excel.Chart = Nothing
            Dim valueAxis As Excel.Axis = Nothing
            Dim plotArea As Excel.PlotArea = Nothing
            Dim MinV As Excel.Range = Nothing
            Dim MaxV As Excel.Range = Nothing
            Dim chartObject As Excel.ChartObject = Nothing
            Dim ShRange As Excel.ShapeRange = Nothing
            Dim oValue As Object = Nothing

            Try

                ' Protected sheets end the routine before anything is read; this Exit Sub, like
                ' the others, still runs the Finally block.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If

                'Screen updating activation
                XLApp.ScreenUpdating = True

                'References to active workbook and its names
                wb = XLApp.ActiveWorkbook
                wn = wb.Names

                ' The selection is held as Object and used late-bound, so a selection type without
                ' Count fails in the Try below rather than at compile time.
                ShapesSelection = XLApp.Selection

                ' w and h start at 1e8 points per unit so that the first real ratio replaces them.
                ' They then keep the minimum over all charts: h for vertically scaled types, w for
                ' horizontally scaled ones.
                Dim w As Double = 100000000
                Dim h As Double = 100000000
                Dim hasError As Boolean = False

                Try
                    iNumberOfObjects = ShapesSelection.Count
                Catch ex As Exception
                    If check Then MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOChartsMultiple, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    hasError = True
                End Try

                If hasError = True Then Exit Sub

                ' One object, or none, leaves nothing to unify against.
                If iNumberOfObjects <= 1 Then
                    If check Then MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOChartsMultiple, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                Reset(True)

                ' Both loops walk this ShapeRange by 1-based index, so the charts are visited in
                ' the same order in each pass.
                ShRange = ShapesSelection.ShapeRange

                For j As Integer = 1 To ShRange.Count

                    oValue = ShRange.Item(j)
                    ' Only chart shapes are accepted; any other shape in the selection ends the
                    ' routine with a message.
                    If oValue.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then
                        chart = CType(oValue.Chart, Excel.Chart)
                        chartShapes = chart.Shapes
                        plotArea = chart.PlotArea

                        Try
                            ' A chart is accepted only if its first inner shape exists and its
                            ' name contains PrefixCht. An empty Shapes collection throws here and
                            ' takes the same message path.
                            shape = chartShapes.Item(1)
                            If shape.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                hasError = True
                            End If
                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            hasError = True
                        End Try

                        If hasError = True Then Exit Sub

                        shape = chartShapes.Item(1)
                        Dim shapeName As String = shape.Name

                        ' The chart type sits between the second underscore and the '#' of the
                        ' inner shape's name. IndexOf is 0-based and Mid is 1-based, hence the +2
                        ' and -1. For "ab_cd_COLUMN#2", the second underscore is at 5 and '#' at
                        ' 12, so Mid starts at 7 and takes 12-5-1 = 6 characters, giving "COLUMN".
                        Dim iFirstUnscore As Integer = shape.Name.IndexOf("#")
                        Dim iSecondUnscore As Integer = shape.Name.IndexOf("_", shape.Name.IndexOf("_") + 1)
                        Dim iDif As Integer = iFirstUnscore - iSecondUnscore - 1
                        Dim sChartType As String = Mid(shape.Name, iSecondUnscore + 2, iDif)

                        Select Case sChartType

                            ' Select Case takes the first matching Case, so every type in this
                            ' list uses the primary value axis, and the category-axis Case below
                            ' is reached only by VARIANCEVERREL. Any other type leaves valueAxis
                            ' Nothing and adds nothing to w or h. HasAxis is switched on first so
                            ' that Axes has an axis to return.
                            Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                If chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                valueAxis = chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                            Case "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                If chart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then chart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                valueAxis = chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                            Case Else
                                valueAxis = Nothing
                        End Select

                        If valueAxis IsNot Nothing Then
                        ' The span is read first and the axis is then deleted, so the chart keeps
                        ' no visible axis after this pass.
                        Dim ScaleW As Double = valueAxis.MaximumScale - valueAxis.MinimumScale
                        valueAxis.Delete()

                        Select Case sChartType
                            Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                ' Vertically scaled types compare inside height per unit. A
                                ' 200-point plot spanning 0 to 100 gives 2; a 150-point plot
                                ' spanning 0 to 50 gives 3; h keeps 2, the smallest ratio.
                                If plotArea.InsideHeight / ScaleW < h Then h = plotArea.InsideHeight / ScaleW
                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                ' Horizontally scaled types do the same with the inside width,
                                ' kept in w.
                                If plotArea.InsideWidth / ScaleW < w Then w = plotArea.InsideWidth / ScaleW
                        End Select
                        End If
                    Else
                        MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Exit Sub
                    End If

                    'Release
                    VELBENO_COM.Release(oValue)

                    ' Each COM reference taken in this pass goes to VELBENO_COM.Release before the
                    ' next item reuses the variables.
                    VELBENO_COM.Release(plotArea)
                    VELBENO_COM.Release(MinV)
                    VELBENO_COM.Release(MaxV)
                    VELBENO_COM.Release(MinRange)
                    VELBENO_COM.Release(MaxRange)
                    VELBENO_COM.Release(shape)
                    VELBENO_COM.Release(chartShapes)
                    VELBENO_COM.Release(valueAxis)
                    VELBENO_COM.Release(chart)
                    VELBENO_COM.Release(chartObject)
                Next

                ''''''''LOOP TO UNIFY
                For j As Integer = 1 To ShRange.Count

                    ' The second pass repeats the chart check and the type parsing, because the
                    ' first pass's references were handed back after each item.
                    oValue = ShRange.Item(j)
                    If oValue.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then
                        chart = CType(oValue.Chart, Excel.Chart)
                        chartShapes = chart.Shapes
                        plotArea = chart.PlotArea

                        Try
                            shape = chartShapes.Item(1)
                            If shape.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                hasError = True
                            End If
                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            hasError = True
                        End Try

                        If hasError = True Then Exit Sub

                        shape = chartShapes.Item(1)
                        Dim shapeName As String = shape.Name

                        Dim iFirstUnscore As Integer = shape.Name.IndexOf("#")
                        Dim iSecondUnscore As Integer = shape.Name.IndexOf("_", shape.Name.IndexOf("_") + 1)
                        Dim iDif As Integer = iFirstUnscore - iSecondUnscore - 1
                        Dim sChartType As String = Mid(shape.Name, iSecondUnscore + 2, iDif)

                        ' The name up to '#', with PrefixCht replaced by Prefix, is the stem of
                        ' the workbook names for this chart's scale edit cells. wn.Item raises an
                        ' error for a name the workbook lacks, which ends the routine through the
                        ' outer Catch.
                        Dim shapeNameAux As String = Replace(Left(shape.Name, iFirstUnscore), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        Dim MinRangeName As String = shapeNameAux & "_DATA_SCALE_MIN_EDIT"
                        Dim MaxRangeName As String = shapeNameAux & "_DATA_SCALE_MAX_EDIT"
                        MinRange = wn.Item(MinRangeName)
                        MaxRange = wn.Item(MaxRangeName)

                        MinV = MinRange.RefersToRange
                        MaxV = MaxRange.RefersToRange

                        ' The inside sizes are read while the axis is still deleted, the same
                        ' state in which the first pass measured them, so they match the sizes
                        ' that fed h or w.
                        Dim plotHeigth As Double = plotArea.InsideHeight
                        Dim plotWidth As Double = plotArea.InsideWidth

                        Select Case sChartType

                            ' As in the first pass, the first matching Case wins, so only
                            ' VARIANCEVERREL reaches the category-axis branch below.
                            Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                If chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                valueAxis = chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)

                                ' The minor and major units are fixed at small values before the
                                ' scale limits are pinned.
                                valueAxis.MinorUnitIsAuto = False
                                valueAxis.MinorUnit = 0.0001

                                valueAxis.MajorUnitIsAuto = False
                                valueAxis.MajorUnit = 0.001

                                ' Turning off the auto flag and assigning MinimumScale to itself
                                ' fixes the minimum currently shown, so only the maximum is
                                ' recomputed.
                                valueAxis.MinimumScaleIsAuto = False
                                valueAxis.MinimumScale = valueAxis.MinimumScale

                                ' The literal "X" is written into the chart's MIN edit cell once
                                ' its minimum is fixed; the MAX cell gets the same after the
                                ' maximum is set.
                                MinV.Value = "X"

                                valueAxis.MaximumScaleIsAuto = False

                            Case "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                If chart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then chart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                valueAxis = chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)

                                valueAxis.MinorUnitIsAuto = False
                                valueAxis.MinorUnit = 0.0001

                                valueAxis.MajorUnitIsAuto = False
                                valueAxis.MajorUnit = 0.001

                                valueAxis.MinimumScaleIsAuto = False
                                valueAxis.MinimumScale = valueAxis.MinimumScale

                                MinV.Value = "X"

                                valueAxis.MaximumScaleIsAuto = False

                            Case Else
                        End Select

                        Select Case sChartType
                            Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                ' The maximum is chosen so that the span equals plot size divided
                                ' by the shared ratio, rounded to three decimals. With h = 2, the
                                ' 200-point chart from the earlier example keeps a maximum of 100,
                                ' and the 150-point chart with minimum 0 gets 75, so both draw 2
                                ' points per unit.
                                valueAxis.MaximumScale = XLApp.WorksheetFunction.Round(plotHeigth / h + valueAxis.MinimumScale, 3)
                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                ' Width-scaled types use the inside width and w in the same way.
                                valueAxis.MaximumScale = XLApp.WorksheetFunction.Round(plotWidth / w + valueAxis.MinimumScale, 3)
                        End Select

                        MaxV.Value = "X"
                        ' Once its scale is set, the axis is deleted again, as in the first pass.
                        valueAxis.Delete()
                    Else
                        MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Exit Sub
                    End If

                    'Release
                    VELBENO_COM.Release(oValue)

                    VELBENO_COM.Release(plotArea)
                    VELBENO_COM.Release(MinV)
                    VELBENO_COM.Release(MaxV)
                    VELBENO_COM.Release(MinRange)
                    VELBENO_COM.Release(MaxRange)
                    VELBENO_COM.Release(shape)
                    VELBENO_COM.Release(chartShapes)
                    VELBENO_COM.Release(valueAxis)
                    VELBENO_COM.Release(chart)
                    VELBENO_COM.Release(chartObject)
                Next

            Catch ex As Exception
                ' Errors are only logged, so the caller sees no exception, and changes already
                ' made to earlier charts stay in place.
                Log.Error(ex, "Error during scale unify.")
            Finally
                ' This block runs on every exit, including the Exit Sub paths above. It passes the
                ' outer references (ShapeRange, Names, selection, workbook) and any loop
                ' references still held to VELBENO_COM.Release.
                VELBENO_COM.Release(oValue)
                VELBENO_COM.Release(ShRange)
                VELBENO_COM.Release(chartObject)
                VELBENO_COM.Release(MinV)
                VELBENO_COM.Release(MaxV)
                VELBENO_COM.Release(plotArea)
                VELBENO_COM.Release(valueAxis)
                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(shape)
                VELBENO_COM.Release(chartShapes)
                VELBENO_COM.Release(MinRange)
                VELBENO_COM.Release(MaxRange)
                VELBENO_COM.Release(wn)
                VELBENO_COM.Release(ShapesSelection)
                VELBENO_COM.Release(wb)
            End Try
        End Sub

#End Region

    End Class

End Class
