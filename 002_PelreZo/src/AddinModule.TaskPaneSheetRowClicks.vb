' Handles ribbon button clicks for the add-in: the chart buttons open or close a task pane, and
' the sheet and row buttons pass work to the WSHEETS and [ROW] helpers. Every chart button first
' calls CheckChart and then passes its own pane to VELBENOTaskPaneShow. That method reads the
' current Excel selection, decides whether the pane should open or close, and writes the result
' into VELBENO_Language.TaskPaneVisibility. Each sheet and row button returns at once unless
' isWorking is True, and logs any exception instead of raising it to the ribbon.
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports NLog

Imports PelreZo.VELBENO_Productivity

Partial Public Class AddinModule

    Inherits ADXAddinModule

#Region "Controlli su grafico selezionato"

    ''' <summary>
    ''' Toggles Pane based on the selection. For a ChartArea or PlotArea it reaches the chart
    ''' through Parent and reads the name of the chart's first embedded shape. The pane can only
    ''' open if that name starts with VELBENO_Language.PrefixCht. With VarLineEdit set, the workbook
    ''' must also hold at least one matching variance-line name. For any other selection,
    ''' CurrentInstance.CheckChart decides instead.
    ''' </summary>
    Private Sub VELBENOTaskPaneShow(ByVal Pane As ObroVik.XL.ADXExcelTaskPanesCollectionItem, ByVal VarLineEdit As Boolean)
        ' Every COM reference starts as Nothing and is declared at method scope, so the Finally
        ' block can release whichever ones were actually assigned, however far execution got.
        Dim curSel As Object = Nothing
        Dim curBook As Excel.Workbook = Nothing
        Dim curNamesCollection As Excel.Names = Nothing
        Dim curName As Excel.Name = Nothing
        Dim curChartArea As Excel.ChartArea = Nothing
        Dim curPlotArea As Excel.PlotArea = Nothing
        Dim curChart As Excel.Chart = Nothing
        Dim curShapes As Excel.Shapes = Nothing
        Dim firstShape As Excel.Shape = Nothing

        Try
            curSel = ExcelApp.Selection
            curBook = ExcelApp.ActiveWorkbook
            curNamesCollection = curBook.Names


            ' TypeName gives the COM class name of the selection, such as "ChartArea", "PlotArea"
            ' or "Range". Only the first two lead into the shape-name checks below.
            Dim typeObj = TypeName(curSel)

            ' HideTP runs on every call before the selection is classified, so its effect comes
            ' before any show or hide of Pane below.
            HideTP()
            If typeObj = "ChartArea" Or typeObj = "PlotArea" Then
                If typeObj = "ChartArea" Then
                    curChartArea = curSel
                    ' Both ChartArea.Parent and PlotArea.Parent give the Chart, so both branches
                    ' end up with the same curChart.
                    curChart = curChartArea.Parent
                Else
                    curPlotArea = curSel
                    curChart = curPlotArea.Parent
                End If
                curShapes = curChart.Shapes

                ' This inner Try keeps shape and name problems local: any exception here hides the
                ' pane instead of reaching the outer logger, and execution then continues to the
                ' DrawingObjectCount assignment.
                Try
                    ' When the chart has no embedded shapes, Item(1) raises instead of returning
                    ' Nothing, and the Catch below turns that into a hidden pane.
                    If curShapes.Item(1) IsNot Nothing Then
                        firstShape = curShapes.Item(1)
                        Dim strShapeNameCheck = firstShape.Name
                        Dim shapeNameIdentifier = firstShape.Name.IndexOf("_", firstShape.Name.IndexOf("_") + 1)
                        ' shapeNameCounter is the index of the first "#", or -1 if the name has
                        ' none.
                        Dim shapeNameCounter = firstShape.Name.IndexOf("#")

                        ' Left returns the whole name when it is shorter than the prefix, so short
                        ' names simply fail the check. The comparison is an exact match of the
                        ' leading characters.
                        If Left(strShapeNameCheck, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then  'Check if there is one prefix inside the shape, so something wrong have selected but field is used to double check the object nature

                            If VarLineEdit Then

                                Dim varlinecount As Integer = 0
                                ' Example: for a first shape named "abc_1#2", "#" is at index 5,
                                ' so Left keeps "abc_1" and the search key becomes "abc_1_VL".
                                ' With no "#", Left gets a negative length and raises, which the
                                ' inner Catch turns into hiding the pane.
                                Dim varlinename = Left(firstShape.Name, shapeNameCounter) & "_VL"

                                ' Excel's Names collection is 1-based, so the loop runs from 1 to
                                ' Count inclusive. Contains is a substring test, so a workbook
                                ' name with the key anywhere inside it counts.
                                For i As Integer = 1 To curNamesCollection.Count
                                    curName = curNamesCollection.Item(i)
                                    If curName.Name.Contains(varlinename) Then
                                        varlinecount = varlinecount + 1
                                    End If
                                    ' curName is cleared on each pass, so after a full loop the
                                    ' Finally block sees Nothing for it.
                                    curName = Nothing
                                Next

                                ' With no matching names, the user gets an information box and
                                ' Exit Try leaves only the inner Try. The pane keeps its current
                                ' state, and DrawingObjectCount is still set below.
                                If varlinecount = 0 Then
                                    MsgBox(VELBENO_Language.MsgVLThereAreNoVarLines, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    Exit Try
                                End If

                            End If

                            ' Clicking the same button again closes an open pane. Opening calls
                            ' HideLibTP first, and TaskPaneVisibility is updated in step with each
                            ' Show or Hide.
                            If Not Pane.TaskPaneInstance.Visible Then
                                HideLibTP()
                                VELBENO_Language.TaskPaneVisibility = True
                                Pane.TaskPaneInstance.Show()
                            Else
                                VELBENO_Language.TaskPaneVisibility = False
                                Pane.TaskPaneInstance.Hide()
                            End If
                        Else                           'Something have been selected that is in the folder of velbeno but not a velbeno object
                            ' The first shape lacks the expected prefix, so the pane is hidden
                            ' even if it was open.
                            VELBENO_Language.TaskPaneVisibility = False
                            Pane.TaskPaneInstance.Hide()
                        End If

                    End If
                Catch ex As Exception
                    ' Failures in the shape checks, such as a missing first shape or a bad "#"
                    ' position, end with the pane hidden and TaskPaneVisibility False.
                    VELBENO_Language.TaskPaneVisibility = False
                    Pane.TaskPaneInstance.Hide()
                End Try


                ' Set to 1 after every ChartArea or PlotArea path, including the failure and
                ' no-variance-line paths. It is not set when the other branch is taken.
                DrawingObjectCount = 1


            Else
                ' This branch skips the prefix and variance-line checks. It also calls HideTPStart
                ' before showing, which the chart-area branch does not.
                If CurrentInstance.CheckChart() = True Then
                    If Not Pane.TaskPaneInstance.Visible Then
                        HideLibTP()
                        HideTPStart()
                        VELBENO_Language.TaskPaneVisibility = True
                        Pane.TaskPaneInstance.Show()
                    Else
                        VELBENO_Language.TaskPaneVisibility = False
                        Pane.TaskPaneInstance.Hide()
                    End If
                End If
            End If

        Catch ex As Exception
            ' The log names the pane that was being toggled. Because of the Finally below, COM
            ' references are still released after an error.
            Log.Error(ex, "Error inside task pane show procedure = " & Pane.TaskPaneInstance.Name)
        Finally
            ' References are released child first and selection last, the reverse of the order in
            ' which they were acquired.
            VELBENO_COM.Release(firstShape)
            VELBENO_COM.Release(curShapes)
            VELBENO_COM.Release(curChart)
            VELBENO_COM.Release(curPlotArea)
            VELBENO_COM.Release(curChartArea)
            VELBENO_COM.Release(curName)
            VELBENO_COM.Release(curNamesCollection)
            VELBENO_COM.Release(curBook)
            VELBENO_COM.Release(curSel)
        End Try

    End Sub

    ''' <summary>
    ''' The chart buttons have no isWorking guard. Each one calls CheckChart before toggling the
    ''' pane, and passes VarLineEdit as False, so no variance-line check runs.
    ''' </summary>
    Private Sub AdxRBtnChangeSource_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnChangeSource.OnClick
        Log.InfoExtended("BEG")
        Try

            If Me.CheckChart = True Then
                ' In the non-chart-area branch, VELBENOTaskPaneShow calls CheckChart again, so
                ' that branch evaluates it twice.
                VELBENOTaskPaneShow(TaskPaneSourceChange, False)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing ChangeSource task pane")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnFormat_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormat.OnClick
        Log.InfoExtended("BEG")
        Try

            If Me.CheckChart = True Then
                VELBENOTaskPaneShow(TaskPaneGeneral, False)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing formatting task pane")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnLabels_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnLabels.OnClick
        Log.InfoExtended("BEG")
        Try

            If Me.CheckChart = True Then
                VELBENOTaskPaneShow(TaskPaneDataLabels, False)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing labels task pane")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnVarLineAdd_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnVarLineAdd.OnClick
        Log.InfoExtended("BEG")
        Try

            If Me.CheckChart = True Then
                ' Adding a variance line needs no existing variance-line names, hence False.
                VELBENOTaskPaneShow(TaskPaneVarianceLine, False)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing var line add task pane")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Only this button passes True, so the pane opens only when the workbook already has names
    ''' matching the first shape's "_VL" key.
    ''' </summary>
    Private Sub AdxRBtnVarLineEdit_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnVarLineEdit.OnClick
        Log.InfoExtended("BEG")
        Try
            If Me.CheckChart = True Then
                VELBENOTaskPaneShow(TaskPaneVarianceLineEdit, True)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing var line edit task pane")
        End Try
        Log.InfoExtended("END")
    End Sub

#End Region

#Region "VELBENO Sheets Productivity Commands"
    ''' <summary>
    ''' In all sheet commands the isWorking check comes before logging, so a blocked click writes no
    ''' BEG/END entries. Exceptions from WSHEETS are logged and swallowed, so the ribbon callback
    ''' never fails.
    ''' </summary>
    Private Sub AdxRBtnSheetsFirst_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsFirst.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.First_Select()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets first select button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsLast_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsLast.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Last_Select()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets last select button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsNext_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsNext.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Next_Select()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets next select button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsPrevious_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsPrevious.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Previous_Select()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets previous select button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Like the navigation buttons around it, this handler takes no selection argument, so it
    ''' relies on WSHEETS reading Excel's current state itself.
    ''' </summary>
    Private Sub AdxRBtnSheetsChoose_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsChoose.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Activate_Selected()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets activate select button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsMoveForward_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsMoveForward.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Move_Forward()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets move forward button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsMoveBackward_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsMoveBackward.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Move_Backward()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets move backward button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Show, hide and very-hide work is split into separate WSHEETS calls, one per button, each
    ''' with its own log text to identify the failing command.
    ''' </summary>
    Private Sub AdxRBtnSheetsUnhide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsUnhide.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Show_All()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets all unhide button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsHide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsHide.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Hide_All_Selected()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets hide all selected button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsVeryHiddenSel_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsVeryHiddenSel.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.VeryHide_All_Selected()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets very hide all selected button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' This handler and the next one are separate entry points for converting between hidden and
    ''' very-hidden states, so each direction can be tracked in the log on its own.
    ''' </summary>
    Private Sub AdxRBtnSheetsVeryHideHidden_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsVeryHideHidden.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.VeryHide_All_Hidden()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets very hide all hidden button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnSheetsHideVeryHidden_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSheetsHideVeryHidden.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            WSHEETS.Hide_All_VeryHidden()
        Catch ex As Exception
            Log.Error(ex, "Error inside sheets hide all very hidden button")
        End Try
        Log.InfoExtended("END")
    End Sub

