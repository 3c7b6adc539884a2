' Handles the add-in's ribbon clicks and its PowerPoint and Excel application events, most of them
' doing nothing unless AddinModule.isWorking is set. The main path refreshes selected PowerPoint
' shapes from Excel: it reads each shape's tags and passes them with the shape and active slide to
' VELBENO_PPT.RefreshImage. It then folds the returned scenario strings into one summary message.
' The selection-change handler keeps the connection-info task pane in step with the selection, and
' the auto-scale checkbox stores a setting that the SheetCalculate handler reads. COM objects
' taken from PowerPoint are handed to VELBENO_COM.Release once they are no longer needed, and a
' Finally block covers the error paths.
Imports ObroVik.MSO
Imports ObroVik.PP
Imports System.Runtime.InteropServices
Imports PelreZo.VELBENO_ChartsMiscNEW
Imports PelreZo.VELBENO_DataConnector
Imports Microsoft.Office.Interop

Partial Public Class AddinModule
    Inherits ADXAddinModule

    'performance monitoring


    Private Sub AdxRBtnRefreshShape_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRefreshShape.OnClick
        ' The BEG entry is logged on every click, but the matching END entry is written only
        ' inside the isWorking branch.
        Log.InfoExtended("BEG")

        If AddinModule.isWorking Then
            ' These COM references are declared before the Try so the Finally block can release
            ' whatever was acquired before a failure. Any that were never assigned are still
            ' Nothing there.
            Dim EXCApp As Excel.Application = Nothing
            Dim WND As PowerPoint.DocumentWindow = Nothing
            Dim SEL As PowerPoint.Selection = Nothing
            Dim RNG As PowerPoint.ShapeRange = Nothing
            Dim SHP As PowerPoint.Shape = Nothing
            Dim Tag As PowerPoint.Tags = Nothing
            Dim VIEW As PowerPoint.View = Nothing
            Dim SHP_MAIN As PowerPoint.Shape = Nothing
            Dim SLIDE_ACTIVE As PowerPoint.Slide = Nothing

            Dim refreshOutcome As String = ""

            Try
                ' The refresh-manager pane is hidden before refreshing, so only the final message
                ' box reports the outcome.
                If TaskPanePptManagerRefresh.TaskPaneInstance.Visible = True Then
                    TaskPanePptManagerRefresh.TaskPaneInstance.Hide()
                End If

                Dim noExcel As Boolean = False
                Try
                    ' GetActiveObject throws when no Excel instance is running. EXCApp is not used
                    ' afterwards except to be released, so this call is only a check that Excel is
                    ' available before any shape is touched.
                    EXCApp = VELBENO_COM.GetActiveObject("Excel.Application")
                Catch
                    MsgBox(VELBENO_Language.MsgExcelNotRunning, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    noExcel = True
                End Try

                ' Jumping to CLEAN_UP_EXIT stays inside the Try, so the Finally block still
                ' releases everything.
                If noExcel Then GoTo CLEAN_UP_EXIT

                Dim showErrorMessage As Boolean = False
                Dim showInfoMessage As Boolean = False
                Dim UnsupportedChecksList As New List(Of VELBENO_PPT.LinkTagInfo)
                ' Counts tagged shapes that reached RefreshImage. Failed refreshes count too. If
                ' it stays 0, the "no connections" message is shown instead of an outcome message.
                Dim passedNumber As Long = 0

                WND = PowerPointApp.ActiveWindow
                SEL = WND.Selection                                                                 '<<< Wybor

                ' Any other selection type, such as text or slides, skips the refresh entirely and
                ' leaves passedNumber at 0.
                If SEL.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then                   '<<< tylko jesli SHAPE

                    RNG = SEL.ShapeRange

                    ' A single selected shape takes the Else branch, which reads RNG(1) directly.
                    If RNG.Count > 1 Then
                        Dim i1 As Integer
                        ' ShapeRange indexes are 1-based, so the loop runs from Count down to 1.
                        ' Only shapes whose Verification tag equals VELBENO_Language.TagName are
                        ' refreshed.
                        For i1 = RNG.Count To 1 Step -1
                            ' Example: with three selected shapes, the loop visits indexes 3, 2
                            ' and then 1.
                            SHP = RNG(i1)
                            Tag = SHP.Tags
                            If Tag.Item("Verification") = VELBENO_Language.TagName Then

                                ' This requires an ID tag of at least three characters. A shorter
                                ' one throws outside the inner Try, so the outer Catch shows the
                                ' fatal message and any remaining shapes are not processed.
                                Dim ID_LINK As String = Tag.Item("ID").Substring(0, 3)
                                Dim TAG_LOCATION As String = Tag.Item("LOCATION")
                                Dim TAG_FILENAME As String = Tag.Item("FILE NAME")
                                Dim TAG_SHEET As String = Tag.Item("SHEET")
                                Dim TAG_ORIGIN As String = Tag.Item("ORIGIN")
                                SHP_MAIN = SHP

                                ' The view and its slide are fetched again for every tagged shape
                                ' and released at the end of each iteration.
                                VIEW = WND.View                                             '<<< Widok

                                SLIDE_ACTIVE = VIEW.Slide                                    '<<< Aktywny slajd

                                Try
                                    ' The same UnsupportedChecksList instance is passed for every
                                    ' shape in this click, so it accumulates across the loop.
                                    refreshOutcome = VELBENO_PPT.RefreshImage(ID_LINK, TAG_LOCATION, TAG_FILENAME, TAG_SHEET, TAG_ORIGIN, SHP_MAIN, SLIDE_ACTIVE, UnsupportedChecksList)

                                    ' VB cases don't fall through, so empty cases such as
                                    ' RNG_SCENARIO_1 and CHT_SCENARIO_1 to 3 leave both flags
                                    ' unset. Nothing, a refresh that failed, counts as an error.
                                    ' showErrorMessage selects the error message and showInfoMessage
                                    ' the info message.
                                    Select Case refreshOutcome
                                        Case "RNG_SCENARIO_1"
                                        Case "RNG_SCENARIO_2"
                                            showInfoMessage = True
                                        Case "RNG_SCENARIO_3"
                                            showErrorMessage = True
                                        Case "RNG_SCENARIO_4"
                                            showErrorMessage = True
                                        Case "RNG_SCENARIO_5"
                                            showInfoMessage = True

                                        Case "CHT_SCENARIO_1"
                                        Case "CHT_SCENARIO_2"
                                        Case "CHT_SCENARIO_3"
                                        Case "CHT_SCENARIO_4"
                                            showInfoMessage = True
                                        Case "CHT_SCENARIO_5"
                                            showInfoMessage = True
                                        Case "CHT_SCENARIO_6"
                                            showInfoMessage = True
                                        Case "CHT_SCENARIO_7"
                                            showErrorMessage = True
                                        Case "CHT_SCENARIO_8"
                                            showErrorMessage = True
                                        Case "CHT_SCENARIO_9"
                                            showErrorMessage = True
                                        Case Else
                                            showErrorMessage = True
                                    End Select
                                Catch ex As Exception
                                    ' An exception from RefreshImage only sets the error flag. The
                                    ' loop moves on to the next shape, and this shape still counts
                                    ' toward passedNumber.
                                    showErrorMessage = True
                                End Try

                                passedNumber += 1

                            End If
                            ' The cleanup runs for every shape, tagged or not. For untagged shapes
                            ' SLIDE_ACTIVE and VIEW are already Nothing from the previous cleanup.
                            VELBENO_COM.Release(SLIDE_ACTIVE)
                            SLIDE_ACTIVE = Nothing
                            VELBENO_COM.Release(VIEW)
                            VIEW = Nothing
                            ' SHP_MAIN refers to the same object as SHP, so it is only cleared
                            ' here, and the object is released once through SHP.
                            SHP_MAIN = Nothing
                            VELBENO_COM.Release(Tag)
                            Tag = Nothing
                            VELBENO_COM.Release(SHP)
                            SHP = Nothing
                        Next
                    Else
                        SHP = RNG(1)
                        Tag = SHP.Tags
                        If Tag.Item("Verification") = VELBENO_Language.TagName Then

                            Dim ID_LINK As String = Tag.Item("ID").Substring(0, 3)
                            Dim TAG_LOCATION As String = Tag.Item("LOCATION")
                            Dim TAG_FILENAME As String = Tag.Item("FILE NAME")
                            Dim TAG_SHEET As String = Tag.Item("SHEET")
                            Dim TAG_ORIGIN As String = Tag.Item("ORIGIN")
                            SHP_MAIN = SHP

                            VIEW = WND.View                                             '<<< Widok

                            SLIDE_ACTIVE = VIEW.Slide                                    '<<< Aktywny slajd

                            Try
                                refreshOutcome = VELBENO_PPT.RefreshImage(ID_LINK, TAG_LOCATION, TAG_FILENAME, TAG_SHEET, TAG_ORIGIN, SHP_MAIN, SLIDE_ACTIVE, UnsupportedChecksList)

                                Select Case refreshOutcome
                                    Case "RNG_SCENARIO_1"
                                    Case "RNG_SCENARIO_2"
                                        showInfoMessage = True
                                    Case "RNG_SCENARIO_3"
                                        showErrorMessage = True
                                    Case "RNG_SCENARIO_4"
                                        showErrorMessage = True
                                    Case "RNG_SCENARIO_5"
                                        showInfoMessage = True

                                    Case "CHT_SCENARIO_1"
                                    Case "CHT_SCENARIO_2"
                                    Case "CHT_SCENARIO_3"
                                    Case "CHT_SCENARIO_4"
                                        showInfoMessage = True
                                    Case "CHT_SCENARIO_5"
                                        showInfoMessage = True
                                    Case "CHT_SCENARIO_6"
                                        showInfoMessage = True
                                    Case "CHT_SCENARIO_7"
                                        showErrorMessage = True
                                    Case "CHT_SCENARIO_8"
                                        showErrorMessage = True
                                    Case "CHT_SCENARIO_9"
                                        showErrorMessage = True
                                    Case Else
                                        showErrorMessage = True
                                End Select
                            Catch ex As Exception
                                showErrorMessage = True
                            End Try

                            ' Only one shape is handled in this branch, so the count is set to 1
                            ' rather than incremented.
                            passedNumber = 1

                        End If
                        ' These are cleared without being released here. SHP_MAIN, VIEW and
                        ' SLIDE_ACTIVE keep their references until the Finally block.
                        Tag = Nothing
                        SHP = Nothing
                    End If

                End If

                'check final state 
                If passedNumber = 0 Then
                    ' Example: a selection of two shapes with no Verification tag leaves
                    ' passedNumber at 0 and ends here.
                    MsgBox(VELBENO_Language.MsgPowerPointNoConnections, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    GoTo CLEAN_UP_EXIT
                ElseIf showErrorMessage Then
                    ' The checks run in order, so showErrorMessage takes precedence over
                    ' showInfoMessage. The success message appears only when neither flag is set.
                    MsgBox(VELBENO_Language.MsgPowerPointManualRefreshError, vbInformation, VELBENO_Language.MsgBoxTITLE)
                ElseIf showInfoMessage Then
                    MsgBox(VELBENO_Language.MsgPowerPointManualRefreshInfo, vbInformation, VELBENO_Language.MsgBoxTITLE)
                Else
                    MsgBox(VELBENO_Language.MsgPowerPointRefreshSuccessful, vbInformation, VELBENO_Language.MsgBoxTITLE)
                End If

' The label sits inside the Try, so both GoTo jumps land before the Finally and cleanup still
' runs.
CLEAN_UP_EXIT:
                ''CLEAN UP
            Catch ex As Exception
                ' Unexpected failures, such as a short ID tag, end up here and replace the outcome
                ' messages with a critical one.
                Log.Error(ex, "Error while refreshing the data from active link")
                MsgBox(VELBENO_Language.MsgPowerPointRefreshErrorFatal, vbCritical, VELBENO_Language.MsgBoxTITLE)
            Finally
                ' References are released roughly in reverse order of acquisition. Variables
                ' already cleared in the loop are passed as Nothing.
                VELBENO_COM.Release(SHP_MAIN)
                VELBENO_COM.Release(SLIDE_ACTIVE)
                VELBENO_COM.Release(VIEW)
                VELBENO_COM.Release(Tag)
                VELBENO_COM.Release(SHP)
                VELBENO_COM.Release(RNG)
                VELBENO_COM.Release(SEL)
                VELBENO_COM.Release(WND)
                VELBENO_COM.Release(EXCApp)
            End Try
            Log.InfoExtended("END")

        End If

    End Sub

    ''' <summary>
    ''' Hides the PowerPoint task pane with False, sets the PPT pane visibility flag, and only then
    ''' shows the refresh-manager pane.
    ''' </summary>
    Private Sub AdxRBtnRefreshManager_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRefreshManager.OnClick
        Log.InfoExtended("BEG")

        If AddinModule.isWorking Then
            Try
                HidePptTP(False)
                ' The visibility flag is set before Show is called.
                VELBENO_Language.TaskPaneVisibilityPPT = True
                TaskPanePptManagerRefresh.TaskPaneInstance.Show()
            Catch ex As Exception
                Log.Error(ex, "Error while showing the Refresh Manager TP - button")
            End Try
            Log.InfoExtended("END")

        End If
    End Sub

    ''' <summary>
    ''' Runs only while the connection-info pane is enabled, created and visible. AndAlso
    ''' short-circuits, so the cast is never attempted on a Nothing instance.
    ''' </summary>
    Private Sub AdxPowerPointAppEvents1_WindowSelectionChange(sender As Object, hostObj As Object) Handles AdxPowerPointAppEvents1.WindowSelectionChange
        'BEGIN
        If AddinModule.isWorking Then
            Dim WND As PowerPoint.DocumentWindow = Nothing
            Dim SEL As PowerPoint.Selection = Nothing
            Dim RNG As PowerPoint.ShapeRange = Nothing
            Dim SHP As PowerPoint.Shape = Nothing
            Dim TAG As PowerPoint.Tags = Nothing

            Try
                If TaskPanePptConnectionInfo.Enabled AndAlso TaskPanePptConnectionInfo.TaskPaneInstance IsNot Nothing AndAlso CType(TaskPanePptConnectionInfo.TaskPaneInstance, ObroVik.Extensions.ADXForm).Visible Then
                    WND = PowerPointApp.ActiveWindow
                    SEL = WND.Selection


                    If SEL.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then 'tylko jesli SHAPE

                        RNG = SEL.ShapeRange
                        ' Multiple shapes, a non-shape selection or an untagged shape all call
                        ' HidePptTP(True). Only a single shape tagged with
                        ' VELBENO_Language.TagName updates the pane.
                        If RNG.Count > 1 Then
                            HidePptTP(True)
                        Else
                            SHP = RNG(1)
                            TAG = SHP.Tags
                            If TAG.Item("Verification") = VELBENO_Language.TagName Then 'sprawdzenie czy kom ma Tag
                                ' If the instance is of another type, TryCast yields Nothing and
                                ' the call throws. The Catch below logs that.
                                TryCast(TaskPanePptConnectionInfo.TaskPaneInstance, TaskPanePptConnectionInfo).UpdateConnectionInfo()
                            Else
                                HidePptTP(True)
                            End If
                            ' Released in the branch and then set to Nothing, so the Finally block
                            ' receives Nothing for these two.
                            VELBENO_COM.Release(TAG)
                            TAG = Nothing
                            VELBENO_COM.Release(SHP)
                            SHP = Nothing
                        End If
                    Else
                        HidePptTP(True)
                    End If
                End If
            Catch ex As Exception
                Log.Error(ex, "Error in PPT selection change event")
            Finally
                VELBENO_COM.Release(TAG)
                VELBENO_COM.Release(SHP)
                VELBENO_COM.Release(RNG)
                VELBENO_COM.Release(SEL)
                VELBENO_COM.Release(WND)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Keeps at most one library form alive. A form that was closed and disposed is replaced by a
    ''' new modeless instance, and an open one is brought forward.
    ''' </summary>
    Private Sub AdxRBtnLibraryPPT_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnLibraryPPT.OnClick
        Log.InfoExtended("BEG")
        If AddinModule.isWorking Then
            Try
                If FrmLibraryPowerPointInstance Is Nothing OrElse FrmLibraryPowerPointInstance.IsDisposed = True Then
                    FrmLibraryPowerPointInstance = New FrmLibraryPowerPoint
                    FrmLibraryPowerPointInstance.Show()
                Else
                    FrmLibraryPowerPointInstance.BringToFront()
                    FrmLibraryPowerPointInstance.Focus()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error showing ppt library")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub



    ''' <summary>
    ''' Pressed already holds the state after the click. Turning the option on asks for
    ''' confirmation, and answering No reverts the checkbox without touching the setting. Turning it
    ''' off saves False without asking.
    ''' </summary>
    Private Sub AdxRCheckAutoScale_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRCheckAutoScale.OnClick
        If AddinModule.isWorking Then
            Try
                ' The wait cursor is reset in the Finally block, including when the settings save
                ' throws.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                If AdxRCheckAutoScale.Pressed Then
                    Dim result = MsgBox(VELBENO_Language.MsgScaleAutoWarning, vbQuestion + vbYesNo, VELBENO_Language.MsgBoxTITLE)
                    If result = vbYes Then
                        AdxRCheckAutoScale.Pressed = True
                        My.Settings.ChartsAutoScaleBoolean = True
                        My.Settings.Save()
                    Else
                        AdxRCheckAutoScale.Pressed = False
                    End If
                Else
                    My.Settings.ChartsAutoScaleBoolean = False
                    My.Settings.Save()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error in AdxRCheckAutoScale_OnClick event")
                MsgBox(VELBENO_Language.MsgScaleAutoError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
            Finally
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End Try
        End If
    End Sub

    Private Sub AddinModule_AddinInitialize(sender As Object, e As EventArgs) Handles Me.AddinInitialize

    End Sub

    ''' <summary>
    ''' Auto-scaling on recalculation is throttled by AutoScaleStopwatch. It runs only when at least
    ''' 1000 ms have passed since the last run.
    ''' </summary>
    Private Sub AdxExcelAppEvents1_SheetCalculate(sender As Object, hostObj As Object) Handles AdxExcelAppEvents1.SheetCalculate
        If AddinModule.isWorking Then
            Try
                ' Auto-scaling is skipped while VELBENO_Language.isSpecialProcedureOn is set.
                If VELBENO_Language.isSpecialProcedureOn = False Then
                    If My.Settings.ChartsAutoScaleBoolean = True Then
                        ' Example: calculations at 300 ms and 800 ms after the last restart are
                        ' skipped, and one at 1200 ms runs and restarts the stopwatch.
                        If AutoScaleStopwatch.ElapsedMilliseconds >= 1000 Then
                            ' The performance-boost object is disposed at End Using even if
                            ' scaling throws.
                            Using New VELBENO_PerformanceBoost(ExcelApp)
                                ' The inner Try swallows scaling errors, so the stopwatch restart
                                ' below still happens after a failed run.
                                Try
                                    VELBENO_ChartsMisc.VELBENO_Scale.AutoScaleGroupsNEW()
                                Catch ex As Exception
                                    Log.Error("Error during auto scale group in SheetChange event")
                                End Try
                            End Using
                            AutoScaleStopwatch.Restart()
                        End If
                    End If
                End If

            Catch ex As Exception
                Log.Error(ex, "Error in SheetCalculate event")
            End Try
        End If
    End Sub

    Private Sub AdxExcelAppEvents1_WorkbookOpen(sender As Object, hostObj As Object) Handles AdxExcelAppEvents1.WorkbookOpen

    End Sub

    ''' <summary>
    ''' Pivot names are checked on every workbook activation. The isWorking test sits inside the Try
    ''' here, so nothing escapes the handler.
    ''' </summary>
    Private Sub AdxExcelAppEvents1_WorkbookActivate(sender As Object, hostObj As Object) Handles AdxExcelAppEvents1.WorkbookActivate
        Try
            If AddinModule.isWorking Then
                CheckPivotNamesAndUpdate()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in AdxExcelAppEvents1_WorkbookActivate event")
        End Try
    End Sub

    ''' <summary>
    ''' Sheet and pivot arrive as Object, so their Name properties are read late-bound.
    ''' </summary>
    Private Sub AdxExcelAppEvents1_SheetPivotTableUpdate(sender As Object, sheet As Object, pivot As Object) Handles AdxExcelAppEvents1.SheetPivotTableUpdate
        'if previously existing pivot has been renamed to old name then plus new instance already created, then there is no problem with tables looking for that name
        Try
            If AddinModule.isWorking Then

                Using New VELBENO_PerformanceBoost(ExcelApp)
                    Try
                        Try
                            ' Pivot names are reconciled before the data update, which then looks
                            ' up the pivot by the sheet and pivot names from this event.
                            CheckPivotNamesAndUpdate()
                            VELBENO_DataConnector.AutoUpdateFromPivotData(sheet.Name, pivot.Name)
                        Catch ex As Exception
                            ' A failure in either call is logged here. Because of this, the
                            ' Finally release still runs inside the performance-boost scope.
                            Log.Error(ex, "Error in pt update event")
                        End Try
                    Finally
                        ' The event's sheet and pivot COM arguments are released here, on both
                        ' success and failure, before VELBENO_COM.Clean runs.
                        VELBENO_COM.Release(sheet)
                        VELBENO_COM.Release(pivot)
                        VELBENO_COM.Clean()
                    End Try
                End Using
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in AdxExcelAppEvents1_SheetPivotTableUpdate event")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the documentation web address through the shell without the isWorking check. A failure
    ''' to launch is only logged.
    ''' </summary>
    Private Sub AdxRBtnContactSupport_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnContactSupport.OnClick
        Log.InfoExtended("BEG")

        Try
            Process.Start("https://www.pelrezo.example/documentation")
        Catch ex As Exception
            Log.Error(ex, "Error in AdxRBtnContactSupport_OnClick event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub AdxExcelAppEvents1_SheetActivate(sender As Object, hostObj As Object) Handles AdxExcelAppEvents1.SheetActivate

    End Sub

    Private Sub AdxExcelAppEvents1_SheetDeactivate(sender As Object, hostObj As Object) Handles AdxExcelAppEvents1.SheetDeactivate

    End Sub

    Private Sub AdxExcelAppEvents1_SheetSelectionChange(sender As Object, sheet As Object, range As Object) Handles AdxExcelAppEvents1.SheetSelectionChange

    End Sub

    ''' <summary>
    ''' This handler and the numbered ones below have no Handles clause in this class.
    ''' </summary>
    Private Sub AdxRibbonButton2_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)

    End Sub

    Private Sub AdxRibbonButton7_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        ' CInt throws on empty or non-numeric input, which includes a cancelled InputBox, and
        ' nothing here catches it. Button7 differs from Button12 only by passing True as the first
        ' argument.
        VELBENO_Formatting.FormatPoint(True, CInt(InputBox("ID punktu")), 0, "", "POINT", 1, False, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton12_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        ' Buttons 12 to 15 pass False with 1, 2, 3 and 4 as the sixth argument. Otherwise the
        ' calls are the same.
        VELBENO_Formatting.FormatPoint(False, CInt(InputBox("ID punktu")), 0, "", "POINT", 1, False, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton13_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        VELBENO_Formatting.FormatPoint(False, CInt(InputBox("ID punktu")), 0, "", "POINT", 2, False, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton14_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        VELBENO_Formatting.FormatPoint(False, CInt(InputBox("ID punktu")), 0, "", "POINT", 3, False, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton15_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        VELBENO_Formatting.FormatPoint(False, CInt(InputBox("ID punktu")), 0, "", "POINT", 4, False, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton16_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        ' Differs from Buttons 12 to 15 by passing 0 as the sixth argument and True as the
        ' seventh.
        VELBENO_Formatting.FormatPoint(False, CInt(InputBox("ID punktu")), 0, "", "POINT", 0, True, 3, True, Nothing, False)
    End Sub

    Private Sub AdxRibbonButton17_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean)
        Dim testForm As New TestControlWinform
        ' ShowDialog opens the test form modally and blocks this handler until it closes.
        testForm.ShowDialog()
    End Sub

End Class
