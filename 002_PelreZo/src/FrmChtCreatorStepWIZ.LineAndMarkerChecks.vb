' Keeps the line and marker input controls of the chart wizard in step with their enabling
' checkboxes, using a two-digit suffix to tie each checkbox to the controls it governs. Each
' CheckLineNN handler switches a whole group on or off: the text box, the line-format combo, the
' add and cancel buttons, and the marker checkbox with the same suffix. Each CheckMarkersNN
' handler switches only the marker-format combo with its suffix. The two kinds form a chain:
' unchecking a line checkbox forces its marker checkbox off, which raises the marker handler
' before the line handler finishes. Unchecking also clears entered text and combo text, so a later
' re-check starts from empty inputs. Every handler logs and swallows any exception, so a failure
' keeps whatever had been set before it.
Imports System.Windows.Forms
Imports ObroVik.XL
Imports Microsoft.Office.Interop.Excel
Imports TreeView = System.Windows.Forms.TreeView
Imports TreeNode = System.Windows.Forms.TreeNode
Imports Microsoft.Office.Core
Imports QlmLicenseLib

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    'EVENT HANDLERS
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 32 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine32.CheckedChanged
        ' Runs whenever Checked changes, from a click or from code setting the property. The whole
        ' body is in one Try, so a failing assignment is logged here and does not escape the
        ' event.
        Try
            ' The checked branch enables five controls but leaves CbxFormatMarkers32 alone; that
            ' combo is enabled only once CheckMarkers32 itself becomes checked.
            If CheckLine32.Checked Then
                TxtLine32.Enabled = True
                CbxFormatLine32.Enabled = True
                BtnLineAdd32.Enabled = True
                BtnLineCancel32.Enabled = True
                ' Enabling the marker checkbox does not change its Checked value. After an earlier
                ' uncheck it is False, so the marker combo stays disabled until the user ticks it.
                CheckMarkers32.Enabled = True
            Else
                ' Trace: with CheckMarkers32 ticked and a marker format shown, unchecking
                ' CheckLine32 leaves six controls disabled, TxtLine32 empty, both combos reset and
                ' CheckMarkers32 unticked.
                TxtLine32.Enabled = False
                ' Clearing the text means a re-check shows an empty box. Nothing in this handler
                ' restores earlier input.
                TxtLine32.Text = ""
                CbxFormatLine32.Enabled = False
                CbxFormatLine32.ResetText()
                BtnLineAdd32.Enabled = False
                BtnLineCancel32.Enabled = False
                ' The checkbox is disabled before it is unticked. Setting Checked from code still
                ' raises CheckedChanged on a disabled checkbox, so the chained marker handler
                ' still runs.
                CheckMarkers32.Enabled = False
                ' If CheckMarkers32 was ticked, this synchronously runs
                ' CheckMarkers32_CheckedChanged, which already disables and resets
                ' CbxFormatMarkers32. If it was already unticked, no event fires, which is why the
                ' next two lines repeat that work here.
                CheckMarkers32.Checked = False
                CbxFormatMarkers32.Enabled = False
                CbxFormatMarkers32.ResetText()
            End If
        Catch ex As Exception
            ' The exception is swallowed. Assignments made before the failing one stay in effect,
            ' and those after it are skipped.
            Log.Error(ex, "Error in CheckLine32_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 33 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine33.CheckedChanged
        Try
            ' Setting Checked to the value it already has raises no event, so this branch runs
            ' only on a real transition.
            If CheckLine33.Checked Then
                TxtLine33.Enabled = True
                CbxFormatLine33.Enabled = True
                BtnLineAdd33.Enabled = True
                BtnLineCancel33.Enabled = True
                ' The marker checkbox becomes clickable, but its combo keeps its current disabled
                ' state until CheckMarkers33 changes.
                CheckMarkers33.Enabled = True
            Else
                TxtLine33.Enabled = False
                ' The typed line text is discarded on uncheck rather than just hidden.
                TxtLine33.Text = ""
                CbxFormatLine33.Enabled = False
                CbxFormatLine33.ResetText()
                BtnLineAdd33.Enabled = False
                BtnLineCancel33.Enabled = False
                CheckMarkers33.Enabled = False
                ' This can re-enter the class through CheckMarkers33_CheckedChanged before the
                ' following lines run; that handler only touches CbxFormatMarkers33, so the order
                ' causes no conflict.
                CheckMarkers33.Checked = False
                ' Repeated here so the combo ends disabled and reset even when CheckMarkers33 was
                ' already unticked and no event fired.
                CbxFormatMarkers33.Enabled = False
                CbxFormatMarkers33.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine33_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 34 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine34.CheckedChanged
        Try
            ' The same pattern applies to suffix 34. Checked enables TxtLine34, CbxFormatLine34,
            ' both buttons and CheckMarkers34.
            If CheckLine34.Checked Then
                TxtLine34.Enabled = True
                CbxFormatLine34.Enabled = True
                BtnLineAdd34.Enabled = True
                BtnLineCancel34.Enabled = True
                CheckMarkers34.Enabled = True
            Else
                TxtLine34.Enabled = False
                TxtLine34.Text = ""
                CbxFormatLine34.Enabled = False
                ' ResetText returns the combo's Text to its default, so no previously chosen line
                ' format stays visible while the group is off.
                CbxFormatLine34.ResetText()
                BtnLineAdd34.Enabled = False
                BtnLineCancel34.Enabled = False
                CheckMarkers34.Enabled = False
                ' Unticking here keeps the marker state from outliving its line: after a re-check
                ' of CheckLine34, markers start off.
                CheckMarkers34.Checked = False
                CbxFormatMarkers34.Enabled = False
                CbxFormatMarkers34.ResetText()
            End If
        Catch ex As Exception
            ' The log message names the handler, which identifies the suffix that failed.
            Log.Error(ex, "Error in CheckLine34_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 41 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine41.CheckedChanged
        Try
            ' For suffix 41, both branches write every control in the group except
            ' CbxFormatMarkers41, which the checked branch leaves to the marker handler.
            If CheckLine41.Checked Then
                TxtLine41.Enabled = True
                CbxFormatLine41.Enabled = True
                BtnLineAdd41.Enabled = True
                BtnLineCancel41.Enabled = True
                CheckMarkers41.Enabled = True
            Else
                TxtLine41.Enabled = False
                ' Emptied together with the disable, so a disabled box never carries stale text.
                TxtLine41.Text = ""
                CbxFormatLine41.Enabled = False
                CbxFormatLine41.ResetText()
                BtnLineAdd41.Enabled = False
                BtnLineCancel41.Enabled = False
                CheckMarkers41.Enabled = False
                ' If CheckMarkers41 was ticked, CbxFormatMarkers41 is already disabled and reset
                ' by the time the next line runs.
                CheckMarkers41.Checked = False
                CbxFormatMarkers41.Enabled = False
                CbxFormatMarkers41.ResetText()
            End If
        Catch ex As Exception
            ' The form stays open after an error; the checkbox keeps its new Checked value even if
            ' the dependent controls did not follow.
            Log.Error(ex, "Error in CheckLine41_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 42 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine42.CheckedChanged
        Try
            ' Trace for suffix 42: ticking an empty CheckLine42 enables five controls;
            ' CbxFormatMarkers42 stays disabled until CheckMarkers42 is ticked as well.
            If CheckLine42.Checked Then
                TxtLine42.Enabled = True
                CbxFormatLine42.Enabled = True
                BtnLineAdd42.Enabled = True
                BtnLineCancel42.Enabled = True
                CheckMarkers42.Enabled = True
            Else
                TxtLine42.Enabled = False
                TxtLine42.Text = ""
                CbxFormatLine42.Enabled = False
                ' Reset is paired with disabling so the line format has to be chosen again after a
                ' re-check.
                CbxFormatLine42.ResetText()
                BtnLineAdd42.Enabled = False
                BtnLineCancel42.Enabled = False
                CheckMarkers42.Enabled = False
                ' Setting Checked is the step that links the line handler to
                ' CheckMarkers42_CheckedChanged.
                CheckMarkers42.Checked = False
                CbxFormatMarkers42.Enabled = False
                CbxFormatMarkers42.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine42_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 43 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine43.CheckedChanged
        Try
            ' For suffix 43, enabling the two buttons depends only on this checkbox, not on
            ' whether TxtLine43 holds text.
            If CheckLine43.Checked Then
                TxtLine43.Enabled = True
                CbxFormatLine43.Enabled = True
                BtnLineAdd43.Enabled = True
                BtnLineCancel43.Enabled = True
                CheckMarkers43.Enabled = True
            Else
                TxtLine43.Enabled = False
                ' Cleared so the add button, once re-enabled, starts from an empty line entry.
                TxtLine43.Text = ""
                CbxFormatLine43.Enabled = False
                CbxFormatLine43.ResetText()
                BtnLineAdd43.Enabled = False
                BtnLineCancel43.Enabled = False
                CheckMarkers43.Enabled = False
                ' Done after disabling CheckMarkers43, so the user cannot tick it again while the
                ' line group is off.
                CheckMarkers43.Checked = False
                CbxFormatMarkers43.Enabled = False
                CbxFormatMarkers43.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine43_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 44 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine44.CheckedChanged
        Try
            ' For suffix 44, a failure on any one assignment skips the rest of that branch.
            If CheckLine44.Checked Then
                TxtLine44.Enabled = True
                CbxFormatLine44.Enabled = True
                BtnLineAdd44.Enabled = True
                BtnLineCancel44.Enabled = True
                CheckMarkers44.Enabled = True
            Else
                TxtLine44.Enabled = False
                ' The text is cleared before the combos are reset, so an error in a later step
                ' still leaves the box emptied.
                TxtLine44.Text = ""
                CbxFormatLine44.Enabled = False
                CbxFormatLine44.ResetText()
                BtnLineAdd44.Enabled = False
                BtnLineCancel44.Enabled = False
                CheckMarkers44.Enabled = False
                ' The marker handler for suffix 44 runs inside this assignment when the checkbox
                ' was ticked.
                CheckMarkers44.Checked = False
                CbxFormatMarkers44.Enabled = False
                CbxFormatMarkers44.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine44_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 51 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine51_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine51.CheckedChanged
        Try
            ' For suffix 51, the checked branch mirrors the other line handlers and makes the
            ' marker checkbox available without ticking it.
            If CheckLine51.Checked Then
                TxtLine51.Enabled = True
                CbxFormatLine51.Enabled = True
                BtnLineAdd51.Enabled = True
                BtnLineCancel51.Enabled = True
                CheckMarkers51.Enabled = True
            Else
                TxtLine51.Enabled = False
                ' After this the group holds no user input: empty text, reset line combo and,
                ' after the next steps, no markers.
                TxtLine51.Text = ""
                CbxFormatLine51.Enabled = False
                CbxFormatLine51.ResetText()
                BtnLineAdd51.Enabled = False
                BtnLineCancel51.Enabled = False
                CheckMarkers51.Enabled = False
                ' Together with the two lines after it, this ends with CbxFormatMarkers51 disabled
                ' and reset whether or not the chained event fired.
                CheckMarkers51.Checked = False
                CbxFormatMarkers51.Enabled = False
                CbxFormatMarkers51.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine51_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 52 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine52.CheckedChanged
        Try
            ' For suffix 52, nothing here reads TxtLine52 or the combos; the handler changes only
            ' enabled state and cleared values.
            If CheckLine52.Checked Then
                TxtLine52.Enabled = True
                CbxFormatLine52.Enabled = True
                BtnLineAdd52.Enabled = True
                BtnLineCancel52.Enabled = True
                CheckMarkers52.Enabled = True
            Else
                TxtLine52.Enabled = False
                TxtLine52.Text = ""
                CbxFormatLine52.Enabled = False
                ' ResetText leaves the combo's item list in place and only resets its displayed
                ' text.
                CbxFormatLine52.ResetText()
                BtnLineAdd52.Enabled = False
                BtnLineCancel52.Enabled = False
                CheckMarkers52.Enabled = False
                ' A transition from True to False here triggers CheckMarkers52_CheckedChanged; a
                ' False to False assignment does not.
                CheckMarkers52.Checked = False
                CbxFormatMarkers52.Enabled = False
                CbxFormatMarkers52.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine52_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 53 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine53.CheckedChanged
        Try
            ' For suffix 53, checking brings back enabled controls but not their old values, which
            ' the unchecked branch discarded.
            If CheckLine53.Checked Then
                TxtLine53.Enabled = True
                CbxFormatLine53.Enabled = True
                BtnLineAdd53.Enabled = True
                BtnLineCancel53.Enabled = True
                CheckMarkers53.Enabled = True
            Else
                TxtLine53.Enabled = False
                ' Clearing and disabling here keep a disabled line from holding text.
                TxtLine53.Text = ""
                CbxFormatLine53.Enabled = False
                CbxFormatLine53.ResetText()
                BtnLineAdd53.Enabled = False
                BtnLineCancel53.Enabled = False
                CheckMarkers53.Enabled = False
                ' Leaving markers ticked would let the marker combo be enabled again on the next
                ' re-check, ahead of an explicit user choice.
                CheckMarkers53.Checked = False
                CbxFormatMarkers53.Enabled = False
                CbxFormatMarkers53.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine53_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 54 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine54.CheckedChanged
        Try
            ' Trace for suffix 54: toggling CheckLine54 on, off and on again leaves TxtLine54
            ' empty, both combos reset and CheckMarkers54 unticked.
            If CheckLine54.Checked Then
                TxtLine54.Enabled = True
                CbxFormatLine54.Enabled = True
                BtnLineAdd54.Enabled = True
                BtnLineCancel54.Enabled = True
                CheckMarkers54.Enabled = True
            Else
                TxtLine54.Enabled = False
                ' The text is dropped at the moment the line is switched off.
                TxtLine54.Text = ""
                CbxFormatLine54.Enabled = False
                CbxFormatLine54.ResetText()
                BtnLineAdd54.Enabled = False
                BtnLineCancel54.Enabled = False
                CheckMarkers54.Enabled = False
                ' Runs CheckMarkers54_CheckedChanged synchronously when that box was ticked.
                CheckMarkers54.Checked = False
                CbxFormatMarkers54.Enabled = False
                CbxFormatMarkers54.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine54_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 61 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine61_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine61.CheckedChanged
        Try
            ' For suffix 61, the five controls enabled here are exactly the five first disabled in
            ' the other branch.
            If CheckLine61.Checked Then
                TxtLine61.Enabled = True
                CbxFormatLine61.Enabled = True
                BtnLineAdd61.Enabled = True
                BtnLineCancel61.Enabled = True
                CheckMarkers61.Enabled = True
            Else
                TxtLine61.Enabled = False
                ' Emptied together with the disable so stale line text never stays behind a
                ' disabled box.
                TxtLine61.Text = ""
                CbxFormatLine61.Enabled = False
                CbxFormatLine61.ResetText()
                BtnLineAdd61.Enabled = False
                BtnLineCancel61.Enabled = False
                CheckMarkers61.Enabled = False
                ' The marker checkbox is unticked on every uncheck of CheckLine61, so markers
                ' never stay on for a line that is off.
                CheckMarkers61.Checked = False
                CbxFormatMarkers61.Enabled = False
                CbxFormatMarkers61.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine61_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 62 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine62_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine62.CheckedChanged
        Try
            ' For suffix 62, the handler has no return value and raises nothing beyond the chained
            ' CheckedChanged of CheckMarkers62.
            If CheckLine62.Checked Then
                TxtLine62.Enabled = True
                CbxFormatLine62.Enabled = True
                BtnLineAdd62.Enabled = True
                BtnLineCancel62.Enabled = True
                CheckMarkers62.Enabled = True
            Else
                TxtLine62.Enabled = False
                TxtLine62.Text = ""
                CbxFormatLine62.Enabled = False
                ' Both combos in the group are reset, the line combo here and the marker combo
                ' below.
                CbxFormatLine62.ResetText()
                BtnLineAdd62.Enabled = False
                BtnLineCancel62.Enabled = False
                CheckMarkers62.Enabled = False
                ' Where CheckMarkers62 was ticked, its own handler disables the combo, and the
                ' next two lines then repeat that at no cost.
                CheckMarkers62.Checked = False
                CbxFormatMarkers62.Enabled = False
                CbxFormatMarkers62.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine62_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 63 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine63_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine63.CheckedChanged
        Try
            ' For suffix 63, checking enables the group; its controls do not start out holding
            ' data.
            If CheckLine63.Checked Then
                TxtLine63.Enabled = True
                CbxFormatLine63.Enabled = True
                BtnLineAdd63.Enabled = True
                BtnLineCancel63.Enabled = True
                CheckMarkers63.Enabled = True
            Else
                TxtLine63.Enabled = False
                ' Cleared on disable so the group holds no leftover input.
                TxtLine63.Text = ""
                CbxFormatLine63.Enabled = False
                CbxFormatLine63.ResetText()
                BtnLineAdd63.Enabled = False
                BtnLineCancel63.Enabled = False
                CheckMarkers63.Enabled = False
                ' Forces markers off and, when they were on, runs CheckMarkers63_CheckedChanged
                ' before the next line.
                CheckMarkers63.Checked = False
                CbxFormatMarkers63.Enabled = False
                CbxFormatMarkers63.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine63_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Line 64 Checkbox (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckLine64_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine64.CheckedChanged
        Try
            ' For suffix 64, the last of the line handlers, the structure matches the ones above.
            If CheckLine64.Checked Then
                TxtLine64.Enabled = True
                CbxFormatLine64.Enabled = True
                BtnLineAdd64.Enabled = True
                BtnLineCancel64.Enabled = True
                CheckMarkers64.Enabled = True
            Else
                TxtLine64.Enabled = False
                ' Text is discarded rather than kept for a later re-check.
                TxtLine64.Text = ""
                CbxFormatLine64.Enabled = False
                CbxFormatLine64.ResetText()
                BtnLineAdd64.Enabled = False
                BtnLineCancel64.Enabled = False
                CheckMarkers64.Enabled = False
                ' After this line and the two that follow, CbxFormatMarkers64 is disabled and
                ' reset whether or not the event fired.
                CheckMarkers64.Checked = False
                CbxFormatMarkers64.Enabled = False
                CbxFormatMarkers64.ResetText()
            End If
        Catch ex As Exception
            ' The error is logged under this handler's name and not raised further.
            Log.Error(ex, "Error in CheckLine64_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 11 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers11.CheckedChanged
        Try
            ' The marker-format combo is the only control tied to this checkbox; the line controls
            ' with suffix 11 are unaffected.
            If CheckMarkers11.Checked Then
                CbxFormatMarkers11.Enabled = True
            Else
                CbxFormatMarkers11.Enabled = False
                ' Resetting on uncheck means ticking markers again shows no previously chosen
                ' marker format.
                CbxFormatMarkers11.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers11_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 12 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers12.CheckedChanged
        Try
            ' For suffix 12, checking only enables the combo. Its text was reset earlier, so a
            ' format has to be picked again.
            If CheckMarkers12.Checked Then
                CbxFormatMarkers12.Enabled = True
            Else
                CbxFormatMarkers12.Enabled = False
                ' Disable and reset always happen together, so a disabled marker combo never shows
                ' a format.
                CbxFormatMarkers12.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers12_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 13 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers13.CheckedChanged
        Try
            ' For suffix 13, the handler has a single dependent control and no ordering constraint
            ' between its two steps.
            If CheckMarkers13.Checked Then
                CbxFormatMarkers13.Enabled = True
            Else
                CbxFormatMarkers13.Enabled = False
                ' Clears any marker format chosen before the box was unticked.
                CbxFormatMarkers13.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers13_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 14 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers14.CheckedChanged
        Try
            ' For suffix 14, the branch follows the new Checked value directly, so repeated
            ' toggles end in a consistent state.
            If CheckMarkers14.Checked Then
                CbxFormatMarkers14.Enabled = True
            Else
                CbxFormatMarkers14.Enabled = False
                ' After unticking, CbxFormatMarkers14 shows its default text.
                CbxFormatMarkers14.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers14_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 21 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers21.CheckedChanged
        Try
            ' For suffix 21, enabling the combo does not select any item in it.
            If CheckMarkers21.Checked Then
                CbxFormatMarkers21.Enabled = True
            Else
                CbxFormatMarkers21.Enabled = False
                ' Reset so a later re-tick starts with no marker format.
                CbxFormatMarkers21.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers21_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 22 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers22.CheckedChanged
        Try
            ' For suffix 22, the handler runs on every real change of CheckMarkers22.
            If CheckMarkers22.Checked Then
                CbxFormatMarkers22.Enabled = True
            Else
                CbxFormatMarkers22.Enabled = False
                CbxFormatMarkers22.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers22_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 23 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers23.CheckedChanged
        Try
            ' For suffix 23, the same two-state rule applies: ticked enables the combo, unticked
            ' disables and clears it.
            If CheckMarkers23.Checked Then
                CbxFormatMarkers23.Enabled = True
            Else
                CbxFormatMarkers23.Enabled = False
                CbxFormatMarkers23.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers23_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 24 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers24.CheckedChanged
        Try
            ' For suffix 24, any error is logged and the checkbox keeps its new value.
            If CheckMarkers24.Checked Then
                CbxFormatMarkers24.Enabled = True
            Else
                CbxFormatMarkers24.Enabled = False
                CbxFormatMarkers24.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers24_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 31 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers31_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers31.CheckedChanged
        Try
            ' For suffix 31, this handler runs for clicks on CheckMarkers31 and for any code that
            ' sets its Checked property.
            If CheckMarkers31.Checked Then
                CbxFormatMarkers31.Enabled = True
            Else
                CbxFormatMarkers31.Enabled = False
                CbxFormatMarkers31.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers31_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 32 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers32.CheckedChanged
        Try
            ' For suffix 32, this also runs inside CheckLine32_CheckedChanged when that handler
            ' unticks a ticked CheckMarkers32.
            If CheckMarkers32.Checked Then
                CbxFormatMarkers32.Enabled = True
            Else
                CbxFormatMarkers32.Enabled = False
                ' When reached through the line handler, this reset happens before that handler
                ' resets the same combo again.
                CbxFormatMarkers32.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers32_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 33 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers33.CheckedChanged
        Try
            ' For suffix 33, this is reached directly by a click or through
            ' CheckLine33_CheckedChanged when it unticks markers.
            If CheckMarkers33.Checked Then
                CbxFormatMarkers33.Enabled = True
            Else
                CbxFormatMarkers33.Enabled = False
                CbxFormatMarkers33.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers33_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 34 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers34.CheckedChanged
        Try
            ' For suffix 34, ticking is possible only while CheckLine34 is checked, since that
            ' handler controls CheckMarkers34.Enabled.
            If CheckMarkers34.Checked Then
                CbxFormatMarkers34.Enabled = True
            Else
                CbxFormatMarkers34.Enabled = False
                CbxFormatMarkers34.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers34_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 41 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers41.CheckedChanged
        Try
            ' For suffix 41, the combo follows this checkbox; the line handler decides whether the
            ' checkbox can be used at all.
            If CheckMarkers41.Checked Then
                CbxFormatMarkers41.Enabled = True
            Else
                CbxFormatMarkers41.Enabled = False
                CbxFormatMarkers41.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers41_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 42 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers42.CheckedChanged
        Try
            ' For suffix 42, unchecking CheckLine42 makes this run with Checked False when markers
            ' were on.
            If CheckMarkers42.Checked Then
                CbxFormatMarkers42.Enabled = True
            Else
                CbxFormatMarkers42.Enabled = False
                CbxFormatMarkers42.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers42_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 43 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers43.CheckedChanged
        Try
            ' For suffix 43, enabling here does not depend on TxtLine43 or the line format.
            If CheckMarkers43.Checked Then
                CbxFormatMarkers43.Enabled = True
            Else
                CbxFormatMarkers43.Enabled = False
                CbxFormatMarkers43.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers43_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 44 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers44.CheckedChanged
        Try
            ' For suffix 44, this is reached from CheckLine44_CheckedChanged as well as from user
            ' clicks.
            If CheckMarkers44.Checked Then
                CbxFormatMarkers44.Enabled = True
            Else
                CbxFormatMarkers44.Enabled = False
                CbxFormatMarkers44.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers44_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 51 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers51_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers51.CheckedChanged
        Try
            ' For suffix 51, the else branch matches the marker steps the line handler repeats
            ' after unticking.
            If CheckMarkers51.Checked Then
                CbxFormatMarkers51.Enabled = True
            Else
                CbxFormatMarkers51.Enabled = False
                CbxFormatMarkers51.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers51_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 52 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers52.CheckedChanged
        Try
            ' For suffix 52, only CbxFormatMarkers52 changes; the line controls stay as they are.
            If CheckMarkers52.Checked Then
                CbxFormatMarkers52.Enabled = True
            Else
                CbxFormatMarkers52.Enabled = False
                CbxFormatMarkers52.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers52_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 53 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers53.CheckedChanged
        Try
            ' For suffix 53, a tick after a line re-check enables an empty combo.
            If CheckMarkers53.Checked Then
                CbxFormatMarkers53.Enabled = True
            Else
                CbxFormatMarkers53.Enabled = False
                CbxFormatMarkers53.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers53_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 54 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers54.CheckedChanged
        Try
            ' For suffix 54, the handler keeps CbxFormatMarkers54 enabled only while this box is
            ' ticked.
            If CheckMarkers54.Checked Then
                CbxFormatMarkers54.Enabled = True
            Else
                CbxFormatMarkers54.Enabled = False
                CbxFormatMarkers54.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers54_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 61 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers61_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers61.CheckedChanged
        Try
            ' For suffix 61, unticking through the line handler or by hand both end with a
            ' disabled, reset combo.
            If CheckMarkers61.Checked Then
                CbxFormatMarkers61.Enabled = True
            Else
                CbxFormatMarkers61.Enabled = False
                CbxFormatMarkers61.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers61_CheckedChanged event")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Catches changed Index of Marker Checkbox of Line 62 (chain for enable/disable elements)
    ''' </summary>
    Private Sub CheckMarkers62_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers62.CheckedChanged
        Try
            ' For suffix 62, the last marker handler here, the same two-state rule applies.
            If CheckMarkers62.Checked Then
                CbxFormatMarkers62.Enabled = True
            Else
                CbxFormatMarkers62.Enabled = False
                ' Reset together with the disable so no marker format remains visible.
                CbxFormatMarkers62.ResetText()
            End If
        Catch ex As Exception
            ' The error is logged and swallowed so the event does not fail the form.
            Log.Error(ex, "Error in CheckMarkers62_CheckedChanged event")
        End Try
    End Sub


End Class