#End Region

#Region "VELBENO Rows Productivity Commands"

    ''' <summary>
    ''' The row commands follow the same pattern: return when isWorking is not True, log BEG, call
    ''' one [ROW] method, log any exception and swallow it, then log END.
    ''' </summary>
    Private Sub AdxRBtnRowInsert_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowInsert.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Insert()
        Catch ex As Exception
            Log.Error(ex, "Error inside row insert button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowDelete_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowDelete.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Delete()
        Catch ex As Exception
            Log.Error(ex, "Error inside row delete button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowDeleteBlank_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowDeleteBlank.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].DeleteBlank()
        Catch ex As Exception
            Log.Error(ex, "Error inside row delete blank button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' The blank line after the guard does not change behaviour; this handler matches the others.
    ''' </summary>
    Private Sub AdxRBtnRowGroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowGroup.OnClick
        If isWorking = False Then Exit Sub

        Log.InfoExtended("BEG")
        Try
            [ROW].Group()
        Catch ex As Exception
            Log.Error(ex, "Error inside row group button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowUnGroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowUngroup.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].UnGroup()
        Catch ex As Exception
            Log.Error(ex, "Error inside row ungroup button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Collapse and expand each act through a single [ROW] call with no arguments.
    ''' </summary>
    Private Sub AdxRBtnRowCollapse_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowCollapse.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Collapse_All()
        Catch ex As Exception
            Log.Error(ex, "Error inside row collapse button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowExpand_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowExpand.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Expand_All()
        Catch ex As Exception
            Log.Error(ex, "Error inside row expand button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowHide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowHide.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Hide()
        Catch ex As Exception
            Log.Error(ex, "Error inside row hide button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowUnhide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowUnhide.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].UnHide()
        Catch ex As Exception
            Log.Error(ex, "Error inside row unhide button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' The "All" and "Sel" variants of each replace command call different [ROW] methods, so
    ''' changing one scope leaves the other untouched.
    ''' </summary>
    Private Sub AdxRBtnRowReplaceHiddenWithGroupedAll_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowReplaceHiddenWithGroupedAll.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Replace_Hidden_With_Grouped_All()
        Catch ex As Exception
            Log.Error(ex, "Error inside row replace hidden with grouped all button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowReplaceHiddenWithGroupedSel_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowReplaceHiddenWithGroupedSel.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Replace_Hidden_With_Grouped_Selected()
        Catch ex As Exception
            Log.Error(ex, "Error inside row replace hidden with grouped selected button")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub AdxRBtnRowReplaceGroupedWithHiddenAll_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowReplaceGroupedWithHiddenAll.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Replace_Grouped_With_Hidden_All()
        Catch ex As Exception
            Log.Error(ex, "Error inside row replace grouped with hidden all button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' This is the last of the four replace handlers. Each has its own error text, so the log shows
    ''' which scope and direction failed.
    ''' </summary>
    Private Sub AdxRBtnRowReplaceGroupedWithHiddenSel_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowReplaceGroupedWithHiddenSel.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Replace_Grouped_With_Hidden_Selected()
        Catch ex As Exception
            Log.Error(ex, "Error inside row replace grouped with hidden selected button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Height_Cycle receives no state from this handler, so any cycling position lives inside
    ''' [ROW].
    ''' </summary>
    Private Sub AdxRBtnRowHeightCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowHeightCycle.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Height_Cycle()
        Catch ex As Exception
            Log.Error(ex, "Error inside row height cycle button")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Last row command; its log text is the only one that mentions autofit, so failures here are
    ''' easy to find in the log.
    ''' </summary>
    Private Sub AdxRBtnRowAutofit_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRowAutofit.OnClick
        If isWorking = False Then Exit Sub
        Log.InfoExtended("BEG")
        Try
            [ROW].Autofit()
        Catch ex As Exception
            Log.Error(ex, "Error inside row autofit button")
        End Try
        Log.InfoExtended("END")
    End Sub

#End Region

End Class
