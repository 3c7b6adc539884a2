' Routes the add-in's keyboard shortcuts, a PowerPoint command-bar event and one ribbon button to
' the add-in's task panes, dialogs, exports and comment tools. Every handler does nothing unless
' the shared isWorking flag is set. Each shortcut handler catches and logs its own exceptions, so
' a failing action stops at that handler. When PowerPoint updates its command bars, the current
' selection is checked, and the connection info pane is hidden unless shapes are selected. COM
' objects taken from PowerPoint are released in a Finally block.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports PelreZo.VELBENO_ChartsMisc

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region " Shortcuts "
    ' delegate: show general formating tab of PelreZo task pane
    Private Sub AdxKeyboardShortcut163_Action(sender As Object) Handles AdxKeyboardShortcut163.Action
        ' BEG is logged before the isWorking check, but END only inside it, so a BEG with no
        ' matching END means the shortcut arrived while the add-in was not working. The same
        ' pattern repeats in every shortcut handler below.
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The second argument is False here and for the labels and variance line panes;
                ' only the variance line edit shortcut passes True.
                VELBENOTaskPaneShow(TaskPaneGeneral, False)
            Catch ex As Exception
                Log.Error(ex, "Error in shortcut - showing formatting task pane")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: show labels tab of PelreZo task pane
    Private Sub AdxKeyboardShortcut164_Action(sender As Object) Handles AdxKeyboardShortcut164.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENOTaskPaneShow(TaskPaneDataLabels, False)
            Catch ex As Exception
                Log.Error(ex, "Error in shortcut - showing labels task pane")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: show variance line tab of PelreZo task pane
    Private Sub AdxKeyboardShortcut165_Action(sender As Object) Handles AdxKeyboardShortcut165.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENOTaskPaneShow(TaskPaneVarianceLine, False)
            Catch ex As Exception
                Log.Error(ex, "Error in shortcut - showing var line add task pane")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: show variance line edit
    Private Sub AdxKeyboardShortcut166_Action(sender As Object) Handles AdxKeyboardShortcut166.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENOTaskPaneShow(TaskPaneVarianceLineEdit, True)
            Catch ex As Exception
                Log.Error(ex, "Error in shortcut - showing var line edit task pane")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: start table creator
    Private Sub AdxKeyboardShortcut167_Action(sender As Object) Handles AdxKeyboardShortcut167.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' initiation of table creator dialog
                Dim addTabForm As New PelreZo.FrmTableCreator
                ' ShowDialog is modal, so this handler and its END log entry wait until the table
                ' creator form is closed.
                addTabForm.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error white showing table creator form - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: export pdf 
    Private Sub AdxKeyboardShortcut168_Action(sender As Object) Handles AdxKeyboardShortcut168.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' PDF export and image export differ only in which VELBENO_Exports routine is
                ' called; each handler logs a failure with its own message.
                VELBENO_Exports.Export_as_PDF()
            Catch ex As Exception
                Log.Error(ex, "Error while exporting as PDF - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: export image
    Private Sub AdxKeyboardShortcut169_Action(sender As Object) Handles AdxKeyboardShortcut169.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Exports.Export_as_Image()
            Catch ex As Exception
                Log.Error(ex, "Error while exporting as image - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: ppt basic export
    Private Sub AdxKeyboardShortcut170_Action(sender As Object) Handles AdxKeyboardShortcut170.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The only difference between this shortcut and shortcut 171 is this Boolean
                ' argument: False for the simple image export, True for the linked one.
                VELBENO_PPT.ExportAsImage(False)
            Catch ex As Exception
                Log.Error(ex, "Error while exporting to PPT as simple image - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: ppt linked export
    Private Sub AdxKeyboardShortcut171_Action(sender As Object) Handles AdxKeyboardShortcut171.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_PPT.ExportAsImage(True)
            Catch ex As Exception
                Log.Error(ex, "Error while exporting to PPT as linked image - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: ppt remove links
    Private Sub AdxKeyboardShortcut182_Action(sender As Object) Handles AdxKeyboardShortcut182.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_PPT.RemovePPTLinks()
            Catch ex As Exception
                Log.Error(ex, "Error in AdxKeyboardShortcut182_Action event")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    ' ------- Comments can be added to the graphs ---------
    ' delegate: add comment 
    Private Sub AdxKeyboardShortcut172_Action(sender As Object) Handles AdxKeyboardShortcut172.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The string key selects the kind of comment visual to add. "COMMENT", "NUMBER"
                ' and "MARKING" are passed as literals by the three shortcuts, so they must match
                ' exactly what AddComment compares against.
                VELBENO_Comments.AddComment("COMMENT")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment visual - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: add comment number
    Private Sub AdxKeyboardShortcut173_Action(sender As Object) Handles AdxKeyboardShortcut173.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Comments.AddComment("NUMBER")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment number visual - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: add comment marking
    Private Sub AdxKeyboardShortcut174_Action(sender As Object) Handles AdxKeyboardShortcut174.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Comments.AddComment("MARKING")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment marking visual - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: align comment visual left
    Private Sub AdxKeyboardShortcut175_Action(sender As Object) Handles AdxKeyboardShortcut175.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The alignment is chosen by a string key, "LEFT" or "TOP", in the same way as the
                ' comment kinds above.
                VELBENO_Comments.Align("LEFT")
            Catch ex As Exception
                Log.Error(ex, "Error while aligning comment visuals to left - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: align comment visual top
    Private Sub AdxKeyboardShortcut176_Action(sender As Object) Handles AdxKeyboardShortcut176.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Comments.Align("TOP")
            Catch ex As Exception
                Log.Error(ex, "Error while aligning comment visuals to top - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
    ' delegate: show library taskpane
    Private Sub AdxKeyboardShortcut177_Action(sender As Object) Handles AdxKeyboardShortcut177.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' first hide all other taskpanes
                HideTP()
                ' The order matters here: HideTP runs first, then the library visibility flag is
                ' set, then the chart start pane is hidden if it is open.
                VELBENO_Language.TaskPaneVisibility = True
                ' AndAlso short-circuits, so TaskPaneInstance is read only when the pane is
                ' enabled, and Visible is read only when an instance exists. This avoids a null
                ' reference before the pane is first created.
                If TaskPaneChartStart.Enabled AndAlso TaskPaneChartStart.TaskPaneInstance IsNot Nothing AndAlso TaskPaneChartStart.TaskPaneInstance.Visible Then TaskPaneChartStart.TaskPaneInstance.Hide()
            Catch ex As Exception
                Log.Error(ex, "Error showing library task pane - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub
#End Region

#Region " PPT Events "
    ' Detect selection changed
    Private Sub AdxPowerPointAppEvents1_CommandBarsUpdate(sender As Object, e As EventArgs) Handles AdxPowerPointAppEvents1.CommandBarsUpdate
        ' This event can fire often, so the handler only passes work on when isWorking is set. The
        ' Try block keeps any failure in the selection check from leaving the event handler.
        Try
            If isWorking Then
                CheckPPTSelection()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while processing command bars PPT event")
        End Try
    End Sub
    ' process ppt selection change check and switch
    Private Sub CheckPPTSelection()
        If isWorking Then
            ' Both variables start as Nothing so the Finally block has a defined value to pass to
            ' Release even if an earlier step throws.
            Dim PPTWin As DocumentWindow = Nothing
            Dim PPTSel As Selection = Nothing
            Try
                PPTWin = PowerPointApp.ActiveWindow
                PPTSel = PPTWin.Selection
                ' For example, text selected in a placeholder or a slide selected in the thumbnail
                ' pane gives a type other than shapes, so the pane is hidden. A shapes selection
                ' leaves the panes as they are and does not show any of them.
                If PPTSel.Type <> PpSelectionType.ppSelectionShapes Then
                    ' not shapes - switch connection info taskpane off, leave refresh taskpane
                    HidePptTP(True)
                End If
            Catch ex As Exception
                Log.Error(ex, "Error in check selection PPT event")
            Finally
                ' The objects are released in reverse order of acquisition: the selection first,
                ' then the window it came from.
                VELBENO_COM.Release(PPTSel)
                VELBENO_COM.Release(PPTWin)
            End Try
        End If
    End Sub
    ' hide all PPT connecter taskpanes
    Private Sub HidePptTP(LeaveRefreshTP As Boolean)
        If isWorking Then
            Try
                ' The PPT visibility flag is cleared in both branches, whichever panes are hidden
                ' afterwards.
                VELBENO_Language.TaskPaneVisibilityPPT = False
                If LeaveRefreshTP Then
                    ' With LeaveRefreshTP True, only the connection info pane is hidden, and the
                    ' refresh pane keeps its state.
                    If TaskPanePptConnectionInfo.Enabled AndAlso TaskPanePptConnectionInfo.TaskPaneInstance IsNot Nothing AndAlso TaskPanePptConnectionInfo.TaskPaneInstance.Visible Then TaskPanePptConnectionInfo.TaskPaneInstance.Hide()
                Else
                    If TaskPanePptConnectionInfo.Enabled AndAlso TaskPanePptConnectionInfo.TaskPaneInstance IsNot Nothing AndAlso TaskPanePptConnectionInfo.TaskPaneInstance.Visible Then TaskPanePptConnectionInfo.TaskPaneInstance.Hide()
                    ' The refresh pane is hidden only when LeaveRefreshTP is False. The only call
                    ' in this file passes True, so this branch is reached only from callers
                    ' elsewhere.
                    If TaskPanePptManagerRefresh.Enabled AndAlso TaskPanePptManagerRefresh.TaskPaneInstance IsNot Nothing AndAlso TaskPanePptManagerRefresh.TaskPaneInstance.Visible Then TaskPanePptManagerRefresh.TaskPaneInstance.Hide()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error while closing PPT taskpanes")
            End Try
        End If
    End Sub
#End Region

#Region "Ribbon"
    ' open link button
    Private Sub AdxRBtnSourceOpen_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRBtnSourceOpen.OnClick
        Log.InfoExtended("BEG")
        If isWorking Then
            ' Unlike the shortcut handlers, this call has no Try block, so any exception from
            ' OpenSourceFile leaves this handler without the END log entry.
            OpenSourceFile(False, Nothing)
            Log.InfoExtended("END")
        End If
    End Sub
#End Region

End Class
