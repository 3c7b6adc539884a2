' Keeps the line wizard's controls enabled or cleared to match their check boxes. Each CheckLine
' box governs the text box, line format combo, add and cancel buttons and markers check box that
' share its two-digit suffix. Each CheckMarkers box governs the markers format combo with the same
' suffix. Turning a line off clears and disables its whole group and forces its markers box off,
' which raises that box's CheckedChanged handler where one is defined below, so the two regions
' work together through WinForms events rather than direct calls. The handlers keep no fields of
' their own; the controls are the only shared state, and every handler catches its exceptions and
' reports them through Log.Error.
Imports ObroVik.MSO
Imports QlmLicenseLib
Imports System
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports ObroVik.XL


Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form

#Region "CheckLine Events"
    ''' <summary>
    ''' Runs on every change of CheckLine32.Checked, whether from a click or from code. Checking
    ''' makes the row editable. Unchecking both disables and empties it, so no stale text or format
    ''' remains on an inactive row.
    ''' </summary>
    Private Sub CheckLine32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine32.CheckedChanged
        Try
            ' The enabling branch leaves CbxFormatMarkers32 alone; it stays disabled until
            ' CheckMarkers32 itself is ticked, and CheckMarkers32_CheckedChanged handles that.
            If CheckLine32.Checked = True Then
                TxtLine32.Enabled = True
                CbxFormatLine32.Enabled = True
                BtnLineAdd32.Enabled = True
                BtnLineCancel32.Enabled = True
                ' CheckMarkers32 becomes clickable but keeps its current Checked value, which is
                ' False after any earlier uncheck of the line, so the markers combo still waits
                ' for its own tick.
                CheckMarkers32.Enabled = True
            Else
                TxtLine32.Enabled = False
                ' Clearing the text as well as disabling it means a row that is re-enabled later
                ' starts blank rather than showing what was typed before.
                TxtLine32.Text = ""
                CbxFormatLine32.Enabled = False
                ' ResetText sets the combo's Text back to its default, which is empty, so the
                ' format shown earlier is dropped along with the typed name.
                CbxFormatLine32.ResetText()
                BtnLineAdd32.Enabled = False
                BtnLineCancel32.Enabled = False
                ' Disabling the markers box before unchecking it still works, because setting
                ' Checked from code is allowed on a disabled CheckBox and still raises
                ' CheckedChanged.
                CheckMarkers32.Enabled = False
                ' If CheckMarkers32 was ticked, this assignment synchronously raises
                ' CheckMarkers32_CheckedChanged, which disables and resets CbxFormatMarkers32
                ' before the next two lines run. If it was already clear, no event fires.
                CheckMarkers32.Checked = False
                ' These two lines repeat that work directly, so the markers combo ends disabled
                ' and blank whether or not the event above fired.
                CbxFormatMarkers32.Enabled = False
                CbxFormatMarkers32.ResetText()
            End If
        Catch ex As Exception
            ' Any exception from the assignments above is logged here and not rethrown, so the
            ' event never passes an error to its sender; assignments made before the failure stay
            ' in effect.
            Log.Error(ex, "Error in CheckLine32_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Worked case for suffix 33: the user ticks CheckLine33, types a name into TxtLine33, ticks
    ''' CheckMarkers33 (which enables CbxFormatMarkers33) and picks a marker format. Unticking
    ''' CheckLine33 then empties TxtLine33, resets both combos, disables both buttons and the
    ''' markers box, and leaves CheckMarkers33 unchecked. Re-ticking CheckLine33 brings back an
    ''' editable but blank row with markers off.
    ''' </summary>
    Private Sub CheckLine33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine33.CheckedChanged
        Try
            If CheckLine33.Checked = True Then
                TxtLine33.Enabled = True
                CbxFormatLine33.Enabled = True
                BtnLineAdd33.Enabled = True
                BtnLineCancel33.Enabled = True
                ' Only the markers check box is enabled here, not its combo, so turning the line
                ' on never exposes a marker format without the markers tick.
                CheckMarkers33.Enabled = True
            Else
                TxtLine33.Enabled = False
                TxtLine33.Text = ""
                CbxFormatLine33.Enabled = False
                CbxFormatLine33.ResetText()
                BtnLineAdd33.Enabled = False
                BtnLineCancel33.Enabled = False
                CheckMarkers33.Enabled = False
                ' Unchecking CheckMarkers33 here hands control to CheckMarkers33_CheckedChanged in
                ' the region below before the explicit combo reset that follows.
                CheckMarkers33.Checked = False
                CbxFormatMarkers33.Enabled = False
                CbxFormatMarkers33.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine33_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same contract as CheckLine32_CheckedChanged for the controls with suffix 34.
    ''' Each handler in this region names its controls directly, so a new row needs its own copy
    ''' with every control name changed to the new suffix.
    ''' </summary>
    Private Sub CheckLine34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine34.CheckedChanged
        Try
            If CheckLine34.Checked = True Then
                TxtLine34.Enabled = True
                CbxFormatLine34.Enabled = True
                BtnLineAdd34.Enabled = True
                BtnLineCancel34.Enabled = True
                CheckMarkers34.Enabled = True
            Else
                TxtLine34.Enabled = False
                ' Clearing TxtLine34 while it is already disabled is fine; Text can be assigned on
                ' a disabled TextBox.
                TxtLine34.Text = ""
                CbxFormatLine34.Enabled = False
                CbxFormatLine34.ResetText()
                BtnLineAdd34.Enabled = False
                BtnLineCancel34.Enabled = False
                CheckMarkers34.Enabled = False
                CheckMarkers34.Checked = False
                CbxFormatMarkers34.Enabled = False
                CbxFormatMarkers34.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine34_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' The Handles clause binds this method to CheckLine41's CheckedChanged event, so CheckLine41
    ''' must be declared WithEvents on the form for the handler to be wired.
    ''' </summary>
    Private Sub CheckLine41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine41.CheckedChanged
        Try
            If CheckLine41.Checked = True Then
                TxtLine41.Enabled = True
                CbxFormatLine41.Enabled = True
                BtnLineAdd41.Enabled = True
                BtnLineCancel41.Enabled = True
                CheckMarkers41.Enabled = True
            Else
                TxtLine41.Enabled = False
                TxtLine41.Text = ""
                CbxFormatLine41.Enabled = False
                CbxFormatLine41.ResetText()
                BtnLineAdd41.Enabled = False
                BtnLineCancel41.Enabled = False
                CheckMarkers41.Enabled = False
                ' The marker event raised by this assignment runs to completion inside this
                ' handler, so by the next line CbxFormatMarkers41 has already been reset once if
                ' CheckMarkers41 was ticked.
                CheckMarkers41.Checked = False
                CbxFormatMarkers41.Enabled = False
                CbxFormatMarkers41.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine41_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' For suffix 42 the same pairing applies: this handler decides whether CheckMarkers42 can be
    ''' clicked at all, and CheckMarkers42_CheckedChanged decides whether CbxFormatMarkers42 can be
    ''' used once it is.
    ''' </summary>
    Private Sub CheckLine42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine42.CheckedChanged
        Try
            If CheckLine42.Checked = True Then
                TxtLine42.Enabled = True
                CbxFormatLine42.Enabled = True
                BtnLineAdd42.Enabled = True
                BtnLineCancel42.Enabled = True
                CheckMarkers42.Enabled = True
            Else
                TxtLine42.Enabled = False
                TxtLine42.Text = ""
                CbxFormatLine42.Enabled = False
                CbxFormatLine42.ResetText()
                BtnLineAdd42.Enabled = False
                BtnLineCancel42.Enabled = False
                CheckMarkers42.Enabled = False
                ' Had CheckMarkers42 been left checked here, the row could be re-enabled later
                ' with markers already on; forcing it off makes markers an explicit choice each
                ' time the line is turned on.
                CheckMarkers42.Checked = False
                CbxFormatMarkers42.Enabled = False
                CbxFormatMarkers42.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine42_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Enabling only sets Enabled and restores no earlier values, since the disable branch has
    ''' already erased the text and both combo selections.
    ''' </summary>
    Private Sub CheckLine43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine43.CheckedChanged
        Try
            If CheckLine43.Checked = True Then
                TxtLine43.Enabled = True
                CbxFormatLine43.Enabled = True
                BtnLineAdd43.Enabled = True
                BtnLineCancel43.Enabled = True
                CheckMarkers43.Enabled = True
            Else
                TxtLine43.Enabled = False
                ' An empty string is assigned rather than leaving the old value, so reading
                ' TxtLine43.Text on an unchecked row gives an empty string.
                TxtLine43.Text = ""
                CbxFormatLine43.Enabled = False
                CbxFormatLine43.ResetText()
                BtnLineAdd43.Enabled = False
                BtnLineCancel43.Enabled = False
                CheckMarkers43.Enabled = False
                CheckMarkers43.Checked = False
                CbxFormatMarkers43.Enabled = False
                CbxFormatMarkers43.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine43_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Handles suffix 44; the enable branch sets five controls and the disable branch ten
    ''' assignments across six controls, the extra steps being the clears and the forced markers
    ''' uncheck.
    ''' </summary>
    Private Sub CheckLine44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine44.CheckedChanged
        Try
            If CheckLine44.Checked = True Then
                TxtLine44.Enabled = True
                CbxFormatLine44.Enabled = True
                BtnLineAdd44.Enabled = True
                BtnLineCancel44.Enabled = True
                CheckMarkers44.Enabled = True
            Else
                TxtLine44.Enabled = False
                TxtLine44.Text = ""
                CbxFormatLine44.Enabled = False
                CbxFormatLine44.ResetText()
                BtnLineAdd44.Enabled = False
                BtnLineCancel44.Enabled = False
                CheckMarkers44.Enabled = False
                CheckMarkers44.Checked = False
                CbxFormatMarkers44.Enabled = False
                CbxFormatMarkers44.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine44_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' The add and cancel buttons follow CheckLine51 exactly, so they can only be clicked while
    ''' this row is checked.
    ''' </summary>
    Private Sub CheckLine51_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine51.CheckedChanged
        Try
            If CheckLine51.Checked = True Then
                TxtLine51.Enabled = True
                CbxFormatLine51.Enabled = True
                BtnLineAdd51.Enabled = True
                BtnLineCancel51.Enabled = True
                CheckMarkers51.Enabled = True
            Else
                TxtLine51.Enabled = False
                TxtLine51.Text = ""
                CbxFormatLine51.Enabled = False
                CbxFormatLine51.ResetText()
                BtnLineAdd51.Enabled = False
                BtnLineCancel51.Enabled = False
                CheckMarkers51.Enabled = False
                ' On an unchecked box this assignment changes nothing and raises no event; on a
                ' checked one it fires CheckMarkers51_CheckedChanged.
                CheckMarkers51.Checked = False
                CbxFormatMarkers51.Enabled = False
                CbxFormatMarkers51.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine51_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Same behaviour for suffix 52; a failure on any line is logged with this handler's name,
    ''' which helps tell which row raised it.
    ''' </summary>
    Private Sub CheckLine52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine52.CheckedChanged
        Try
            If CheckLine52.Checked = True Then
                TxtLine52.Enabled = True
                CbxFormatLine52.Enabled = True
                BtnLineAdd52.Enabled = True
                BtnLineCancel52.Enabled = True
                CheckMarkers52.Enabled = True
            Else
                TxtLine52.Enabled = False
                TxtLine52.Text = ""
                CbxFormatLine52.Enabled = False
                CbxFormatLine52.ResetText()
                BtnLineAdd52.Enabled = False
                BtnLineCancel52.Enabled = False
                CheckMarkers52.Enabled = False
                ' Unchecking here is what keeps the invariant that a disabled line never has its
                ' markers box ticked.
                CheckMarkers52.Checked = False
                CbxFormatMarkers52.Enabled = False
                CbxFormatMarkers52.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine52_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Handler for suffix 53, identical in shape to the others in this region; changes to the row
    ''' logic need to be made in each copy.
    ''' </summary>
    Private Sub CheckLine53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine53.CheckedChanged
        Try
            If CheckLine53.Checked = True Then
                TxtLine53.Enabled = True
                CbxFormatLine53.Enabled = True
                BtnLineAdd53.Enabled = True
                BtnLineCancel53.Enabled = True
                CheckMarkers53.Enabled = True
            Else
                TxtLine53.Enabled = False
                TxtLine53.Text = ""
                CbxFormatLine53.Enabled = False
                CbxFormatLine53.ResetText()
                BtnLineAdd53.Enabled = False
                BtnLineCancel53.Enabled = False
                CheckMarkers53.Enabled = False
                ' The markers uncheck runs after CheckMarkers53 has been disabled, so the user
                ' cannot re-tick it while the branch finishes.
                CheckMarkers53.Checked = False
                CbxFormatMarkers53.Enabled = False
                CbxFormatMarkers53.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine53_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Handles suffix 54 with the same enable and clear rules.
    ''' </summary>
    Private Sub CheckLine54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine54.CheckedChanged
        Try
            If CheckLine54.Checked = True Then
                TxtLine54.Enabled = True
                CbxFormatLine54.Enabled = True
                BtnLineAdd54.Enabled = True
                BtnLineCancel54.Enabled = True
                CheckMarkers54.Enabled = True
            Else
                TxtLine54.Enabled = False
                TxtLine54.Text = ""
                CbxFormatLine54.Enabled = False
                CbxFormatLine54.ResetText()
                BtnLineAdd54.Enabled = False
                BtnLineCancel54.Enabled = False
                CheckMarkers54.Enabled = False
                CheckMarkers54.Checked = False
                CbxFormatMarkers54.Enabled = False
                CbxFormatMarkers54.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine54_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Handles suffix 61; the explicit combo reset at the end of the else branch keeps
    ''' CbxFormatMarkers61 disabled and blank even though CheckMarkers61_CheckedChanged would also
    ''' do it when the box was ticked.
    ''' </summary>
    Private Sub CheckLine61_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine61.CheckedChanged
        Try
            If CheckLine61.Checked = True Then
                TxtLine61.Enabled = True
                CbxFormatLine61.Enabled = True
                BtnLineAdd61.Enabled = True
                BtnLineCancel61.Enabled = True
                CheckMarkers61.Enabled = True
            Else
                TxtLine61.Enabled = False
                TxtLine61.Text = ""
                CbxFormatLine61.Enabled = False
                CbxFormatLine61.ResetText()
                BtnLineAdd61.Enabled = False
                BtnLineCancel61.Enabled = False
                CheckMarkers61.Enabled = False
                CheckMarkers61.Checked = False
                CbxFormatMarkers61.Enabled = False
                CbxFormatMarkers61.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine61_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Suffix 62 follows the same pattern; CheckMarkers62_CheckedChanged below is the matching
    ''' marker handler.
    ''' </summary>
    Private Sub CheckLine62_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine62.CheckedChanged
        Try
            If CheckLine62.Checked = True Then
                TxtLine62.Enabled = True
                CbxFormatLine62.Enabled = True
                BtnLineAdd62.Enabled = True
                BtnLineCancel62.Enabled = True
                CheckMarkers62.Enabled = True
            Else
                TxtLine62.Enabled = False
                TxtLine62.Text = ""
                CbxFormatLine62.Enabled = False
                CbxFormatLine62.ResetText()
                BtnLineAdd62.Enabled = False
                BtnLineCancel62.Enabled = False
                CheckMarkers62.Enabled = False
                CheckMarkers62.Checked = False
                CbxFormatMarkers62.Enabled = False
                CbxFormatMarkers62.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine62_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' For suffix 63 the explicit disable and ResetText of CbxFormatMarkers63 at the end of the
    ''' else branch does not depend on any CheckMarkers63 handler, so they keep that combo disabled
    ''' and blank on their own.
    ''' </summary>
    Private Sub CheckLine63_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine63.CheckedChanged
        Try
            If CheckLine63.Checked = True Then
                TxtLine63.Enabled = True
                CbxFormatLine63.Enabled = True
                BtnLineAdd63.Enabled = True
                BtnLineCancel63.Enabled = True
                CheckMarkers63.Enabled = True
            Else
                TxtLine63.Enabled = False
                TxtLine63.Text = ""
                CbxFormatLine63.Enabled = False
                CbxFormatLine63.ResetText()
                BtnLineAdd63.Enabled = False
                BtnLineCancel63.Enabled = False
                CheckMarkers63.Enabled = False
                ' Setting Checked to False may raise CheckMarkers63's CheckedChanged event if it
                ' was ticked; the lines after it clear the combo either way.
                CheckMarkers63.Checked = False
                CbxFormatMarkers63.Enabled = False
                CbxFormatMarkers63.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine63_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Suffix 64 behaves like 63; the whole group, including the markers combo, is cleared inside
    ''' this one method.
    ''' </summary>
    Private Sub CheckLine64_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine64.CheckedChanged
        Try
            If CheckLine64.Checked = True Then
                TxtLine64.Enabled = True
                CbxFormatLine64.Enabled = True
                BtnLineAdd64.Enabled = True
                BtnLineCancel64.Enabled = True
                CheckMarkers64.Enabled = True
            Else
                TxtLine64.Enabled = False
                TxtLine64.Text = ""
                CbxFormatLine64.Enabled = False
                CbxFormatLine64.ResetText()
                BtnLineAdd64.Enabled = False
                BtnLineCancel64.Enabled = False
                CheckMarkers64.Enabled = False
                CheckMarkers64.Checked = False
                CbxFormatMarkers64.Enabled = False
                CbxFormatMarkers64.ResetText()
            End If
        Catch ex As Exception
            ' Logging keeps the form running after a failed toggle; the row may then be only
            ' partly enabled or cleared.
            Log.Error(ex, "Error in CheckLine64_CheckedChanged event")
        End Try
    End Sub
