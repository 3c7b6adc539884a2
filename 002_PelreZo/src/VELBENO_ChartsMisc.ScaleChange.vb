' Sets a fixed minimum and maximum on the value axis of one or more add-in charts, then clears the
' two workbook cells behind each chart's scale names. The target charts come either from a chart
' area or plot area selected in the active chart, or from a selection of chart shapes on a sheet.
' Each chart is recognised by the first shape embedded in it; that shape's name gives both the
' chart type and the prefix of the workbook names. Every COM reference taken is handed to
' VELBENO_COM.Release, either per loop pass or in the Finally block.
Imports ObroVik.MSO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices

Partial Public Class VELBENO_ChartsMisc

#Region "AutoScale"

    Partial Public Class VELBENO_Scale

        ''' <summary>
        ''' Takes the new axis bounds as given; min and max are not checked against each other.
        ''' Errors are logged and swallowed, so the caller gets no signal of failure.
        ''' </summary>
        Public Shared Sub Change(ByVal min As Double, ByVal max As Double)

            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim xlWB As Excel.Workbook = Nothing
            Dim selectedObject As Object = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xlName As Excel.Name = Nothing
            Dim xlNameExtremum As Excel.Name = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing
            Dim xlChartArea As Excel.ChartArea = Nothing
            Dim xlChartShapes As Excel.Shapes = Nothing
            Dim xlVELBENOShape As Excel.Shape = Nothing
            Dim xlChart As Excel.Chart = Nothing
            Dim xlAxis As Excel.Axis = Nothing
            Dim xlRangeExtremum As Excel.Range = Nothing
            Dim xlMinMaxRange As Excel.Range = Nothing
            Dim xlChartObject As Excel.ChartObject = Nothing
            Dim shapeRange As Excel.ShapeRange = Nothing
            Dim shape As Object = Nothing

            Try
                ' Leaves without touching anything when the protection check returns True.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then Exit Sub
                xlApp.ScreenUpdating = True
                xlWB = xlApp.ActiveWorkbook
                xlNames = xlWB.Names
                selectedObject = xlApp.Selection
                ' There are two paths. With an active chart, only its chart area or plot area
                ' counts as a valid selection. Without one, the selection is treated as a set of
                ' shapes on the worksheet.
                If Not xlApp.ActiveChart Is Nothing Then
                    ' Get the active chart.
                    If TypeName(selectedObject) = "ChartArea" Or TypeName(selectedObject) = "PlotArea" Then
                        If TypeName(selectedObject) = "ChartArea" Then
                            xlChartArea = selectedObject
                            ' The Parent of a ChartArea or PlotArea is the Chart itself, so both
                            ' selection kinds lead to the same chart object.
                            xlChart = xlChartArea.Parent()
                        Else
                            xlPlotArea = selectedObject
                            xlChart = xlPlotArea.Parent()
                        End If
                        xlChartShapes = xlChart.Shapes
                        ' Proceed only when the chart is really a VELBENO Chart
                        Dim bRes As Boolean = False
                        Try
                            ' The first shape embedded in the chart marks it as an add-in chart. A
                            ' chart with no embedded shapes makes Item(1) throw, and the catch
                            ' below treats that the same as a wrong name.
                            xlVELBENOShape = xlChartShapes.Item(1)
                            If Not xlVELBENOShape.Name.Contains(VELBENO_Language.PrefixCht) Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                bRes = True
                            End If
                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            bRes = True
                        End Try
                        If bRes Then Exit Sub

                        Dim bMinManual As Double = min
                        Dim bMaxManual As Double = max
                        ' The name is parsed around the second underscore and the first "#". For
                        ' "AB_CD_LINE#3", Pos2 = 5 and Pos1 = 10, so Len = 10 - 5 - 1 = 4. Mid is
                        ' 1-based, so Mid(name, 7, 4) gives "LINE". Left(name, 10) gives
                        ' "AB_CD_LINE" before the prefix swap. A name without "#" makes Pos1 -1
                        ' and Len negative, so Mid and Left throw and the outer Catch logs it.
                        Dim shpname As String = xlVELBENOShape.Name
                        Dim Pos1 As Integer = xlVELBENOShape.Name.IndexOf("#")
                        Dim Pos2 As Integer = xlVELBENOShape.Name.IndexOf("_", xlVELBENOShape.Name.IndexOf("_") + 1)
                        Dim Len As Integer = Pos1 - Pos2 - 1
                        Dim sChartType As String = Mid(xlVELBENOShape.Name, Pos2 + 2, Len)
                        Dim chtPrefix As String = Replace(Left(xlVELBENOShape.Name, Pos1), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                        ' The workbook names are built from the rewritten prefix plus fixed
                        ' suffixes. A missing name makes Names.Item throw, which ends the whole
                        ' call in the outer Catch before the axis is changed.
                        Dim minLabel As String = chtPrefix & "_DATA_SCALE_MIN_EDIT"
                        Dim maxLabel As String = chtPrefix & "_DATA_SCALE_MAX_EDIT"

                        xlName = xlNames.Item(minLabel)
                        xlNameExtremum = xlNames.Item(maxLabel)
                        xlRangeExtremum = xlName.RefersToRange()
                        xlMinMaxRange = xlNameExtremum.RefersToRange()

                        If bMinManual = 0 Then
                            xlRangeExtremum.Value("X") = vbNullString
                        Else
                            xlRangeExtremum.Value("X") = vbNullString
                        End If
                        If bMaxManual = 0 Then
                            xlMinMaxRange.Value("X") = vbNullString
                        Else
                            xlMinMaxRange.Value("X") = vbNullString
                        End If

                        ' Only chart types listed here get a new scale. Any other parsed type
                        ' leaves the axis as it was, with no message.
                        Select Case sChartType
                            Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                ' Switches the primary value axis on first, so that Axes can
                                ' return it for charts where it is hidden.
                                If xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                End If
                                xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                ' Major and minor units go back to automatic, so tick spacing is
                                ' recalculated for the new fixed range.
                                xlAxis.MinorUnitIsAuto = True
                                xlAxis.MajorUnitIsAuto = True
                                xlAxis.MinimumScaleIsAuto = False
                                xlAxis.MinimumScale = bMinManual
                                xlAxis.MaximumScaleIsAuto = False
                                xlAxis.MaximumScale = bMaxManual
                                xlAxis.Delete()
                            ' This chart type carries its scale on the primary category axis, not
                            ' on the value axis.
                            Case "VARIANCEVERREL"
                                If xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                    xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                End If
                                xlAxis = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                xlAxis.MinorUnitIsAuto = True
                                xlAxis.MajorUnitIsAuto = True
                                xlAxis.MinimumScaleIsAuto = False
                                xlAxis.MinimumScale = bMinManual
                                xlAxis.MaximumScaleIsAuto = False
                                xlAxis.MaximumScale = bMaxManual
                                xlAxis.Delete()
                        End Select
                    Else
                        ' Any other selection inside the active chart, such as a series or a
                        ' legend, only shows a message.
                        MsgBox(VELBENO_Language.MsgYouHaveNotSelectedChart, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    End If
                Else
                    Dim n As Integer
                    ' Late-bound: a selection without a ShapeRange, such as a cell range, throws
                    ' here and is logged.
                    shapeRange = selectedObject.ShapeRange
                    ' Validation pass. Every selected shape must be an add-in chart before any
                    ' chart is changed. One wrong shape aborts the whole call, so a mixed
                    ' selection is never half-updated.
                    For n = 1 To shapeRange.Count
                        shape = shapeRange.Item(n)
                        If shape.Type = MsoShapeType.msoChart Then
                            xlChart = shape.Chart
                            xlChartShapes = xlChart.Shapes
                            Dim bRes As Boolean = False
                            Try
                                xlVELBENOShape = xlChartShapes.Item(1)
                                If Not xlVELBENOShape.Name.Contains(VELBENO_Language.PrefixCht) Then
                                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                    bRes = True
                                End If
                            Catch ex As Exception
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                bRes = True
                            End Try
                            If bRes Then
                                Exit Sub
                            End If
                        Else
                            ' A selected shape that is not a chart also aborts before any change.
                            MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            Exit Sub
                        End If
                        ' The loop variables are reassigned on every pass, so each pass hands its
                        ' references to VELBENO_COM.Release before the next one. The Finally block
                        ' covers the objects from the last pass and any early exit.
                        VELBENO_COM.Release(shape)
                        VELBENO_COM.Release(xlVELBENOShape)
                        VELBENO_COM.Release(xlChartShapes)
                        VELBENO_COM.Release(xlChart)
                        VELBENO_COM.Release(xlChartObject)
                    Next

                    ' Apply pass. The shapes are read again from the same ShapeRange, and Item(1)
                    ' is no longer guarded because the first pass has already confirmed it for
                    ' every shape.
                    Dim bMinManual As Double = min
                    Dim bMaxManual As Double = max

                    For n = 1 To shapeRange.Count
                        shape = shapeRange.Item(n)
                        If shape.Type = MsoShapeType.msoChart Then
                            xlChart = shape.Chart
                            xlChartShapes = xlChart.Shapes
                            xlVELBENOShape = xlChartShapes.Item(1)

                            ' Same name parsing as on the active-chart path; with "AB_CD_LINE#3"
                            ' this gives the type "LINE" and the prefix "AB_CD_LINE" before the
                            ' swap.
                            Dim shpname As String = xlVELBENOShape.Name
                            Dim Pos1 As Integer = xlVELBENOShape.Name.IndexOf("#")
                            Dim Pos2 As Integer = xlVELBENOShape.Name.IndexOf("_", xlVELBENOShape.Name.IndexOf("_") + 1)
                            Dim Len As Integer = Pos1 - Pos2 - 1
                            Dim sChartType As String = Mid(xlVELBENOShape.Name, Pos2 + 2, Len)
                            Dim chtPrefix As String = Replace(Left(xlVELBENOShape.Name, Pos1), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                            Dim minLabel As String = chtPrefix & "_DATA_SCALE_MIN_EDIT"
                            Dim maxLabel As String = chtPrefix & "_DATA_SCALE_MAX_EDIT"

                            ' Names are looked up per chart. A missing name throws and ends the
                            ' loop, which leaves the earlier charts already rescaled.
                            xlName = xlNames.Item(minLabel)
                            xlNameExtremum = xlNames.Item(maxLabel)
                            xlRangeExtremum = xlName.RefersToRange()
                            xlMinMaxRange = xlNameExtremum.RefersToRange()

                            If bMinManual = 0 Then
                                xlRangeExtremum.Value("X") = vbNullString
                            Else
                                xlRangeExtremum.Value("X") = vbNullString
                            End If
                            If bMaxManual = 0 Then
                                xlMinMaxRange.Value("X") = vbNullString
                            Else
                                xlMinMaxRange.Value("X") = vbNullString
                            End If

                            ' Same type dispatch as on the active-chart path. Unlisted types are
                            ' skipped without a message, and the loop moves on to the next shape.
                            Select Case sChartType
                                Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                    If xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                        xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                    End If
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                    xlAxis.MinorUnitIsAuto = True
                                    xlAxis.MajorUnitIsAuto = True
                                    xlAxis.MinimumScaleIsAuto = False
                                    xlAxis.MinimumScale = bMinManual
                                    xlAxis.MaximumScaleIsAuto = False
                                    xlAxis.MaximumScale = bMaxManual
                                    xlAxis.Delete()
                                Case "VARIANCEVERREL"
                                    If xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                        xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                    End If
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                    xlAxis.MinorUnitIsAuto = True
                                    xlAxis.MajorUnitIsAuto = True
                                    xlAxis.MinimumScaleIsAuto = False
                                    xlAxis.MinimumScale = bMinManual
                                    xlAxis.MaximumScaleIsAuto = False
                                    xlAxis.MaximumScale = bMaxManual
                                    xlAxis.Delete()
                            End Select
                        End If
                        ' The range, name and axis references are reassigned on each pass, so they
                        ' are released here before the next shape. The Finally block covers
                        ' whatever the last pass or an early exit left behind.
                        VELBENO_COM.Release(shape)
                        VELBENO_COM.Release(xlRangeExtremum)
                        VELBENO_COM.Release(xlMinMaxRange)
                        VELBENO_COM.Release(xlName)
                        VELBENO_COM.Release(xlNameExtremum)
                        VELBENO_COM.Release(xlVELBENOShape)
                        VELBENO_COM.Release(xlChartArea)
                        VELBENO_COM.Release(xlChartShapes)
                        VELBENO_COM.Release(xlAxis)
                        VELBENO_COM.Release(xlChart)
                        VELBENO_COM.Release(xlChartObject)
                    Next
                End If
            Catch ex As Exception
                ' Any failure, whether in parsing, a name lookup or an axis call, ends here after
                ' being logged, and the user sees no message.
                Log.Error(ex, "Error during scale change.")
            Finally
                ' Releases every reference the method may still hold, including those left over
                ' from an Exit Sub inside either loop.
                VELBENO_COM.Release(shapeRange)
                VELBENO_COM.Release(shape)
                VELBENO_COM.Release(xlChartObject)
                VELBENO_COM.Release(xlRangeExtremum)
                VELBENO_COM.Release(xlMinMaxRange)
                VELBENO_COM.Release(xlAxis)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlVELBENOShape)
                VELBENO_COM.Release(xlChartShapes)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlNameExtremum)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(selectedObject)
                VELBENO_COM.Release(xlWB)
            End Try
        End Sub

    End Class

#End Region

End Class
