Imports System.Drawing.Imaging
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports NLog

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text box passed here picks which field ClickEvents works on. Each Add handler must name
    ''' the box that matches its own button, or the pick lands in another line or axis.
    ''' </summary>
    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        ' Only the ClickEvents call sits inside the Try, so anything it throws ends in the Catch
        ' below instead of escaping to the Windows Forms message loop as an unhandled exception.
        Try
            ' BtnAxisCancel4_Click clears this same TxtXaxis4, so when either handler is edited
            ' the two must keep naming the same box, or a pick made here could no longer be
            ' cleared by its own Cancel button.
            ClickEvents(TxtXaxis4, False)
        Catch ex As Exception
            ' Errors are logged with the handler name and then swallowed, so a failed pick leaves
            ' the wizard open and shows nothing to the user.
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the axis pick, passing False for a series line field. The
    ''' 21 to 64 suffixes pair each button with the text box of the same number.
    ''' </summary>
    Private Sub BtnLineAdd21_Click(sender As Object, e As EventArgs) Handles BtnLineAdd21.Click
        ' The handler ignores sender and e, and the slot is fixed by the hard-coded TxtLine21
        ' argument, which is why every line slot needs its own copy of this method.
        Try
            ClickEvents(TxtLine21, False)
        Catch ex As Exception
            ' The message names the handler by hand, and it is the only thing in the log that
            ' tells these near-identical methods apart, so a copied handler whose string is not
            ' updated points the log at the wrong button.
            Log.Error(ex, "Error in BtnLineAdd21_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd22_Click(sender As Object, e As EventArgs) Handles BtnLineAdd22.Click
        Try
            ' CheckLine22_CheckedChanged disables BtnLineAdd22 whenever CheckLine22 is unticked,
            ' and a disabled button raises no Click, so after an untick this call is reached only
            ' once the line is ticked again.
            ClickEvents(TxtLine22, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd22_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd23_Click(sender As Object, e As EventArgs) Handles BtnLineAdd23.Click
        Try
            ' Of the handlers here, BtnLineCancel23_Click and the untick branch of
            ' CheckLine23_CheckedChanged are the ones that empty TxtLine23, and this one only
            ' hands the box to ClickEvents.
            ClickEvents(TxtLine23, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd23_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Because the method is bound with a Handles clause, renaming BtnLineAdd24 without updating
    ''' that clause stops the build instead of silently unhooking the click.
    ''' </summary>
    Private Sub BtnLineAdd24_Click(sender As Object, e As EventArgs) Handles BtnLineAdd24.Click
        Try
            ' The call runs synchronously on the UI thread, so the form handles no other input
            ' until ClickEvents returns.
            ClickEvents(TxtLine24, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd24_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Of these handlers, only the destination pick passes True to ClickEvents. Every series line
    ''' and category axis pick passes False.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        ' None of these handlers changes BtnDestAdd.Enabled or TxtDest.Enabled, so the destination
        ' pick stays available whichever line checkboxes are ticked.
        Try
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing empties only the range text. Unlike unchecking the line, it leaves the line's
    ''' checkbox, format and marker choices as they are.
    ''' </summary>
    Private Sub BtnLineCancel11_Click(sender As Object, e As EventArgs) Handles BtnLineCancel11.Click
        ' Nothing is checked or logged on success, and the handler drops whatever range text
        ' TxtLine11 held while leaving every other slot alone.
        Try
            ' Clear also runs on a box that is already empty.
            TxtLine11.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel11_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel12_Click(sender As Object, e As EventArgs) Handles BtnLineCancel12.Click
        ' TextBox.Clear sets Text to empty, which raises TextChanged on TxtLine12 when the box
        ' held text, so any handler attached to that event runs before this method returns.
        Try
            TxtLine12.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel12_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel13_Click(sender As Object, e As EventArgs) Handles BtnLineCancel13.Click
        Try
            TxtLine13.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel13_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel14_Click(sender As Object, e As EventArgs) Handles BtnLineCancel14.Click
        ' After CheckLine14 has been unticked, BtnLineCancel14 is disabled and raises no Click, so
        ' this clear cannot run on a line that is switched off until it is ticked again.
        Try
            TxtLine14.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel14_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This clears only the category axis range for slot 1. The series lines and the destination
    ''' stay as they are.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        ' No CheckLine handler here touches the axis Cancel buttons or the TxtXaxis boxes, so an
        ' axis range can be cleared whatever the state of the line checkboxes.
        Try
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            ' Each axis slot is cleared only by its own button, so emptying TxtXaxis2 leaves axes
            ' 1, 3 and 4 as they are.
            TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            ' TxtXaxis4 is the same box BtnAxisAdd4_Click hands to ClickEvents, which makes these
            ' two handlers the Add and Cancel pair for axis slot 4.
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel21_Click(sender As Object, e As EventArgs) Handles BtnLineCancel21.Click
        Try
            ' With CheckLine21 still ticked this leaves an enabled line whose range is empty, a
            ' state that unticking never produces, since the untick branch also disables TxtLine21
            ' and its buttons.
            TxtLine21.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel21_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel22_Click(sender As Object, e As EventArgs) Handles BtnLineCancel22.Click
        Try
            TxtLine22.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel22_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel23_Click(sender As Object, e As EventArgs) Handles BtnLineCancel23.Click
        Try
            TxtLine23.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel23_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel24_Click(sender As Object, e As EventArgs) Handles BtnLineCancel24.Click
        Try
            TxtLine24.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel24_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This clears only the output location. The series line and axis picks are untouched, so the
    ''' destination can be picked again without redoing them.
    ''' </summary>
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            ' After this the destination box is empty until BtnDestAdd is used again.
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Like the other series line picks, this passes False, which keeps it apart from the
    ''' destination pick that passes True.
    ''' </summary>
    Private Sub BtnLineAdd31_Click(sender As Object, e As EventArgs) Handles BtnLineAdd31.Click
        Try
            ' After an untick, this button is usable again only once CheckLine31_CheckedChanged
            ' has run its ticked branch, which re-enables BtnLineAdd31 together with TxtLine31.
            ClickEvents(TxtLine31, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd31_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd32_Click(sender As Object, e As EventArgs) Handles BtnLineAdd32.Click
        Try
            ClickEvents(TxtLine32, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd32_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd33_Click(sender As Object, e As EventArgs) Handles BtnLineAdd33.Click
        Try
            ClickEvents(TxtLine33, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd33_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd34_Click(sender As Object, e As EventArgs) Handles BtnLineAdd34.Click
        Try
            ClickEvents(TxtLine34, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd34_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This clears only TxtLine31. CheckLine31 stays ticked and its format boxes keep their values.
    ''' </summary>
    Private Sub BtnLineCancel31_Click(sender As Object, e As EventArgs) Handles BtnLineCancel31.Click
        Try
            TxtLine31.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel31_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel32_Click(sender As Object, e As EventArgs) Handles BtnLineCancel32.Click
        Try
            TxtLine32.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel32_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel33_Click(sender As Object, e As EventArgs) Handles BtnLineCancel33.Click
        Try
            TxtLine33.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel33_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel34_Click(sender As Object, e As EventArgs) Handles BtnLineCancel34.Click
        Try
            TxtLine34.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel34_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Slots 41 to 44 follow the same shape as slots 21 to 24 and 31 to 34, with one Add handler
    ''' and one Cancel handler per line, each with its own log text.
    ''' </summary>
    Private Sub BtnLineAdd41_Click(sender As Object, e As EventArgs) Handles BtnLineAdd41.Click
        Try
            ClickEvents(TxtLine41, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd41_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd42_Click(sender As Object, e As EventArgs) Handles BtnLineAdd42.Click
        ' sender would hold BtnLineAdd42 here, but the code does not use it, so the method could
        ' not serve another button without changing the TxtLine42 argument.
        Try
            ClickEvents(TxtLine42, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd42_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd43_Click(sender As Object, e As EventArgs) Handles BtnLineAdd43.Click
        Try
            ClickEvents(TxtLine43, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd43_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd44_Click(sender As Object, e As EventArgs) Handles BtnLineAdd44.Click
        Try
            ClickEvents(TxtLine44, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd44_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel41_Click(sender As Object, e As EventArgs) Handles BtnLineCancel41.Click
        Try
            TxtLine41.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel41_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel42_Click(sender As Object, e As EventArgs) Handles BtnLineCancel42.Click
        ' Clearing TxtLine42 leaves TxtLine41, 43 and 44 as they are, and among these handlers
        ' there is no single step that empties a whole group of lines.
        Try
            TxtLine42.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel42_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel43_Click(sender As Object, e As EventArgs) Handles BtnLineCancel43.Click
        Try
            TxtLine43.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel43_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel44_Click(sender As Object, e As EventArgs) Handles BtnLineCancel44.Click
        Try
            TxtLine44.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel44_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd51_Click(sender As Object, e As EventArgs) Handles BtnLineAdd51.Click
        Try
            ClickEvents(TxtLine51, False)
        Catch ex As Exception
            ' Log.Error receives the exception object as well as the text, so the entry can carry
            ' the exception's type, message and stack trace beside the handler name.
            Log.Error(ex, "Error in BtnLineAdd51_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd52_Click(sender As Object, e As EventArgs) Handles BtnLineAdd52.Click
        Try
            ClickEvents(TxtLine52, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd52_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd53_Click(sender As Object, e As EventArgs) Handles BtnLineAdd53.Click
        Try
            ClickEvents(TxtLine53, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd53_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd54_Click(sender As Object, e As EventArgs) Handles BtnLineAdd54.Click
        Try
            ClickEvents(TxtLine54, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd54_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel51_Click(sender As Object, e As EventArgs) Handles BtnLineCancel51.Click
        Try
            TxtLine51.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel51_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel52_Click(sender As Object, e As EventArgs) Handles BtnLineCancel52.Click
        Try
            TxtLine52.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel52_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel53_Click(sender As Object, e As EventArgs) Handles BtnLineCancel53.Click
        Try
            TxtLine53.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel53_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel54_Click(sender As Object, e As EventArgs) Handles BtnLineCancel54.Click
        Try
            TxtLine54.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel54_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd61_Click(sender As Object, e As EventArgs) Handles BtnLineAdd61.Click
        ' The Handles clause attaches this method when the WithEvents field BtnLineAdd61 is
        ' assigned, so the handler is live from the moment the button is set on that field.
        Try
            ClickEvents(TxtLine61, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd61_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd62_Click(sender As Object, e As EventArgs) Handles BtnLineAdd62.Click
        Try
            ClickEvents(TxtLine62, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd62_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd63_Click(sender As Object, e As EventArgs) Handles BtnLineAdd63.Click
        Try
            ClickEvents(TxtLine63, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd63_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd64_Click(sender As Object, e As EventArgs) Handles BtnLineAdd64.Click
        Try
            ClickEvents(TxtLine64, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd64_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The Try block holds a single statement, so the only failure it can log is one raised while
    ''' TxtLine61 is being cleared, including from any TextChanged handler on that box.
    ''' </summary>
    Private Sub BtnLineCancel61_Click(sender As Object, e As EventArgs) Handles BtnLineCancel61.Click
        Try
            TxtLine61.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel61_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel62_Click(sender As Object, e As EventArgs) Handles BtnLineCancel62.Click
        Try
            TxtLine62.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel62_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel63_Click(sender As Object, e As EventArgs) Handles BtnLineCancel63.Click
        Try
            TxtLine63.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel63_Click event")
        End Try
    End Sub

    Private Sub BtnLineCancel64_Click(sender As Object, e As EventArgs) Handles BtnLineCancel64.Click
        ' The clear takes effect at once with no confirmation, and the earlier range in TxtLine64
        ' can only come back by picking it again through BtnLineAdd64.
        Try
            TxtLine64.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineCancel64_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Each CheckLine handler switches one line slot as a unit: the range box, its Add and Cancel
    ''' buttons, the line format box and the marker controls. Unticking wipes their values too, so
    ''' an untick followed by a tick returns the slot to blank.
    ''' </summary>
    Private Sub CheckLine12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine12.CheckedChanged
        Try
            ' CheckedChanged also fires when code sets CheckLine12.Checked, so a programmatic
            ' change runs this branch exactly as a click would, and it fires only on a real
            ' change, never on a repeat of the same value.
            If CheckLine12.Checked = True Then
                ' The marker format box is not enabled in this branch. After an uncheck it stays
                ' disabled when the line is turned back on, and only the marker checkbox becomes
                ' usable again.
                TxtLine12.Enabled = True
                CbxFormatLine12.Enabled = True
                BtnLineAdd12.Enabled = True
                BtnLineCancel12.Enabled = True
                CheckMarkers12.Enabled = True
            Else
                TxtLine12.Enabled = False
                ' The range text is emptied as well as disabled, so turning the line back on
                ' starts from a blank range rather than the earlier pick.
                TxtLine12.Text = ""
                CbxFormatLine12.Enabled = False
                ' ResetText clears the line format choice, so a re-enabled line starts without the
                ' format it had before.
                CbxFormatLine12.ResetText()
                ' The Add and Cancel buttons are disabled after the box is emptied, and the whole
                ' branch runs in one call on the UI thread, so no click on them can arrive between
                ' these steps.
                BtnLineAdd12.Enabled = False
                BtnLineCancel12.Enabled = False
                CheckMarkers12.Enabled = False
                ' Setting Checked to False raises CheckedChanged on the marker checkbox if it was
                ' ticked. The marker format box is disabled on the next line, after that event has
                ' run, so it ends up disabled whatever that handler does.
                CheckMarkers12.Checked = False
                CbxFormatMarkers12.Enabled = False
                CbxFormatMarkers12.ResetText()
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown. A failure partway through the branch
            ' leaves some controls switched and others not, and the user sees no message.
            Log.Error(ex, "Error in CheckLine12_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as CheckLine12_CheckedChanged for the 13 controls. Trace: with a range picked, a
    ''' format chosen and markers ticked, unticking leaves TxtLine13 empty and disabled,
    ''' CbxFormatLine13 blank and disabled, CheckMarkers13 unticked and disabled, and
    ''' CbxFormatMarkers13 blank and disabled.
    ''' </summary>
    Private Sub CheckLine13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine13.CheckedChanged
        Try
            ' Ticking again enables five controls (TxtLine13, CbxFormatLine13, both buttons and
            ' CheckMarkers13), and none of their values is restored, so CheckMarkers13 comes back
            ' unticked.
            If CheckLine13.Checked = True Then
                TxtLine13.Enabled = True
                CbxFormatLine13.Enabled = True
                BtnLineAdd13.Enabled = True
                BtnLineCancel13.Enabled = True
                CheckMarkers13.Enabled = True
            Else
                TxtLine13.Enabled = False
                ' Assigning an empty string has the same result as the TextBox.Clear used by
                ' BtnLineCancel13_Click, so unticking covers what that button would do and more.
                TxtLine13.Text = ""
                CbxFormatLine13.Enabled = False
                CbxFormatLine13.ResetText()
                BtnLineAdd13.Enabled = False
                BtnLineCancel13.Enabled = False
                CheckMarkers13.Enabled = False
                ' CheckMarkers13 was disabled one line earlier, but Enabled only blocks user
                ' input, so the checkbox still takes this change from code and still raises its
                ' CheckedChanged event.
                CheckMarkers13.Checked = False
                CbxFormatMarkers13.Enabled = False
                CbxFormatMarkers13.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine13_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine14.CheckedChanged
        Try
            ' Checked is a Boolean, so every change runs exactly one of the two branches.
            If CheckLine14.Checked = True Then
                TxtLine14.Enabled = True
                CbxFormatLine14.Enabled = True
                BtnLineAdd14.Enabled = True
                BtnLineCancel14.Enabled = True
                CheckMarkers14.Enabled = True
            Else
                TxtLine14.Enabled = False
                TxtLine14.Text = ""
                CbxFormatLine14.Enabled = False
                CbxFormatLine14.ResetText()
                BtnLineAdd14.Enabled = False
                BtnLineCancel14.Enabled = False
                CheckMarkers14.Enabled = False
                CheckMarkers14.Checked = False
                CbxFormatMarkers14.Enabled = False
                CbxFormatMarkers14.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine14_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine21.CheckedChanged
        Try
            If CheckLine21.Checked = True Then
                TxtLine21.Enabled = True
                CbxFormatLine21.Enabled = True
                ' Disabling BtnLineAdd21 and BtnLineCancel21 in the other branch is what stops
                ' BtnLineAdd21_Click and BtnLineCancel21_Click from writing to or clearing an
                ' unchecked line.
                BtnLineAdd21.Enabled = True
                BtnLineCancel21.Enabled = True
                CheckMarkers21.Enabled = True
            Else
                TxtLine21.Enabled = False
                ' Writing to a disabled text box is allowed, so the range is emptied even though
                ' TxtLine21 was switched off one line earlier.
                TxtLine21.Text = ""
                CbxFormatLine21.Enabled = False
                CbxFormatLine21.ResetText()
                BtnLineAdd21.Enabled = False
                BtnLineCancel21.Enabled = False
                CheckMarkers21.Enabled = False
                CheckMarkers21.Checked = False
                CbxFormatMarkers21.Enabled = False
                CbxFormatMarkers21.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine21_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine22.CheckedChanged
        Try
            If CheckLine22.Checked = True Then
                TxtLine22.Enabled = True
                CbxFormatLine22.Enabled = True
                BtnLineAdd22.Enabled = True
                BtnLineCancel22.Enabled = True
                CheckMarkers22.Enabled = True
            Else
                TxtLine22.Enabled = False
                TxtLine22.Text = ""
                CbxFormatLine22.Enabled = False
                CbxFormatLine22.ResetText()
                BtnLineAdd22.Enabled = False
                BtnLineCancel22.Enabled = False
                CheckMarkers22.Enabled = False
                CheckMarkers22.Checked = False
                CbxFormatMarkers22.Enabled = False
                CbxFormatMarkers22.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine22_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine23.CheckedChanged
        Try
            ' Ticking does not call ClickEvents or fill TxtLine23, so a line that is switched on
            ' stays without a range until BtnLineAdd23 is pressed.
            If CheckLine23.Checked = True Then
                TxtLine23.Enabled = True
                CbxFormatLine23.Enabled = True
                BtnLineAdd23.Enabled = True
                BtnLineCancel23.Enabled = True
                CheckMarkers23.Enabled = True
            Else
                TxtLine23.Enabled = False
                TxtLine23.Text = ""
                CbxFormatLine23.Enabled = False
                CbxFormatLine23.ResetText()
                BtnLineAdd23.Enabled = False
                BtnLineCancel23.Enabled = False
                CheckMarkers23.Enabled = False
                CheckMarkers23.Checked = False
                CbxFormatMarkers23.Enabled = False
                CbxFormatMarkers23.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine23_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine24.CheckedChanged
        Try
            If CheckLine24.Checked = True Then
                TxtLine24.Enabled = True
                CbxFormatLine24.Enabled = True
                BtnLineAdd24.Enabled = True
                BtnLineCancel24.Enabled = True
                CheckMarkers24.Enabled = True
            Else
                TxtLine24.Enabled = False
                TxtLine24.Text = ""
                CbxFormatLine24.Enabled = False
                CbxFormatLine24.ResetText()
                BtnLineAdd24.Enabled = False
                BtnLineCancel24.Enabled = False
                CheckMarkers24.Enabled = False
                CheckMarkers24.Checked = False
                CbxFormatMarkers24.Enabled = False
                ' CbxFormatMarkers24 is reset after CheckMarkers24.Checked was set False, so
                ' whatever the CheckMarkers24 handler did to this box during that event, its text
                ' ends blank.
                CbxFormatMarkers24.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine24_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckLine31_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLine31.CheckedChanged
        Try
            If CheckLine31.Checked = True Then
                TxtLine31.Enabled = True
                CbxFormatLine31.Enabled = True
                ' Disabling BtnLineAdd31 and BtnLineCancel31 in the other branch keeps their
                ' handlers from touching TxtLine31 while the line is off.
                BtnLineAdd31.Enabled = True
                BtnLineCancel31.Enabled = True
                CheckMarkers31.Enabled = True
            Else
                TxtLine31.Enabled = False
                ' TxtLine31 is emptied here as well as by BtnLineCancel31_Click, but only this
                ' path also disables the box and resets both format boxes.
                TxtLine31.Text = ""
                CbxFormatLine31.Enabled = False
                CbxFormatLine31.ResetText()
                BtnLineAdd31.Enabled = False
                BtnLineCancel31.Enabled = False
                CheckMarkers31.Enabled = False
                CheckMarkers31.Checked = False
                CbxFormatMarkers31.Enabled = False
                CbxFormatMarkers31.ResetText()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLine31_CheckedChanged event")
        End Try
    End Sub

End Class