#End Region 'CheckLine Events

#Region "CheckMarker Events"
    ''' <summary>
    ''' Each marker handler ties one markers format combo to its check box: ticked enables the combo
    ''' for a choice, unticked disables and blanks it. These handlers run on user clicks and also
    ''' when code sets Checked, as the CheckLine handlers above do for suffixes 32 through 62.
    ''' </summary>
    Private Sub CheckMarkers11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers11.CheckedChanged
        Try
            If CheckMarkers11.Checked Then
                ' Enabling does not choose a default format; the combo shows whatever ResetText
                ' left, normally empty, until the user picks one.
                CbxFormatMarkers11.Enabled = True
            Else
                CbxFormatMarkers11.Enabled = False
                ' Resetting after disabling means that ticking the box again starts with an empty
                ' format rather than the last choice.
                CbxFormatMarkers11.ResetText()
            End If
        Catch ex As Exception
            ' The exception is caught here, so a failure cannot escape into a CheckLine handler
            ' that raised this event by unchecking the box.
            Log.Error(ex, "Error in CheckMarkers11_CheckedChanged event")
        End Try
    End Sub


    ''' <summary>
    ''' Same rule for suffix 12: CbxFormatMarkers12 is usable only while CheckMarkers12 is ticked.
    ''' </summary>
    Private Sub CheckMarkers12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers12.CheckedChanged
        Try
            If CheckMarkers12.Checked Then
                CbxFormatMarkers12.Enabled = True
            Else
                CbxFormatMarkers12.Enabled = False
                CbxFormatMarkers12.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers12_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Suffix 13. Whether CheckMarkers13 itself can be clicked is decided outside this handler.
    ''' </summary>
    Private Sub CheckMarkers13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers13.CheckedChanged
        Try
            If CheckMarkers13.Checked Then
                CbxFormatMarkers13.Enabled = True
            Else
                CbxFormatMarkers13.Enabled = False
                CbxFormatMarkers13.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers13_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckMarkers14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers14.CheckedChanged
        Try
            If CheckMarkers14.Checked Then
                CbxFormatMarkers14.Enabled = True
            Else
                CbxFormatMarkers14.Enabled = False
                CbxFormatMarkers14.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers14_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Suffix 21 follows the same enable-or-clear rule.
    ''' </summary>
    Private Sub CheckMarkers21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers21.CheckedChanged
        Try
            If CheckMarkers21.Checked Then
                CbxFormatMarkers21.Enabled = True
            Else
                CbxFormatMarkers21.Enabled = False
                CbxFormatMarkers21.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers21_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckMarkers22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers22.CheckedChanged
        Try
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

    Private Sub CheckMarkers23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers23.CheckedChanged
        Try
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

    Private Sub CheckMarkers24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers24.CheckedChanged
        Try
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

    ''' <summary>
    ''' Suffix 31; unticking runs the disable before the reset, and both happen within this one
    ''' event.
    ''' </summary>
    Private Sub CheckMarkers31_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers31.CheckedChanged
        Try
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

    ''' <summary>
    ''' Also reached from CheckLine32_CheckedChanged when that handler unchecks this box. On that
    ''' path CbxFormatMarkers32 is reset here and then again by the caller, and the second reset
    ''' changes nothing further.
    ''' </summary>
    Private Sub CheckMarkers32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers32.CheckedChanged
        Try
            If CheckMarkers32.Checked Then
                CbxFormatMarkers32.Enabled = True
            Else
                CbxFormatMarkers32.Enabled = False
                CbxFormatMarkers32.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers32_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckMarkers33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers33.CheckedChanged
        Try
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

    Private Sub CheckMarkers34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers34.CheckedChanged
        Try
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

    ''' <summary>
    ''' Suffix 41; when CheckLine41 is turned off, this handler runs in the middle of
    ''' CheckLine41_CheckedChanged, before that handler's own reset of the combo.
    ''' </summary>
    Private Sub CheckMarkers41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers41.CheckedChanged
        Try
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

    Private Sub CheckMarkers42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers42.CheckedChanged
        Try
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

    Private Sub CheckMarkers43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers43.CheckedChanged
        Try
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

    Private Sub CheckMarkers44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers44.CheckedChanged
        Try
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

    ''' <summary>
    ''' Suffix 51 follows the same pattern; the Checked test is used directly, which is equivalent
    ''' to the explicit comparison with True used above.
    ''' </summary>
    Private Sub CheckMarkers51_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers51.CheckedChanged
        Try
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

    Private Sub CheckMarkers52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers52.CheckedChanged
        Try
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

    Private Sub CheckMarkers53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers53.CheckedChanged
        Try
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

    ''' <summary>
    ''' Suffix 54; a ticked box always leaves CbxFormatMarkers54 enabled, whatever its text.
    ''' </summary>
    Private Sub CheckMarkers54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers54.CheckedChanged
        Try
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

    Private Sub CheckMarkers61_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers61.CheckedChanged
        Try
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

    ''' <summary>
    ''' Suffix 62, the last marker handler in this region. It is raised by
    ''' CheckLine62_CheckedChanged whenever that handler clears a ticked CheckMarkers62.
    ''' </summary>
    Private Sub CheckMarkers62_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkers62.CheckedChanged
        Try
            If CheckMarkers62.Checked Then
                CbxFormatMarkers62.Enabled = True
            Else
                CbxFormatMarkers62.Enabled = False
                CbxFormatMarkers62.ResetText()
            End If
        Catch ex As Exception
            ' The handler name in the message identifies which row failed, since every handler
            ' shares the same logging call.
            Log.Error(ex, "Error in CheckMarkers62_CheckedChanged event")
        End Try
    End Sub
#End Region 'CheckMarker Events

End Class
