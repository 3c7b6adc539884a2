' Decides, from Excel's current selection, whether the add-in's chart commands apply, and keeps
' its task panes and context menu in step with that decision. A chart is accepted only when the
' first shape inside it has a name containing PrefixCht. When several objects are selected, every
' selected shape must be such a chart. HideTP, HideTPStart and the start-pane display routine
' share the visibility flags and the TPSourceChangeHOLD and isTaskPaneSTARTmulti switches, so the
' start pane is hidden by one or the other depending on whether it was opened for a single chart
' or a multi-object selection. COM objects obtained along the way are passed to
' VELBENO_COM.Release in Finally blocks.
Imports ObroVik.MSO
Imports Microsoft.Office.Interop.Excel
Imports NLog

Partial Public Class AddinModule
  Inherits ObroVik.MSO.ADXAddinModule

#Region "COMMANDBAR METHODS"


  ''' <summary>
  ''' Checks if selection is not drawing object.
  ''' </summary>
  ''' <returns>Object returns true if selection is right type false if selection type is incorrect</returns>
  Private Function CheckSelectionBackup() As Object
    Dim sel As Object = Nothing, chtArea As ChartArea = Nothing, plotArea As PlotArea = Nothing, cht As Chart = Nothing
    Dim Shapes As Shapes = Nothing, Shape As Shape = Nothing, sh As Shape = Nothing, chtAreaShape As ChartArea = Nothing
    Dim pnt As Point = Nothing, s As Series = Nothing, cg As ChartGroup = Nothing, cht_obj As ChartObject = Nothing
    Dim shRng As ShapeRange = Nothing, shr As Object = Nothing
    ' stat_flag starts True, meaning the selection is not accepted; only a chart whose first shape
    ' passes the prefix test turns it False, so a selection that fails or is never tested ends as
    ' False and hides the menu.
    Dim stat_flag As Boolean = True
    Dim end_sel_check As Boolean = False

    Try

      sel = ExcelApp.Selection

      Dim shName As String = ""
      Select Case TypeName(sel)
        Case "ChartArea", "PlotArea"
          If TypeName(sel) = "ChartArea" Then
            chtArea = CType(sel, ChartArea) 'sel True if chart area is selected false if plot area or other object
            cht = CType(chtArea.Parent, Chart)
          Else
            plotArea = CType(sel, PlotArea) 'sel True if chart area is selected false if plot area or other object
            cht = CType(plotArea.Parent, Chart)
          End If
          Shapes = CType(cht, _Chart).Shapes
          chtAreaShape = CType(cht, _Chart).ChartArea
          ' The chart area size is stored rounded to whole points before any prefix test, so
          ' ChtSizeHeight and ChtSizeWidth change for any selected chart, prefixed or not;
          ' Math.Round uses banker's rounding here, so 240.5 becomes 240 and 240.6 becomes 241.
          ChtSizeHeight = Math.Round(chtAreaShape.Height, 0)
          ChtSizeWidth = Math.Round(chtAreaShape.Width, 0)

          Try
            If Not Shapes.Item(1) Is Nothing Then
              Shape = Shapes.Item(1)
              shName = Shape.Name

              ' Panes are hidden when the first shape lacks the leading prefix, when the chart has
              ' no shapes (Item(1) throws and the Catch hides them), or when a different prefixed
              ' chart is selected than last time; reselecting the chart whose first shape matches
              ' ChtPrevCodeName leaves open panes alone.
              If Left(shName, PrefixCht.Length) = PrefixCht Then
                'Hide all task panes
                If ChtPrevCodeName <> shName Then
                  HideTP()
                End If
                ChtPrevCodeName = shName 'set previous shape to aviod unnecessary hiding of task panes
              Else
                'Hide all task panes
                HideTP()
              End If
            Else
              'Hide all task panes
              HideTP()
            End If
          Catch ex As Exception
            'Hide all task panes
            HideTP()
          End Try

          ' This second test uses Contains rather than a leading match, so a name holding
          ' PrefixCht anywhere makes stat_flag False; an empty Shapes collection throws and leaves
          ' it True.
          Try
            Shape = Shapes.Item(1)
            If Not Shape.Name.Contains(PrefixCht) Then
              stat_flag = True
            Else
              stat_flag = False
            End If
          Catch ex As Exception
            stat_flag = True
          End Try

          If stat_flag = True Then
            ' GoTo leaves the Try, so Finally releases the COM objects before the menu and return
            ' value are set at GraphTypeChart.
            GoTo GraphTypeChart
          End If

        ' Any other selection hides every pane first, whatever the outcome below.
        Case Else
          'Hide all task panes
          HideTP()


          Select Case TypeName(sel)
            Case "DrawingObjects"
              'on this we need to check if we have velbeno charts selected also or some other objects

              Try
                ' A DrawingObjects selection that exposes no ShapeRange ends the check with
                ' stat_flag still True.
                shRng = CType(sel.ShapeRange, ShapeRange)
              Catch ex As Exception
                end_sel_check = True
              End Try

              If end_sel_check = True Then
                GoTo GraphTypeChart
              End If

              ' Every selected shape must be a chart whose first embedded shape carries the
              ' prefix, and the first one that is not jumps out with stat_flag True. For example,
              ' two prefixed charts followed by a picture set False, False, then True, so the
              ' result is False. With an empty range the loop never runs and the result is False.
              For shCount As Integer = 1 To shRng.Count 'check all selected objects if they've got our prefix
                Try
                  shr = shRng.Item(shCount)
                Catch ex As Exception
                End Try
                If shr IsNot Nothing Then
                  If shr.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then 'if selected object is chart
                    cht = shr.Chart
                    Shapes = CType(cht, _Chart).Shapes
                    Try
                      Shape = Shapes.Item(1)
                      If Not Shape.Name.Contains(PrefixCht) Then
                        stat_flag = True
                      Else
                        stat_flag = False
                      End If
                    Catch ex As Exception
                      stat_flag = True
                    End Try

                    If stat_flag = True Then
                      GoTo GraphTypeChart
                    End If
                  Else
                    stat_flag = True
                    GoTo GraphTypeChart
                  End If
                End If
