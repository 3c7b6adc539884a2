' Gives the grouped charts on the active sheet a shared value range and a shared points-per-unit
' density. The first shape inside each chart supplies a chart-type code and a name stem, parsed
' from its name, and its alternative text (F1 to F9 or R1 to R9) places the chart in one of nine
' groups. In each group, F charts are first measured with automatic scaling and then fixed to one
' common minimum and maximum. Each grouped chart's plot-area size is then divided by its axis span
' to find the smallest points-per-unit, and R charts get a maximum that reproduces that density.
' Every step turns the axis on, reads or writes its scale, and deletes it again.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.CompilerServices


Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Scale

        ''' <summary>
        ''' Each grouped chart needs workbook names "&lt;stem&gt;_DATA_SCALE_MIN_EDIT" and
        ''' "&lt;stem&gt;_DATA_SCALE_MAX_EDIT". If one is missing, the lookup raises and the outer
        ''' Catch ends the run, but charts changed before that point keep their new scales.
        ''' </summary>
        Public Shared Sub AutoScaleGroupsNEW_BACKUP()
            Dim oApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim tmpDefaultView As Object = Nothing
            Dim xlWS As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim xlChObjs As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
            Dim tmpChtObj As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            Dim xlCht As Microsoft.Office.Interop.Excel.Chart = Nothing
            Dim xlChtShps As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim tmpShp As Microsoft.Office.Interop.Excel.Shape = Nothing
            Dim xlAxes As Microsoft.Office.Interop.Excel.Axis = Nothing
            Dim xlPltA As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            Dim xlNames As Microsoft.Office.Interop.Excel.Names = Nothing
            Dim xlName1 As Microsoft.Office.Interop.Excel.Name = Nothing
            Dim xlName2 As Microsoft.Office.Interop.Excel.Name = Nothing
            Dim rngMin As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim rngMax As Microsoft.Office.Interop.Excel.Range = Nothing
            Try
                xlWS = oApp.ActiveSheet
                ' Names come from the application, not the sheet, so the scale names are looked up
                ' among the active workbook's names.
                xlNames = oApp.Names
                xlChObjs = xlWS.ChartObjects()
                ' These two minima are declared outside the group loop and are never reset. A
                ' group is therefore compared against the smallest density found in every earlier
                ' group as well as its own. lowestUnit tracks width-based types and lowestAreaUnit
                ' tracks height-based types.
                Dim lowestUnit As Double = 100000000
                Dim lowestAreaUnit As Double = 100000000
                ' With no charts on the sheet, nothing is scaled and only the Finally block runs.
                If (xlChObjs.Count > 0) Then
                    ' There are nine buckets, and the bucket index is the tag's digit minus one.
                    ' Each tuple holds four items: Item1 is the chart-type code, Item2 is the
                    ' chart object name used to fetch the chart again, Item3 is the stem for the
                    ' scale names, and Item4 is the tag itself.
                    Dim lstGroups As New List(Of List(Of Tuple(Of String, String, String, String))) From {
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))},
                            {New List(Of Tuple(Of String, String, String, String))}
                        }
                    tmpDefaultView = oApp.Selection
                    ' Walking from the last chart to the first fills the buckets in descending
                    ' index order. Later passes find the charts again by name, not by position.
                    For i = xlChObjs.Count To 1 Step -1
                        tmpChtObj = xlChObjs.Item(i)
                        xlCht = tmpChtObj.Chart
                        xlPltA = xlCht.PlotArea
                        xlChtShps = xlCht.Shapes
                        ' This inner Try catches failures for the current chart only, such as a
                        ' chart with no shapes (Item(1) fails) or a name that can't be parsed.
                        ' Such a chart is left out of every group, and the loop moves on.
                        Try
                            ' Only the first shape in the chart decides whether and where the
                            ' chart is grouped.
                            tmpShp = xlChtShps.Item(1)
                            If Left(tmpShp.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                ' If the name has no "#", IndexOf returns -1. The length and Left
                                ' calls below then fail, and the catch skips the chart.
                                Dim firstInd As Integer = tmpShp.Name.IndexOf("#")
                                Dim secondInd As Integer = tmpShp.Name.IndexOf("_", tmpShp.Name.IndexOf("_") + 1)
                                Dim subcatLength As Integer = firstInd - secondInd - 1
                                ' Mid is 1-based, so it starts just after the second underscore
                                ' and stops before "#". For example, with ab_cd_COLUMN#7, firstInd
                                ' is 12 and secondInd is 5, which gives length 6 and start 7, so
                                ' the result is COLUMN.
                                Dim subcatoutput As String = Mid(tmpShp.Name, secondInd + 2, subcatLength)
                                ' The stem is everything before "#", with the chart prefix swapped
                                ' for the plain prefix. Replace changes every occurrence, not only
                                ' the leading one.
                                Dim subcatoutputTrimmed As String = Replace(Left(tmpShp.Name, firstInd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                                Dim shapeText As String = tmpShp.AlternativeText
                                ' An F tag and an R tag with the same digit share a bucket. Any
                                ' other text, including empty text, leaves the chart ungrouped.
                                If shapeText = "F1" Or shapeText = "R1" Then
                                    lstGroups(0).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F2" Or shapeText = "R2" Then
                                    lstGroups(1).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F3" Or shapeText = "R3" Then
                                    lstGroups(2).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F4" Or shapeText = "R4" Then
                                    lstGroups(3).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F5" Or shapeText = "R5" Then
                                    lstGroups(4).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F6" Or shapeText = "R6" Then
                                    lstGroups(5).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F7" Or shapeText = "R7" Then
                                    lstGroups(6).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F8" Or shapeText = "R8" Then
                                    lstGroups(7).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                ElseIf shapeText = "F9" Or shapeText = "R9" Then
                                    lstGroups(8).Add(Tuple.Create(subcatoutput, tmpChtObj.Name, subcatoutputTrimmed, shapeText))
                                End If
                                tmpShp = Nothing
                            End If
                        Catch ex As Exception
                        End Try

                        xlChtShps = Nothing
                        xlCht = Nothing
                        tmpChtObj = Nothing
                    Next

                    ' highestMin only moves down from 0 and highestMax only moves up from 0, so
                    ' the shared range always includes zero. They are reset at the start of each group.
                    Dim highestMin As Double = 0
                    Dim highestMax As Double = 0

                    For Each lstCht In lstGroups
                        ' Empty buckets are skipped, so no axis work happens for unused tags.
                        If lstCht.Count > 0 Then
                            highestMin = 0
                            highestMax = 0
                            For Each itemCht In lstCht
                                ' The tags are only F1 to R9, so Contains("F") acts as the
                                ' F-versus-R test.
                                If itemCht.Item4.Contains("F") Then
                                    tmpChtObj = xlChObjs.Item(itemCht.Item2)
                                    xlCht = tmpChtObj.Chart
                                    If xlCht IsNot Nothing Then
                                        Dim minName As String = itemCht.Item3 & "_DATA_SCALE_MIN_EDIT"
                                        Dim maxName As String = itemCht.Item3 & "_DATA_SCALE_MAX_EDIT"
                                        xlName1 = xlNames.Item(minName)
                                        xlName2 = xlNames.Item(maxName)
                                        rngMin = xlName1.RefersToRange
                                        rngMax = xlName2.RefersToRange
                                        ' Both named cells are set to "X" before the axis is
                                        ' switched to automatic scaling. The scale read below is
                                        ' therefore taken after this write.
                                        rngMin.Value = "X"
                                        rngMax.Value = "X"

                                        ' Eighteen type codes are measured on the primary category
                                        ' axis, and VARIANCEVERREL on the primary value axis. Any
                                        ' other code sets xlAxes to Nothing, so the chart adds
                                        ' nothing to the shared range.
                                        Select Case itemCht.Item1
                                            Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                                ' The axis is switched on first, because Axes() can
                                                ' only return an axis the chart currently has. It is
                                                ' deleted again after its scale has been read.
                                                If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                                xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                                ' With units and both bounds set to automatic, the
                                                ' chart chooses its own scale for its current data.
                                                ' That scale is what gets measured.
                                                xlAxes.MinorUnitIsAuto = True
                                                xlAxes.MajorUnitIsAuto = True
                                                xlAxes.MinimumScaleIsAuto = True
                                                xlAxes.MaximumScaleIsAuto = True
                                            Case "VARIANCEVERREL"
                                                If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                                xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                                xlAxes.MinorUnitIsAuto = True
                                                xlAxes.MajorUnitIsAuto = True
                                                xlAxes.MinimumScaleIsAuto = True
                                                xlAxes.MaximumScaleIsAuto = True
                                            Case Else
                                                xlAxes = Nothing
                                        End Select
                                        ' For example, F charts that auto-scale to 0..80 and
                                        ' -20..120 give a shared range of -20..120. A lone chart
                                        ' at 10..50 gives 0..50, because both values start at
                                        ' zero.
                                        If xlAxes IsNot Nothing AndAlso highestMin > xlAxes.MinimumScale Then highestMin = xlAxes.MinimumScale
                                        If xlAxes IsNot Nothing AndAlso highestMax < xlAxes.MaximumScale Then highestMax = xlAxes.MaximumScale
                                        If xlAxes IsNot Nothing Then xlAxes.Delete()
                                    End If
                                    xlCht = Nothing
                                    tmpChtObj = Nothing
                                End If
                            Next
                            ' This second pass starts only after every F chart in the group has
                            ' been measured, so all of them receive the same final bounds.
                            For Each itemCht In lstCht
                                If itemCht.Item4.Contains("F") Then
                                    tmpChtObj = xlChObjs.Item(itemCht.Item2)
                                    xlCht = tmpChtObj.Chart
                                    Select Case itemCht.Item1
                                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            ' Both units become fixed values, so none of the scale
                                            ' properties stays automatic once this pass ends.
                                            xlAxes.MinorUnitIsAuto = False
                                            xlAxes.MinorUnit = 0.0001
                                            xlAxes.MajorUnitIsAuto = False
                                            xlAxes.MajorUnit = 0.001
                                            xlAxes.MinimumScaleIsAuto = False
                                            ' Every F chart of a known type in the group gets
                                            ' highestMin as its minimum. The maximum is set in the
                                            ' next Select.
                                            xlAxes.MinimumScale = highestMin
                                            xlAxes.MaximumScaleIsAuto = False
                                        Case "VARIANCEVERREL"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            xlAxes.MinorUnitIsAuto = False
                                            xlAxes.MinorUnit = 0.0001
                                            xlAxes.MajorUnitIsAuto = False
                                            xlAxes.MajorUnit = 0.001
                                            xlAxes.MinimumScaleIsAuto = False
                                            xlAxes.MinimumScale = highestMin
                                            xlAxes.MaximumScaleIsAuto = False
                                        Case Else
                                            xlAxes = Nothing
                                    End Select

                                    ' Both lists assign the same highestMax. They only split the
                                    ' types by orientation, matching the lists used for density
                                    ' later. Case Else covers exactly the types that left xlAxes
                                    ' as Nothing above, so MaximumScale is never touched on a
                                    ' missing axis.
                                    Select Case itemCht.Item1
                                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                            xlAxes.MaximumScale = highestMax
                                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                            xlAxes.MaximumScale = highestMax
                                        Case Else
                                    End Select

                                    ' With its scale now fixed, the axis is removed from the chart
                                    ' again.
                                    If xlAxes IsNot Nothing Then xlAxes.Delete()

                                    xlCht = Nothing
                                    tmpChtObj = Nothing
                                End If
                            Next
                        End If
                    Next

                    ' The density work starts only after every group has its shared F range. Both
                    ' lowest values then accumulate over the groups in bucket order.
                    For Each lstCht In lstGroups
                        If lstCht.Count > 0 Then
                            For Each itemCht In lstCht
                                tmpChtObj = xlChObjs.Item(itemCht.Item2)
                                xlCht = tmpChtObj.Chart
                                xlPltA = xlCht.PlotArea
                                If xlCht IsNot Nothing Then
                                    ' Only R charts have their named cells marked and their axis
                                    ' returned to automatic scaling. F charts are not switched
                                    ' back, so their span is read as the axis reports it after the
                                    ' second pass.
                                    If itemCht.Item4.Contains("R") Then
                                        Dim minName As String = itemCht.Item3 & "_DATA_SCALE_MIN_EDIT"
                                        Dim maxName As String = itemCht.Item3 & "_DATA_SCALE_MAX_EDIT"
                                        xlName1 = xlNames.Item(minName)
                                        xlName2 = xlNames.Item(maxName)
                                        rngMin = xlName1.RefersToRange
                                        rngMax = xlName2.RefersToRange
                                        rngMin.Value = "X"
                                        rngMax.Value = "X"
                                    End If


                                    Select Case itemCht.Item1
                                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            If itemCht.Item4.Contains("R") Then
                                                xlAxes.MinorUnitIsAuto = True
                                                xlAxes.MajorUnitIsAuto = True
                                                xlAxes.MinimumScaleIsAuto = True
                                                xlAxes.MaximumScaleIsAuto = True
                                            End If
                                        Case "VARIANCEVERREL"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            If itemCht.Item4.Contains("R") Then
                                                xlAxes.MinorUnitIsAuto = True
                                                xlAxes.MajorUnitIsAuto = True
                                                xlAxes.MinimumScaleIsAuto = True
                                                xlAxes.MaximumScaleIsAuto = True
                                            End If
                                        Case Else
                                            xlAxes = Nothing
                                    End Select

                                    ' The span is 0 when the type has no measured axis. Those
                                    ' types fall into Case Else below, so no division by it
                                    ' occurs.
                                    Dim axisRange As Double = If(xlAxes IsNot Nothing, xlAxes.MaximumScale - xlAxes.MinimumScale, 0)

                                    If xlAxes IsNot Nothing Then xlAxes.Delete()

                                    ' Types in the first list are measured against plot-area
                                    ' height and those in the second against plot-area width. The
                                    ' resulting value is points of plot area per unit of axis
                                    ' value.
                                    Select Case itemCht.Item1
                                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                            ' For example, an InsideHeight of 300 over a span of
                                            ' 100 gives 3. A zero span gives Infinity or NaN, and
                                            ' neither is less than the current minimum, so that
                                            ' chart doesn't lower it.
                                            If xlPltA.InsideHeight / axisRange < lowestAreaUnit Then
                                                lowestAreaUnit = xlPltA.InsideHeight / axisRange
                                            End If
                                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                            ' This mirrors the height case, using plot width and
                                            ' lowestUnit. A width of 400 over a span of 50 gives 8
                                            ' points per unit.
                                            If xlPltA.InsideWidth / axisRange < lowestUnit Then
                                                lowestUnit = xlPltA.InsideWidth / axisRange
                                            End If
                                        Case Else
                                    End Select

                                End If
                                xlCht = Nothing
                                tmpChtObj = Nothing
                            Next

                            ' Despite their names, these hold the plot area's inside height and
                            ' inside width. They feed the maximum computed at the end of this
                            ' pass.
                            Dim minAreaUnit As Double = 0
                            Dim maxAreaUnit As Double = 0

                            ' The last pass rescales only R charts, after the whole group has been
                            ' measured. Each R chart is stretched to the smallest density found so
                            ' far.
                            For Each itemCht In lstCht
                                If itemCht.Item4.Contains("R") Then
                                    tmpChtObj = xlChObjs.Item(itemCht.Item2)
                                    xlCht = tmpChtObj.Chart
                                    xlPltA = xlCht.PlotArea
                                    minAreaUnit = xlPltA.InsideHeight
                                    maxAreaUnit = xlPltA.InsideWidth
                                    Select Case itemCht.Item1
                                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            xlAxes.MinorUnitIsAuto = False
                                            xlAxes.MinorUnit = 0.0001
                                            xlAxes.MajorUnitIsAuto = False
                                            xlAxes.MajorUnit = 0.001
                                            xlAxes.MinimumScaleIsAuto = False
                                            ' Assigning MinimumScale to itself right after turning
                                            ' auto off freezes the current automatic minimum as a
                                            ' fixed value. That minimum is then the base for the
                                            ' new maximum.
                                            xlAxes.MinimumScale = xlAxes.MinimumScale
                                            xlAxes.MaximumScaleIsAuto = False
                                        Case "VARIANCEVERREL"
                                            If xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = False Then xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                                            xlAxes = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                                            xlAxes.MinorUnitIsAuto = False
                                            xlAxes.MinorUnit = 0.0001
                                            xlAxes.MajorUnitIsAuto = False
                                            xlAxes.MajorUnit = 0.001
                                            xlAxes.MinimumScaleIsAuto = False
                                            xlAxes.MinimumScale = xlAxes.MinimumScale
                                            xlAxes.MaximumScaleIsAuto = False
                                        Case Else
                                            xlAxes = Nothing
                                    End Select

                                    Select Case itemCht.Item1
                                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                            ' The maximum is the minimum plus the number of units
                                            ' that fit the plot height at the lowest density. With
                                            ' a height of 200, lowestAreaUnit of 3 and a minimum
                                            ' of 0, Round(66.6667, 3) gives 66.667, so the chart
                                            ' shows 3 points per unit like the sparsest chart.
                                            xlAxes.MaximumScale = oApp.WorksheetFunction.Round(((minAreaUnit / lowestAreaUnit) + xlAxes.MinimumScale), 3)
                                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                            ' This is the width-based counterpart. With a width of
                                            ' 400, lowestUnit of 4 and a minimum of 10, the result
                                            ' is Round(100 + 10, 3), which gives 110.
                                            xlAxes.MaximumScale = oApp.WorksheetFunction.Round(((maxAreaUnit / lowestUnit) + xlAxes.MinimumScale), 3)
                                        Case Else
                                    End Select

                                    ' As in the other passes, the axis is removed once its bounds
                                    ' are set.
                                    If xlAxes IsNot Nothing Then xlAxes.Delete()
                                    xlPltA = Nothing
                                    xlCht = Nothing
                                    tmpChtObj = Nothing
                                End If
                            Next
                        End If
                    Next
                End If

            Catch ex As Exception
                ' Any failure, such as a missing scale name, ends the whole run. Charts already
                ' rescaled stay as they are, and the error is only logged.
                Log.Error(ex, "Error during auto scale group")
            Finally
                ' These release whatever each variable holds when the method exits, whether it
                ' finished or failed. Variables that are still Nothing are passed as they are.
                VELBENO_COM.Release(rngMax)
                VELBENO_COM.Release(rngMin)
                VELBENO_COM.Release(xlName1)
                VELBENO_COM.Release(xlName2)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlPltA)
                VELBENO_COM.Release(xlAxes)
                VELBENO_COM.Release(tmpShp)
                VELBENO_COM.Release(xlChtShps)
                VELBENO_COM.Release(xlCht)
                VELBENO_COM.Release(tmpChtObj)
                VELBENO_COM.Release(xlChObjs)
                VELBENO_COM.Release(xlWS)
                VELBENO_COM.Release(tmpDefaultView)
            End Try
        End Sub
    End Class
End Class
