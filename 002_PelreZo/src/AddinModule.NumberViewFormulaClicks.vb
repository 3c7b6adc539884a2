Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows.Threading
Imports ObroVik.MSO
Imports ObroVik.XL
Imports AddinManaged
Imports Microsoft.Win32
Imports NLog
Imports QlmLicenseLib

Imports Excel = Microsoft.Office.Interop.Excel
Imports Application = Microsoft.Office.Interop.Excel.Application

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "Variables"

#End Region

#Region "Ribbon Events"

#Region "Button Events - Formula"

    'Left
    Private Sub AdxRBtnIndentationLeft_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnIndentationLeft.OnClick
        ' Every handler has the same shape: check isWorking, log BEG, make one
        ' VELBENO_Productivity call inside Try, then log END. Keep this shape when adding a
        ' button so that log entries stay paired per click.
        If isWorking Then
            ' Nothing is read from sender, control or pressed in any handler here, so each
            ' button's behaviour depends only on the method its Handles clause wires it to.
            Log.InfoExtended("BEG")

            ' The Catch takes every exception, so nothing thrown by the called method escapes this
            ' ribbon callback. The error is only logged, and the click just ends.
            Try
                ' The call takes no arguments, so whatever it acts on is chosen inside INDENTATION
                ' and not passed in from this handler.
                VELBENO_Productivity.INDENTATION.Left()
            Catch ex As Exception
                ' The exception object goes to Log.Error together with the message, so the entry
                ' can carry the exception's details as well as naming the button that failed.
                Log.Error(ex, "Error inside indentation left button")
            End Try

            ' END sits outside the Try, so it is written after a success and after a caught error
            ' alike. An Error entry between BEG and END marks the click that failed.
            Log.InfoExtended("END")
        End If
    End Sub

    'Right
    Private Sub AdxRBtnIndentationRight_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnIndentationRight.OnClick
        ' When isWorking is False the whole body is skipped. No call is made and no BEG or END
        ' entry is written, so the click leaves no trace in the log.
        If isWorking Then
            ' BEG is written before the Try, so it appears even when the called method fails at
            ' once.
            Log.InfoExtended("BEG")

            Try
                ' Mirrors the Left handler. Only the INDENTATION method called and the error text
                ' differ.
                VELBENO_Productivity.INDENTATION.Right()
            Catch ex As Exception
                ' Every handler writes the same BEG and END text, so this message is what
                ' identifies the failing button in the log.
                Log.Error(ex, "Error inside indentation right button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Footnotes"

    'Insert
    Private Sub AdxRBtnFootnotesInsert_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFootnotesInsert.OnClick
        ' Same gate, logging and catch-all as the indentation handlers. Only the called method and
        ' the error text differ.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Insert_Cycle is the only footnote method here named as a cycle. Each click calls
                ' it in exactly the same way, so any difference from one click to the next comes
                ' from state outside this class.
                VELBENO_Productivity.FOOTNOTES.Insert_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes insert button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Delete
    Private Sub AdxRBtnFootnotesDelete_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFootnotesDelete.OnClick
        ' Delete, Show and Hide follow the same gate and logging as Insert. Only the FOOTNOTES
        ' method and the message change.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.FOOTNOTES.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes delete button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Show All
    Private Sub AdxRBtnFootnotesShow_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFootnotesShow.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.FOOTNOTES.Show()
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes show button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Hide All
    Private Sub AdxRBtnFootnotesHide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFootnotesHide.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Show and Hide are wired to separate buttons and separate methods. This class
                ' keeps no flag recording which of the two ran last.
                VELBENO_Productivity.FOOTNOTES.Hide()
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes hide button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Decimals"

    'Add
    Private Sub AdxRBtnDecimalsAdd_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnDecimalsAdd.OnClick
        ' Each of the four decimals buttons maps to one DECIMALS method with no argument. How many
        ' places are added, removed or shifted per click is therefore set by that method, not
        ' here.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.DECIMALS.Add()
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals add button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Remove
    Private Sub AdxRBtnRemove_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRemove.OnClick
        ' This handler and its control are named AdxRBtnRemove, without the Decimals part used for
        ' Add. The Handles clause is what binds the method to the ribbon button, so renaming the
        ' control means updating that clause too.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.DECIMALS.Remove()
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals remove button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Shift Right
    Private Sub AdxRBtnShiftRight_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnShiftRight.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Shift_Right and Shift_Left are opposite calls on the same DECIMALS member, and
                ' this class holds no state between them.
                VELBENO_Productivity.DECIMALS.Shift_Right()
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals shift right button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Shift Left
    Private Sub AdxRBtnShiftLeft_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnShiftLeft.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.DECIMALS.Shift_Left()
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals shift left button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Number Formats"

    'General
    Private Sub AdxRBtnNFormGeneral_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormGeneral.OnClick
        ' Seven number-format buttons follow. Each calls one NUMBER_FORMATS cycle method and
        ' differs from the others only in that method and its log message.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' The handler passes nothing to the Cycle method and keeps no state of its own.
                ' Any position within a cycle is held outside this class, so each click looks the
                ' same from here.
                VELBENO_Productivity.NUMBER_FORMATS.General_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats general cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Currency
    Private Sub AdxRBtnNFormCurrency_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormCurrency.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' No format text is passed from here, so any formats Currency_Cycle applies come
                ' from NUMBER_FORMATS itself.
                VELBENO_Productivity.NUMBER_FORMATS.Currency_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats currency cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Percent
    Private Sub AdxRBtnNFormPercentage_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormPercentage.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NUMBER_FORMATS.Percent_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats percent cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Multiple
    Private Sub AdxRBtnNFormMultiple_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormMultiple.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NUMBER_FORMATS.Multiple_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats multiple cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Date
    Private Sub AdxRBtnNFormDate_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormDate.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Date_Cycle is called like the other cycles. The handler does not inspect any
                ' cell before making the call.
                VELBENO_Productivity.NUMBER_FORMATS.Date_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats date cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Ratio
    Private Sub AdxRBtnNFormRatio_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormRatio.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NUMBER_FORMATS.Ratio_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats ratio cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Custom
    Private Sub AdxRBtnNFormCustom_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNFormCustom.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Custom_Cycle takes no argument either, so no user setting is read for it. The
                ' iferror handler below is different: it reads My.Settings first.
                VELBENO_Productivity.NUMBER_FORMATS.Custom_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats custom cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - View"

    'Zoom In
    Private Sub AdxRBtnViewZoomIn_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewZoomIn.OnClick
        ' ZoomIn and ZoomOut are separate buttons. The handler passes no step size, so any zoom
        ' amount or limit is handled inside VIEW.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.VIEW.ZoomIn()
            Catch ex As Exception
                Log.Error(ex, "Error inside zoom in button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Zoom Out
    Private Sub AdxRBtnViewZoomOut_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewZoomOut.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.VIEW.ZoomOut()
            Catch ex As Exception
                Log.Error(ex, "Error inside zoom out button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Gridlines
    Private Sub AdxRBtnViewGridlines_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewGridlines.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Gridlines_Cycle is called without arguments, like the freeze and split cycles
                ' further down. The handler therefore cannot tell which state the sheet will end
                ' up in.
                VELBENO_Productivity.VIEW.Gridlines_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside gridlines button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Maximize View
    Private Sub AdxRBtnViewMaximizeView_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewMaximizeView.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Maximize_View and Reset_View are two separate calls, and nothing in this class
                ' stores the view before Maximize_View runs.
                VELBENO_Productivity.VIEW.Maximize_View()
            Catch ex As Exception
                Log.Error(ex, "Error inside maximize view button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Reset View
    Private Sub AdxRBtnViewResetView_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewResetView.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.VIEW.Reset_View()
            Catch ex As Exception
                Log.Error(ex, "Error inside maximize view button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Freeze Panes
    Private Sub AdxRBtnViewFreezeCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewFreezeCycle.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' The handler gives Freeze_Unfreeze_Panes_Cycle no position, so any choice of
                ' where panes freeze is made inside VIEW.
                VELBENO_Productivity.VIEW.Freeze_Unfreeze_Panes_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside freeze panes button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Split
    Private Sub AdxRBtnViewSplitCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnViewSplitCycle.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Split_Unsplit_Cycle likewise gets no position from the handler.
                VELBENO_Productivity.VIEW.Split_Unsplit_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside split/unsplit button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Fast Fill"

    'Right
    Private Sub AdxRBtnFastFillRight_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFastFillRight.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Right and Down are the only two fast fill directions wired in this file. Each
                ' has its own button and method.
                VELBENO_Productivity.FAST_FILL.Right()
            Catch ex As Exception
                Log.Error(ex, "Error inside fast fill right button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Down
    Private Sub AdxRBtnFastFillDown_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFastFillDown.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.FAST_FILL.Down()
            Catch ex As Exception
                Log.Error(ex, "Error inside fast fill down button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Formula Audit"

    'Show Precedents
    Private Sub AdxRBtnFormulasAuditShowPrecedents_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasAuditShowPrecedents.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' The three audit buttons are independent. This class never calls Clear_Arrows
                ' before showing precedents or dependents.
                VELBENO_Productivity.FORMULA_AUDIT.Show_All_Precedents()
            Catch ex As Exception
                Log.Error(ex, "Error inside show precedents button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Show Dependents
    Private Sub AdxRBtnFormulasAuditShowDependents_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasAuditShowDependents.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.FORMULA_AUDIT.Show_All_Dependents()
            Catch ex As Exception
                Log.Error(ex, "Error inside show dependents button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Clear Arrows
    Private Sub AdxRBtnFormulasAuditClearArrows_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasAuditClearArrows.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Clear_Arrows can be clicked whichever show button ran before, since this class
                ' tracks no audit state.
                VELBENO_Productivity.FORMULA_AUDIT.Clear_Arrows()
            Catch ex As Exception
                Log.Error(ex, "Error inside clear arrows button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Modify Formulas"

    'Wrap iferror Button
    Private Sub AdxRBtnFormulasWrapError_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasWrapError.OnClick
        ' Unlike the other handlers, this one reads user settings before calling into
        ' VELBENO_Productivity. That read is inside the Try, so a failure while reading settings
        ' is logged like any other error.
        If isWorking Then
            ' BEG is logged before the settings are read, so a failure while reading them still
            ' falls between BEG and END.
            Log.InfoExtended("BEG")

            Try

                ' Only "EMPTY", "ZERO" or "CUSTOM" is ever passed on. IfError_Wrap receives the
                ' string exactly as written here, so changing a spelling changes what it receives.
                Dim type As String

                ' The settings are read on every click, so a changed option applies from the next
                ' click. The order of the checks sets precedence: if both the Empty and the Zero
                ' settings are True, EMPTY wins.
                If My.Settings.ToolsOthersIfErrorEmpty = True Then       '""
                    ' Once this branch is taken the ElseIf is not evaluated, so
                    ' ToolsOthersIfErrorZero is not read at all on that click.
                    type = "EMPTY"
                ElseIf My.Settings.ToolsOthersIfErrorZero = True Then    '0
                    ' Example: Empty False and Zero True gives ZERO. Empty False and Zero False
                    ' falls through to CUSTOM below.
                    type = "ZERO"
                Else
                    ' Reached whenever neither of the two flags is True. CUSTOM is therefore the
                    ' fallback, not a separately checked setting.
                    type = "CUSTOM"
                End If

                ' One of the three branches above always assigns type, so it is never Nothing
                ' here.
                VELBENO_Productivity.MODIFY_FORMULAS.IfError_Wrap(type)
            Catch ex As Exception
                ' A failure from My.Settings and a failure from IfError_Wrap both land here with
                ' the same message. The log text alone does not say which step failed, but the
                ' exception's stack does.
                Log.Error(ex, "Error inside iferror wrap button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Anchor Formulas
    Private Sub AdxRBtnFormulasAnchor_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasAnchor.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Anchor_Formulas is called with no value, like the other formula buttons below.
                ' Only the iferror button passes anything in.
                VELBENO_Productivity.MODIFY_FORMULAS.Anchor_Formulas()
            Catch ex As Exception
                Log.Error(ex, "Error inside anchor formula button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Comment Cell
    Private Sub AdxRBtnFormulasCommentCell_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasCommentCell.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Comment_Cell belongs to MODIFY_FORMULAS, not NOTES, so this button and the notes
                ' buttons further down take different paths out of this class.
                VELBENO_Productivity.MODIFY_FORMULAS.Comment_Cell()
            Catch ex As Exception
                Log.Error(ex, "Error inside comment cell button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Clean Cell
    Private Sub AdxRBtnFormulasCleanCell_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasCleanCell.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' The button is named CleanCell but calls Clean_Cells. The plural is the name to
                ' search for when tracing it.
                VELBENO_Productivity.MODIFY_FORMULAS.Clean_Cells()
            Catch ex As Exception
                Log.Error(ex, "Error inside clean cell button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Flip Sign
    Private Sub AdxRBtnFormulasFlipSign_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasFlipSign.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Flip_Sign gets no argument from the handler, so every decision about which cells
                ' change is made in MODIFY_FORMULAS.
                VELBENO_Productivity.MODIFY_FORMULAS.Flip_Sign()
            Catch ex As Exception
                Log.Error(ex, "Error inside flip sign button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'UnApply Names
    Private Sub AdxRBtnFormulasUnapplyNames_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFormulasUnapplyNames.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.MODIFY_FORMULAS.UnApply_Names()
            Catch ex As Exception
                ' The log message spells this action as unapply names, which is the form to search
                ' for in the log.
                Log.Error(ex, "Error inside unapply names button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#Region "Button Events - Notes"

    'Add
    Private Sub AdxRBtnNotesAdd_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNotesAdd.OnClick
        ' The four notes buttons call NOTES methods with no arguments and share the same gate and
        ' catch-all as every other handler in this file.
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NOTES.Add()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes add button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Delete
    Private Sub AdxRBtnNotesDelete_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNotesDelete.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NOTES.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes delete button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Delete Empty
    Private Sub AdxRBtnNotesDeleteEmpty_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNotesDeleteEmpty.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' Delete_Empty is a separate method from Delete, and the two buttons share no
                ' setting or flag in this class.
                VELBENO_Productivity.NOTES.Delete_Empty()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes delete empty button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    'Apply Formatting
    Private Sub AdxRBtnNotesApplyFormatting_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnNotesApplyFormatting.OnClick
        If isWorking Then
            Log.InfoExtended("BEG")

            Try
                ' The button is labelled Apply Formatting but calls Format, and its error text
                ' says notes format.
                VELBENO_Productivity.NOTES.Format()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes format button")
            End Try

            ' END is still the last entry for the click when Format threw, because the Catch
            ' completes normally.
            Log.InfoExtended("END")
        End If
    End Sub

#End Region

#End Region

End Class