LoopObjectRelease:
                '*************OBJECT RELEASE************
                VELBENO_COM.Release(shr)
                VELBENO_COM.Release(Shape)
                VELBENO_COM.Release(Shapes)
                VELBENO_COM.Release(cht)
                VELBENO_COM.Release(cht_obj)
                '***************************************
              Next
            ' Cell ranges and any other selection type are never accepted.
            Case Else
              GoTo GraphTypeChart
          End Select

      End Select

      GoTo GraphTypeChart


    Catch ex As Exception
      ' stat_flag keeps whatever value it had when the exception occurred, so the menu still
      ' follows the last completed test; HideTP is wrapped separately so that its own failure is
      ' logged and does not escape.
      Log.Error(ex, "Error during check selection procedure.")
      Try
        HideTP()
      Catch ex2 As Exception
        Log.Error(ex2, "Error during HideTP after check selection error")
      End Try
    Finally
      '*************OBJECT RELEASE************
      VELBENO_COM.Release(shr)
      VELBENO_COM.Release(shRng)
      VELBENO_COM.Release(cht_obj)
      VELBENO_COM.Release(pnt)
      VELBENO_COM.Release(s)
      VELBENO_COM.Release(cg)
      VELBENO_COM.Release(chtAreaShape)
      VELBENO_COM.Release(sh)
      VELBENO_COM.Release(Shape)
      VELBENO_COM.Release(Shapes)
      VELBENO_COM.Release(cht)
      VELBENO_COM.Release(plotArea)
      VELBENO_COM.Release(chtArea)
      VELBENO_COM.Release(sel)
      '***************************************
    End Try

