' Aligns the value-axis scales of grouped charts on each worksheet of the active workbook, so that
' charts tagged as belonging together read on a common scale. Charts are found by the first shape
' inside each chart. That shape's name carries a chart type between its second underscore and a
' "#", and its alternative text ("F1".."F9" or "R1".."R9") puts it in one of nine groups. For "F"
' members the procedure lets Excel autoscale each axis, takes the lowest minimum and highest
' maximum across the group, and fixes every member to that range. For "R" members it keeps each
' chart's own minimum and stretches the maximum so that one value unit covers the same number of
' points of plot area on every member. All work runs inside one Try whose Finally releases the COM
' references still held.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Imports NLog

Partial Public Class VELBENO_ChartsMisc

  Partial Public Class VELBENO_Scale

    ''' <summary>
    ''' Takes no arguments and works on whichever workbook is active. All grouping state (chart
    ''' lists, running min/max and scale ratios) is local and rebuilt for every worksheet.
    ''' </summary>
    Public Shared Sub AutoScaleGroupsNEW()

      Dim CurrentApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
      Dim CurrentBook As Excel.Workbook = Nothing
      Dim CurrentSheets As Excel.Sheets = Nothing
      Dim CurrentSheet As Excel.Worksheet = Nothing

      Dim CurrentChartObjects As Excel.ChartObjects = Nothing
      Dim CurrentChartObject As Excel.ChartObject = Nothing
      Dim CurrentChart As Excel.Chart = Nothing
      Dim CurrentShapes As Excel.Shapes = Nothing
      Dim CurrentShape As Excel.Shape = Nothing
      Dim CurrentAxis As Excel.Axis = Nothing
      Dim CurrentPlotArea As Excel.PlotArea = Nothing

      ' Names are resolved through the application. If a name for a tagged chart is missing, Item
      ' throws into the outer Catch and the whole run ends, leaving later sheets untouched.
      Dim CurrentNames As Excel.Names = Nothing
      Dim ObjectMinName As Excel.Name = Nothing
      Dim ObjectMaxName As Excel.Name = Nothing
      Dim ObjectMinNameRange As Excel.Range = Nothing
      Dim ObjectMaxNameRange As Excel.Range = Nothing

      Try

        CurrentBook = CurrentApp.ActiveWorkbook
        CurrentSheets = CurrentBook.Sheets
        CurrentNames = CurrentApp.Names

        ' Sentinel far above any plausible points-per-unit ratio, so the first qualifying chart of
        ' a group always replaces it. It is put back after every group.
        Dim ScaleRowMin As Double = 100000000
        Dim ScaleColMin As Double = 100000000

        ' Walks sheets from last to first. TryCast yields Nothing for chart sheets and other
        ' non-worksheet sheets, which are skipped.
        For SheetID As Integer = CurrentSheets.Count To 1 Step -1

          CurrentSheet = TryCast(CurrentSheets.Item(SheetID), Excel.Worksheet)
          If CurrentSheet Is Nothing Then Continue For
          CurrentChartObjects = CurrentSheet.ChartObjects

          If CurrentChartObjects.Count > 0 Then

            ' Nine buckets: index 0 holds tags "F1"/"R1" and so on up to index 8 for "F9"/"R9".
            ' Each entry is (chart type, ChartObject name, base name for the scale names, tag).
            ' "F" and "R" charts with the same digit share a bucket and are told apart later by
            ' Item4.
            Dim MasterChartList As New List(Of List(Of Tuple(Of String, String, String, String))) From {
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String)),
              New List(Of Tuple(Of String, String, String, String))
              }

            ' Collect pass: only reads names and tags, and releases each chart's COM objects
            ' before moving on.
            For ChartID As Integer = CurrentChartObjects.Count To 1 Step -1

              CurrentChartObject = CurrentChartObjects.Item(ChartID)
              CurrentChart = CurrentChartObject.Chart
              CurrentPlotArea = CurrentChart.PlotArea
              CurrentShapes = CurrentChart.Shapes

              ' Any failure while inspecting a chart is swallowed here, and that chart is simply
              ' left out of all groups. For example, Item(1) throws on a chart that holds no
              ' shapes.
              Try

                CurrentShape = CurrentShapes.Item(1)

                ' Only the first shape decides. A chart whose first shape lacks the chart prefix
                ' is ignored even if another shape has it.
                If Left(CurrentShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                  ' Loc is the zero-based index of "#", Loc2 the zero-based index of the second
                  ' underscore, and Loc3 the number of characters strictly between them.
                  Dim Loc As Integer = CurrentShape.Name.IndexOf("#")
                  Dim Loc2 As Integer = CurrentShape.Name.IndexOf("_", CurrentShape.Name.IndexOf("_") + 1)
                  Dim Loc3 As Integer = Loc - Loc2 - 1

                  ' Mid counts from 1, so Loc2 + 2 is the first character after the second
                  ' underscore. With "_" at index 5 and "#" at index 12, Mid starts at position 7
                  ' and takes 6 characters, indexes 6 to 11.
                  Dim NameTid As String = Mid(CurrentShape.Name, Loc2 + 2, Loc3)
                  ' Takes everything before "#" and swaps the chart prefix for the general prefix.
                  ' This base name plus "_DATA_SCALE_MIN_EDIT" or "_DATA_SCALE_MAX_EDIT" finds the
                  ' chart's scale cells later.
                  Dim NameCht As String = Replace(Left(CurrentShape.Name, Loc), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)

                  Dim TopShapeName As String = CurrentShape.AlternativeText

                  ' Alternative text other than "F1".."F9" or "R1".."R9" matches no case, so such
                  ' charts are not grouped.
                  Select Case TopShapeName
                    Case "F1", "R1"
                      MasterChartList(0).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F2", "R2"
                      MasterChartList(1).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F3", "R3"
                      MasterChartList(2).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F4", "R4"
                      MasterChartList(3).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F5", "R5"
                      MasterChartList(4).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F6", "R6"
                      MasterChartList(5).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F7", "R7"
                      MasterChartList(6).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F8", "R8"
                      MasterChartList(7).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                    Case "F9", "R9"
                      MasterChartList(8).Add(Tuple.Create(NameTid, CurrentChartObject.Name, NameCht, TopShapeName))
                  End Select

                End If

              Catch ex As Exception

              End Try

              ' Released after the Try so the references are dropped whether or not the chart was
              ' grouped.
              VELBENO_COM.Release(CurrentShape)
              VELBENO_COM.Release(CurrentPlotArea)
              VELBENO_COM.Release(CurrentShapes)
              VELBENO_COM.Release(CurrentChart)
              VELBENO_COM.Release(CurrentChartObject)
              CurrentShape = Nothing
              CurrentPlotArea = Nothing
              CurrentShapes = Nothing
              CurrentChart = Nothing
              CurrentChartObject = Nothing

            Next

            ' Both start at 0 and are only widened below, so the shared range of an "F" group
            ' always includes zero. Autoscaled ranges 5..40 and 10..60 give 0..60.
            Dim MinValue As Double = 0
            Dim MaxValue As Double = 0

            ' First pass over the buckets handles "F" members. One loop gathers the group range
            ' and a second loop applies it.
            For Each ChartGroup As List(Of Tuple(Of String, String, String, String)) In MasterChartList

              If Not ChartGroup.Count <= 0 Then

                For Each ChartObject As Tuple(Of String, String, String, String) In ChartGroup

                  If ChartObject.Item4.Contains("F") Then

                    CurrentChartObject = CurrentChartObjects.Item(ChartObject.Item2)
                    CurrentChart = CurrentChartObject.Chart

                    If Not CurrentChart Is Nothing Then

                      ' Both names built from the base name must exist. The cells they refer to
                      ' are overwritten with "X" before the axis is touched; the same happens for
                      ' "R" members.
                      Dim ObjectMinNameString As String = ChartObject.Item3 & "_DATA_SCALE_MIN_EDIT"
                      Dim ObjectMaxNameString As String = ChartObject.Item3 & "_DATA_SCALE_MAX_EDIT"

                      ObjectMinName = CurrentNames.Item(ObjectMinNameString)
                      ObjectMaxName = CurrentNames.Item(ObjectMaxNameString)

                      ObjectMinNameRange = ObjectMinName.RefersToRange
                      ObjectMaxNameRange = ObjectMaxName.RefersToRange

                      ObjectMinNameRange.Value = "X"
                      ObjectMaxNameRange.Value = "X"

                      ' Select Case takes the first matching list, so types that appear in both
                      ' lists take the value-axis branch. From the second list only VARIANCEVERREL
                      ' reaches the category-axis branch. Types in neither list leave CurrentAxis
                      ' as Nothing and add nothing to the range.
                      Select Case ChartObject.Item1

                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                          ' The axis is switched on if missing so Axes can return it. All four
                          ' Auto flags are reset so the bounds read below are Excel's own
                          ' autoscale, not values fixed by an earlier run.
                          If CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                          CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                          CurrentAxis.MinorUnitIsAuto = True
                          CurrentAxis.MajorUnitIsAuto = True
                          CurrentAxis.MinimumScaleIsAuto = True
                          CurrentAxis.MaximumScaleIsAuto = True

                        Case "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"

                          If CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                          CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                          CurrentAxis.MinorUnitIsAuto = True
                          CurrentAxis.MajorUnitIsAuto = True
                          CurrentAxis.MinimumScaleIsAuto = True
                          CurrentAxis.MaximumScaleIsAuto = True

                        Case Else

                          CurrentAxis = Nothing

                      End Select

                      ' Reads the autoscaled bounds and widens the group range, then deletes the
                      ' axis again.
                      If Not CurrentAxis Is Nothing AndAlso MinValue > CurrentAxis.MinimumScale Then MinValue = CurrentAxis.MinimumScale
                      If Not CurrentAxis Is Nothing AndAlso MaxValue < CurrentAxis.MaximumScale Then MaxValue = CurrentAxis.MaximumScale
                      If Not CurrentAxis Is Nothing Then CurrentAxis.Delete()

                    End If

                    CurrentChart = Nothing
                    CurrentChartObject = Nothing

                  End If

                Next

                ' Apply loop: revisits the same "F" members in the same order. Each axis gets the
                ' range MinValue..MaxValue with fixed units of 0.0001 minor and 0.001 major.
                For Each ChartObject As Tuple(Of String, String, String, String) In ChartGroup

                  If ChartObject.Item4.Contains("F") Then

                    CurrentChartObject = CurrentChartObjects.Item(ChartObject.Item2)
                    CurrentChart = CurrentChartObject.Chart

                    Select Case ChartObject.Item1

                      Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                        If CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                        CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                        CurrentAxis.MinorUnitIsAuto = False
                        CurrentAxis.MinorUnit = 0.0001
                        CurrentAxis.MajorUnitIsAuto = False
                        CurrentAxis.MajorUnit = 0.001
                        CurrentAxis.MinimumScaleIsAuto = False
                        CurrentAxis.MinimumScale = MinValue
                        CurrentAxis.MaximumScaleIsAuto = False

                      Case "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"

                        If CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                        CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        CurrentAxis.MinorUnitIsAuto = False
                        CurrentAxis.MinorUnit = 0.0001
                        CurrentAxis.MajorUnitIsAuto = False
                        CurrentAxis.MajorUnit = 0.001
                        CurrentAxis.MinimumScaleIsAuto = False
                        CurrentAxis.MinimumScale = MinValue
                        CurrentAxis.MaximumScaleIsAuto = False

                      Case Else

                        CurrentAxis = Nothing

                    End Select

                    ' The maximum is set in a separate Select whose first list also includes
                    ' VARIANCEVERREL, so every type that got an axis above receives MaxValue.
                    ' Types that got Nothing match neither list here, so CurrentAxis is not
                    ' touched while Nothing.
                    Select Case ChartObject.Item1

                      Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                        CurrentAxis.MaximumScale = MaxValue

                    End Select

                    ' As in the gathering loop, the axis is deleted once its scale is fixed.
                    If Not CurrentAxis Is Nothing Then CurrentAxis.Delete()

                    CurrentChart = Nothing
                    CurrentChartObject = Nothing

                  End If

                Next

              End If

              ' Reset after each bucket so no range or ratio carries from one group into the next.
              MinValue = 0
              MaxValue = 0

              ScaleRowMin = 100000000
              ScaleColMin = 100000000

            Next

            ' Second pass over the same buckets handles "R" members after all "F" groups of the
            ' sheet. It measures each chart's points per unit, then sets every maximum from the
            ' group's smallest ratio.
            For Each ChartGroup As List(Of Tuple(Of String, String, String, String)) In MasterChartList

              If Not ChartGroup.Count <= 0 Then

                For Each ChartObject As Tuple(Of String, String, String, String) In ChartGroup

                  If ChartObject.Item4.Contains("R") Then

                    CurrentChartObject = CurrentChartObjects.Item(ChartObject.Item2)
                    CurrentChart = CurrentChartObject.Chart
                    CurrentPlotArea = CurrentChart.PlotArea

                    If Not CurrentChart Is Nothing Then

                      Dim ObjectMinNameString As String = ChartObject.Item3 & "_DATA_SCALE_MIN_EDIT"
                      Dim ObjectMaxNameString As String = ChartObject.Item3 & "_DATA_SCALE_MAX_EDIT"

                      ObjectMinName = CurrentNames.Item(ObjectMinNameString)
                      ObjectMaxName = CurrentNames.Item(ObjectMaxNameString)

                      ObjectMinNameRange = ObjectMinName.RefersToRange
                      ObjectMaxNameRange = ObjectMaxName.RefersToRange

                      ObjectMinNameRange.Value = "X"
                      ObjectMaxNameRange.Value = "X"

                      ' Declared inside the loop without an initializer, so in VB it keeps the
                      ' previous iteration's value. A type that gets no axis also matches neither
                      ' ratio case below, so a stale value is not used.
                      Dim differenceResult As Double

                      Select Case ChartObject.Item1

                        Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                          If CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                          CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                          CurrentAxis.MinorUnitIsAuto = True
                          CurrentAxis.MajorUnitIsAuto = True
                          CurrentAxis.MinimumScaleIsAuto = True
                          CurrentAxis.MaximumScaleIsAuto = True

                        Case "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"

                          If CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                          CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                          CurrentAxis.MinorUnitIsAuto = True
                          CurrentAxis.MajorUnitIsAuto = True
                          CurrentAxis.MinimumScaleIsAuto = True
                          CurrentAxis.MaximumScaleIsAuto = True

                        Case Else

                          CurrentAxis = Nothing

                      End Select

                      ' Span of the autoscaled axis in value units. It is the divisor of the
                      ' points-per-unit ratio.
                      If Not CurrentAxis Is Nothing Then differenceResult = CurrentAxis.MaximumScale - CurrentAxis.MinimumScale

                      If Not CurrentAxis Is Nothing Then CurrentAxis.Delete()

                      ' Types in the first list are measured against plot-area height and those in
                      ' the second against width. The ratio is plot size in points divided by
                      ' value span.
                      Select Case ChartObject.Item1

                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"

                          ' Keeps the smallest ratio in the group, i.e. the chart with the fewest
                          ' points per unit. Heights 200 and 300 with spans 50 and 100 give 4 and
                          ' 3, so ScaleRowMin becomes 3. A span of 0 divides to positive infinity,
                          ' which is never below the sentinel, so that chart is ignored.
                          If CurrentPlotArea.InsideHeight / differenceResult < ScaleRowMin Then

                            ScaleRowMin = CurrentPlotArea.InsideHeight / differenceResult

                          End If

                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"

                          If CurrentPlotArea.InsideWidth / differenceResult < ScaleColMin Then

                            ScaleColMin = CurrentPlotArea.InsideWidth / differenceResult

                          End If

                      End Select

                    End If

                    CurrentChart = Nothing
                    CurrentChartObject = Nothing

                  End If

                Next

                ' Both are overwritten with the current chart's own plot size on each iteration,
                ' not maximised across the group.
                Dim maxHeight As Double = 0
                Dim maxWidth As Double = 0

                For Each ChartObject As Tuple(Of String, String, String, String) In ChartGroup

                  If ChartObject.Item4.Contains("R") Then

                    CurrentChartObject = CurrentChartObjects.Item(ChartObject.Item2)
                    CurrentChart = CurrentChartObject.Chart
                    CurrentPlotArea = CurrentChart.PlotArea

                    maxHeight = CurrentPlotArea.InsideHeight
                    maxWidth = CurrentPlotArea.InsideWidth

                    Select Case ChartObject.Item1

                      Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                        If CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                        CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                        CurrentAxis.MinorUnitIsAuto = False
                        CurrentAxis.MinorUnit = 0.0001
                        CurrentAxis.MajorUnitIsAuto = False
                        CurrentAxis.MajorUnit = 0.001
                        CurrentAxis.MinimumScaleIsAuto = False
                        ' Fixes the minimum at the value the axis reports at this point, so only
                        ' the maximum changes.
                        CurrentAxis.MinimumScale = CurrentAxis.MinimumScale
                        CurrentAxis.MaximumScaleIsAuto = False

                      Case "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"

                        If CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then CurrentChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                        CurrentAxis = CurrentChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        CurrentAxis.MinorUnitIsAuto = False
                        CurrentAxis.MinorUnit = 0.0001
                        CurrentAxis.MajorUnitIsAuto = False
                        CurrentAxis.MajorUnit = 0.001
                        CurrentAxis.MinimumScaleIsAuto = False
                        CurrentAxis.MinimumScale = CurrentAxis.MinimumScale
                        CurrentAxis.MaximumScaleIsAuto = False

                      Case Else

                        CurrentAxis = Nothing

                    End Select

                    ' Same type split as the measuring loop: each chart is sized with the ratio of
                    ' its own orientation.
                    Select Case ChartObject.Item1

                      Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                        ' New maximum = minimum + plot size / group ratio, rounded to three
                        ' decimals by the worksheet ROUND. Continuing the example with minimum 0,
                        ' the 200-point chart gets 200 / 3 = 66.667 and the 300-point chart keeps
                        ' 100, so both show 3 points per unit.
                        CurrentAxis.MaximumScale = CurrentApp.WorksheetFunction.Round(maxHeight / ScaleRowMin + CurrentAxis.MinimumScale, 3)
                      Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                        CurrentAxis.MaximumScale = CurrentApp.WorksheetFunction.Round(maxWidth / ScaleColMin + CurrentAxis.MinimumScale, 3)

                    End Select

                    If Not CurrentAxis Is Nothing Then CurrentAxis.Delete()

                    CurrentPlotArea = Nothing
                    CurrentChart = Nothing
                    CurrentChartObject = Nothing

                  End If

                Next

              End If

              ' MinValue and MaxValue play no part in the "R" pass. The ratio sentinels are what
              ' must be reset per group.
              MinValue = 0
              MaxValue = 0

              ScaleRowMin = 100000000
              ScaleColMin = 100000000

            Next

          End If

          ' Sheet-level references are released before the next sheet. The Finally below covers
          ' references still held if an exception leaves the loop early.
          VELBENO_COM.Release(CurrentChartObjects)
          VELBENO_COM.Release(CurrentSheet)
          CurrentChartObjects = Nothing
          CurrentSheet = Nothing

        Next

      Catch ex As Exception

        ' Any exception not swallowed per chart ends the whole procedure here and is only logged.
        ' The caller receives no error.
        Log.Error(ex, "Error during auto scale group")

      Finally

        ' Releases whatever each variable still refers to when the procedure exits, normally or
        ' after an error. Variables already cleared in the loops hold Nothing at this point.
        VELBENO_COM.Release(ObjectMaxNameRange)
        VELBENO_COM.Release(ObjectMinNameRange)
        VELBENO_COM.Release(ObjectMinName)
        VELBENO_COM.Release(ObjectMaxName)
        VELBENO_COM.Release(CurrentNames)
        VELBENO_COM.Release(CurrentPlotArea)
        VELBENO_COM.Release(CurrentAxis)
        VELBENO_COM.Release(CurrentShape)
        VELBENO_COM.Release(CurrentShapes)
        VELBENO_COM.Release(CurrentChart)
        VELBENO_COM.Release(CurrentChartObject)
        VELBENO_COM.Release(CurrentChartObjects)
        VELBENO_COM.Release(CurrentSheet)
        VELBENO_COM.Release(CurrentSheets)
        VELBENO_COM.Release(CurrentBook)

      End Try

    End Sub

  End Class

End Class