GraphTypeChart:

    ' Runs after every path, including normal fall-through, the GoTo jumps and the Catch; it sets
    ' the context menu, the shared isCheckSelectionTrue flag and the return value together so that
    ' they agree.
    If stat_flag = True Then
      Try
        AdxRContextMenuMAIN.Visible = False
      Catch ex As Exception
        Log.Error(ex, "Error in check selection TryExit false")
      End Try
      VELBENO_Language.isCheckSelectionTrue = False
      CheckSelectionBackup = False
    Else
      Try
        AdxRContextMenuMAIN.Visible = True
      Catch ex As Exception
        Log.Error(ex, "Error in check selection TryExit true")
      End Try
      VELBENO_Language.isCheckSelectionTrue = True
      CheckSelectionBackup = True
    End If
  End Function


  ''' <summary>
  ''' Builds a CustomShapes snapshot from a chart or worksheet; any other type, Nothing, or a
  ''' constructor failure yields the parameterless instance. The argument is passed to
  ''' VELBENO_COM.Release on every path, including when it is not a supported type.
  ''' </summary>
  Private Function GetExistingShapes(sh As Object) As ChartDeleteEventClasses.CustomShapes
    Dim ShBasic As New ChartDeleteEventClasses.CustomShapes
    Try
      If Not sh Is Nothing Then
        If TypeOf sh Is Chart Then
          ShBasic = New ChartDeleteEventClasses.CustomShapes(TryCast(sh, Chart))
        ElseIf TypeOf sh Is _Worksheet Then
          ShBasic = New ChartDeleteEventClasses.CustomShapes(TryCast(sh, _Worksheet))
        End If
      End If
    Catch ex As Exception
      Log.Error(ex, "Error chart event - GetExistingShapes")
    Finally
      VELBENO_COM.Release(sh)
    End Try
    Return ShBasic
  End Function

  ''' <summary>
  ''' Workbook-level counterpart of GetExistingShapes: only a _Workbook argument produces a
  ''' populated snapshot, and the argument is likewise passed to VELBENO_COM.Release on every path.
  ''' </summary>
  Private Function GetExistingShapesNEW(wb As Object) As ChartDeleteEventClasses.CustomShapes
    Dim ShBasic As New ChartDeleteEventClasses.CustomShapes
    Try
      If wb IsNot Nothing Then
        If TypeOf wb Is _Workbook Then
          ShBasic = New ChartDeleteEventClasses.CustomShapes(TryCast(wb, _Workbook))
        End If
      End If
    Catch ex As Exception
      Log.Error(ex, "Error chart event - GetExistingShapesNEW")
    Finally
      VELBENO_COM.Release(wb)
    End Try
    Return ShBasic
  End Function

  ''' <summary>
  ''' Fires ChartDeleteEventNEW when the shape count differs between the two snapshots in either
  ''' direction: 5 before and 4 now triggers it, and so does 4 before and 5 now, while swapping one
  ''' shape for another at an equal count does not. Nothing happens until ShapesPrevious has been
  ''' set.
  ''' </summary>
  Private Sub DeleteShapes()
    Try
      If Not IsNothing(ShapesPrevious) Then
        If ShapesNow.Count <> ShapesPrevious.Count Then
          ChartDeleteEventNEW()
        End If
      End If
    Catch ex As Exception
      Log.Error(ex, "Error chart event - DeleteShapes")
    End Try
  End Sub


  ''' <summary>
  ''' Returns True only for an acceptable chart selection and shows the user a message box on each
  ''' rejection; unlike CheckSelectionBackup, it does not touch panes or the menu.
  ''' </summary>
  Function CheckChart() As Boolean
    Dim wizApp As Microsoft.Office.Interop.Excel.Application
    Dim wb As Workbook = Nothing, sel As Object = Nothing
    Dim nms As Names = Nothing, chtArea As ChartArea = Nothing, plotArea As PlotArea = Nothing
    Dim Shapes As Shapes = Nothing, Shape As Shape = Nothing, Cht As Chart = Nothing, cht_obj As ChartObject = Nothing
    Dim actCht As Chart = Nothing
    Dim shRng As ShapeRange = Nothing, shr As Object = Nothing
    Dim stat_flag As Boolean = True
    Dim end_sel_check As Boolean = False


    wizApp = CurrentInstance.ExcelApp


    Try
      ' With no workbook open, wb is Nothing and reading Names throws; the exception is caught and
      ' logged, and the function returns False.
      wb = wizApp.ActiveWorkbook
      nms = wb.Names
      sel = wizApp.Selection

      actCht = wizApp.ActiveChart
      ' When a chart is active, only its chart area or plot area counts as a chart selection;
      ' selecting a series or another element inside it gives the not-selected-chart message and
      ' False.
      If actCht IsNot Nothing Then

        Select Case TypeName(sel)
          Case "ChartArea", "PlotArea"

            If TypeName(sel) = "ChartArea" Then
              chtArea = CType(sel, ChartArea) 'sel True if chart area is selected false if plot area or other object
              Cht = CType(chtArea.Parent, Chart)
            Else
              plotArea = CType(sel, PlotArea) 'sel True if chart area is selected false if plot area or other object
              Cht = CType(plotArea.Parent, Chart)
            End If
            Shapes = CType(Cht, _Chart).Shapes
            Try
              Shape = Shapes.Item(1)
              If Not Shape.Name.Contains(PrefixCht) Then
                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
                stat_flag = True
              Else
                stat_flag = False
                ' Jumps to the Finally with stat_flag False, so the result is True.
                GoTo LoopEnd
              End If
            Catch ex As Exception
              MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
              stat_flag = True
            End Try

          Case Else
            MsgBox(VELBENO_Language.MsgYouHaveNotSelectedChart, MsgBoxStyle.Information, MsgBoxTITLE)

        End Select
      Else

        ' Without an active chart, the selection must expose a ShapeRange; a cell selection, for
        ' example, throws here and ends the check with a message and False.
        Try
          shRng = CType(sel.ShapeRange, ShapeRange)
        Catch ex As Exception
          end_sel_check = True
          MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
        End Try

        If end_sel_check = True Then
          GoTo LoopEnd
        End If

        'On this we check if we have velbeno charts selected also or some other objects

        For shCount As Integer = 1 To shRng.Count 'check all selected objects if they've got our prefix
          ' The first shape that is not a prefixed chart produces exactly one message and ends the
          ' loop, so later shapes are never examined.
          shr = shRng.Item(shCount)
          If shr.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then 'if selected object is chart
            Cht = shr.Chart
            Shapes = CType(Cht, _Chart).Shapes
            Try
              Shape = Shapes.Item(1)
              If Not Shape.Name.Contains(PrefixCht) Then
                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
                stat_flag = True
              Else
                stat_flag = False
              End If
            Catch ex As Exception
              MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
              stat_flag = True
            End Try

            If stat_flag = True Then
              GoTo LoopEnd
            End If
          Else
            MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, MsgBoxStyle.Information, MsgBoxTITLE)
            GoTo LoopEnd
          End If

          '*************OBJECT RELEASE************
          VELBENO_COM.Release(shr)
          VELBENO_COM.Release(Shape)
          VELBENO_COM.Release(Shapes)
          VELBENO_COM.Release(Cht)
          VELBENO_COM.Release(cht_obj)
          '***************************************
        Next
        ' Reached only when every selected shape passed, so DrawingObjectCount holds the number of
        ' accepted charts; an empty range also reaches here and stores 0, while the result stays
        ' False.
        DrawingObjectCount = shRng.Count

      End If


LoopEnd:
    Catch ex As Exception
      Log.Error(ex, "Error during CheckChart function execution.")
    Finally
      '*************OBJECT RELEASE************
      VELBENO_COM.Release(shRng)
      VELBENO_COM.Release(shr)
      VELBENO_COM.Release(cht_obj)
      VELBENO_COM.Release(Cht)
      VELBENO_COM.Release(Shape)
      VELBENO_COM.Release(Shapes)
      VELBENO_COM.Release(chtArea)
      VELBENO_COM.Release(plotArea)
      VELBENO_COM.Release(nms)
      VELBENO_COM.Release(actCht)
      VELBENO_COM.Release(sel)
      VELBENO_COM.Release(wb)
      '***************************************
    End Try

    ' stat_flag starts True, so any early exit or caught exception before a passing test returns
    ' False.
    If stat_flag = True Then
      CheckChart = False
    Else
      CheckChart = True
    End If
  End Function

  Private Sub HideLibTP()
  End Sub

  ''' <summary>
  ''' While TPSourceChangeHOLD is True this does nothing at all, not even clearing the visibility
  ''' flags; otherwise it clears both flags and hides each pane that exists, is enabled and is
  ''' showing.
  ''' </summary>
  Private Sub HideTP()
    Try
      If Not TPSourceChangeHOLD = True Then
        TaskPaneVisibility = False
        TaskPaneStartVisibility = False

        If TaskPaneDataLabels.TaskPaneInstance IsNot Nothing Then
          If TaskPaneDataLabels.Enabled = True And TaskPaneDataLabels.TaskPaneInstance.Visible = True Then
            TaskPaneDataLabels.TaskPaneInstance.Hide()
          End If
        End If

        If TaskPaneGeneral.TaskPaneInstance IsNot Nothing Then
          If TaskPaneGeneral.Enabled = True And TaskPaneGeneral.TaskPaneInstance.Visible = True Then
            TaskPaneGeneral.TaskPaneInstance.Hide()
          End If
        End If

        If TaskPaneVarianceLine.TaskPaneInstance IsNot Nothing Then
          If TaskPaneVarianceLine.Enabled = True And TaskPaneVarianceLine.TaskPaneInstance.Visible = True Then
            TaskPaneVarianceLine.TaskPaneInstance.Hide()
          End If
        End If

        If TaskPaneVarianceLineEdit.TaskPaneInstance IsNot Nothing Then
          If TaskPaneVarianceLineEdit.Enabled = True And TaskPaneVarianceLineEdit.TaskPaneInstance.Visible = True Then
            TaskPaneVarianceLineEdit.TaskPaneInstance.Hide()
          End If
        End If

        If TaskPaneSourceChange.TaskPaneInstance IsNot Nothing Then
          If TaskPaneSourceChange.Enabled = True And TaskPaneSourceChange.TaskPaneInstance.Visible = True Then
            TaskPaneSourceChange.TaskPaneInstance.Hide()
          End If
        End If


        If TaskPaneChartStart.TaskPaneInstance IsNot Nothing Then
          ' The start pane is hidden here only when it was opened for a single chart; in
          ' multi-object mode it is left for HideTPStart.
          If isTaskPaneSTARTmulti = False Then
            If TaskPaneChartStart.Enabled = True And TaskPaneChartStart.TaskPaneInstance.Visible = True Then
              TaskPaneChartStart.TaskPaneInstance.Hide()
            End If
          End If
        End If
      End If


    Catch ex As Exception
      Log.Error(ex, "Error while closing taskpanes")
    End Try
  End Sub

  ''' <summary>
  ''' Clears TaskPaneStartVisibility even when TPSourceChangeHOLD is set, but hides the start pane
  ''' only when not held and in multi-object mode, which is the case HideTP skips.
  ''' </summary>
  Private Sub HideTPStart()
    Try
      TaskPaneStartVisibility = False

      If TPSourceChangeHOLD = True Then GoTo SkipThis

      If isTaskPaneSTARTmulti = True Then
        If TaskPaneChartStart.TaskPaneInstance IsNot Nothing Then
          If TaskPaneChartStart.Enabled = True And TaskPaneChartStart.TaskPaneInstance.Visible = True Then
            TaskPaneChartStart.TaskPaneInstance.Hide()
          End If
        End If
      Else
        'it's normal
      End If

SkipThis:
    Catch ex As Exception
      Log.Error(ex, "Error while closing TP Start")
    End Try
  End Sub

  ''' <summary>
  ''' Public entry point that forwards both arguments to VELBENOTaskPaneShow unchanged.
  ''' </summary>
  Public Sub VELBENOTaskPaneShowWrapper(Pane As ObroVik.XL.ADXExcelTaskPanesCollectionItem, VarLineEdit As Boolean)
    VELBENOTaskPaneShow(Pane, VarLineEdit)
  End Sub

  ''' <summary>
  ''' Public entry point that shows or hides the start pane through the selection check.
  ''' </summary>
  Public Sub VELBENOTaskPaneShowWrapperSTART(Pane As ObroVik.XL.ADXExcelTaskPanesCollectionItem)
    CheckSel_TP_START_ContextMenu_show(Pane)
  End Sub

  Private Sub CheckSel_TP_START_ContextMenu_show(Pane As ObroVik.XL.ADXExcelTaskPanesCollectionItem)
    Dim wizApp As Microsoft.Office.Interop.Excel.Application = CurrentInstance.ExcelApp
    Dim sel As Object = Nothing

    Try


      ' The pane mode follows the selection type: a chart area or plot area means a single chart,
      ' and anything else that passes CheckSelection_NEW is treated as a multi-object selection.
      If CheckSelection_NEW() = True Then
        sel = wizApp.Selection
        Select Case TypeName(sel)
          Case "ChartArea", "PlotArea"
            isTaskPaneSTARTmulti = False
          Case Else
            isTaskPaneSTARTmulti = True
        End Select

        If Pane.TaskPaneInstance IsNot Nothing Then
          ' An already visible pane is left as it is. A hidden one is shown only if no other pane
          ' is flagged open and the ChartsShowTaskPaneSTART setting is on; if TaskPaneVisibility
          ' is True, it is hidden and flagged closed instead.
          If Not Pane.TaskPaneInstance.Visible Then
            If TaskPaneVisibility = False Then
              If My.Settings.ChartsShowTaskPaneSTART = True Then
                TaskPaneStartVisibility = True
                Pane.TaskPaneInstance.Show()
              End If
            Else
              TaskPaneStartVisibility = False
              Pane.TaskPaneInstance.Hide()
            End If
          End If
        End If

      Else
        ' A failed check hides the pane and resets to single mode, so a later HideTP also covers
        ' the start pane.
        TaskPaneStartVisibility = False
        If Pane.TaskPaneInstance IsNot Nothing Then
          Pane.TaskPaneInstance.Hide()
        End If
        isTaskPaneSTARTmulti = False
      End If
    Catch ex As Exception
      ' On any error the pane is hidden and flagged closed, and isTaskPaneSTARTmulti keeps
      ' whatever value it was last given.
      Log.Error(ex, "Error while opening TaskPaneSTART")
      TaskPaneStartVisibility = False
      If Pane.TaskPaneInstance IsNot Nothing Then
        Pane.TaskPaneInstance.Hide()
      End If
    Finally
      '*************OBJECT RELEASE************
      VELBENO_COM.Release(sel)
      '***************************************
    End Try
  End Sub

#End Region

End Class
