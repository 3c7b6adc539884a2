' Handles the range buttons and layer check boxes of a form. Each Add button passes its paired
' text box to ClickEvents together with two Boolean flags. Each Cancel button empties its paired
' text box, and each layer check box turns one row of controls on or off. The flag pairs fall into
' three patterns: TxtDest passes True, False, the TxtLayer boxes pass False, False, and the
' TxtLayerLabel boxes pass False, True. Every handler runs inside its own Try block, so a failure
' is sent to Log.Error with the handler's name and does not propagate out of the event. The
' handlers share no state beyond the form's controls, so they may fire in any order.
Imports Excel = Microsoft.Office.Interop.Excel
Imports ObroVik.XL
Imports QlmLicenseLib
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports PelreZo.XlConst

Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

#Region "Events"

    ''' <summary>
    ''' TxtDest is the only box here that passes True as the first flag to ClickEvents; every layer
    ''' and label Add handler passes False. Any behaviour that ClickEvents ties to that flag is
    ''' therefore reached only through this button.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            Call ClickEvents(Me.TxtDest, True, False)
        Catch ex As Exception
            ' The exception is logged and swallowed. TxtDest keeps whatever ClickEvents had
            ' written before the failure, and the user can click the button again.
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The log text below carries the method name, so search the log by that name.
    ''' </summary>
    Private Sub BtnLayerCancel11_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel11.Click
        Try
            ' Cancel only empties the text box. Clear sets Text to an empty string and raises
            ' TextChanged if the box held text, so any handler attached to that event runs. The
            ' row's format combo and buttons are left as they are.
            Me.TxtLayer11.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel11_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same pattern as BtnLayerCancel11_Click, for TxtLayer12. When CheckLayer12
    ''' is cleared, its handler below disables this button, so a user click reaches this code only
    ''' while the row is switched on.
    ''' </summary>
    Private Sub BtnLayerCancel12_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel12.Click
        Try
            Me.TxtLayer12.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel12_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This is gated the same way by CheckLayer13_CheckedChanged, which disables this button and
    ''' empties TxtLayer13 when the box is unchecked.
    ''' </summary>
    Private Sub BtnLayerCancel13_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel13.Click
        Try
            Me.TxtLayer13.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel13_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel14_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel14.Click
        Try
            Me.TxtLayer14.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel14_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This empties the first x-axis box in the same way the layer Cancel buttons empty theirs.
    ''' Nothing in this handler changes which controls are enabled.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            Me.TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This clears TxtXaxis2 only. Each axis box has its own button and its own catch, so a failure
    ''' on one box is logged separately and leaves the other axis boxes untouched.
    ''' </summary>
    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            Me.TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            Me.TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            Me.TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' CheckLayer21_CheckedChanged disables this button whenever CheckLayer21 is cleared, so a
    ''' click arrives here only while that row is enabled.
    ''' </summary>
    Private Sub BtnLayerCancel21_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel21.Click
        Try
            Me.TxtLayer21.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel21_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This is gated by CheckLayer22_CheckedChanged in the same way as BtnLayerCancel21_Click.
    ''' </summary>
    Private Sub BtnLayerCancel22_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel22.Click
        Try
            Me.TxtLayer22.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel22_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This is gated by CheckLayer23_CheckedChanged. Unchecking that box already empties
    ''' TxtLayer23, so this button matters only while the row is on.
    ''' </summary>
    Private Sub BtnLayerCancel23_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel23.Click
        Try
            Me.TxtLayer23.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel23_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel24_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel24.Click
        Try
            Me.TxtLayer24.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel24_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This is the counterpart of BtnDestAdd_Click. It empties TxtDest so that a new range can be
    ''' chosen with the Add button.
    ''' </summary>
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            Me.TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Layer Add handlers pass False for both flags. ClickEvents therefore receives the same pair
    ''' for every TxtLayer box, and only the target text box differs between these handlers.
    ''' </summary>
    Private Sub BtnLayerAdd31_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd31.Click
        Try
            Call ClickEvents(Me.TxtLayer31, False, False)
        Catch ex As Exception
            ' Each Add button has its own catch, so a failed pick for TxtLayer31 is logged under
            ' this handler's name and does not stop other buttons from working.
            Log.Error(ex, "Error in BtnLayerAdd31_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The same call as BtnLayerAdd31_Click, with TxtLayer32 as the target box.
    ''' </summary>
    Private Sub BtnLayerAdd32_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd32.Click
        Try
            Call ClickEvents(Me.TxtLayer32, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd32_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd33_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd33.Click
        Try
            Call ClickEvents(Me.TxtLayer33, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd33_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd34_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd34.Click
        Try
            Call ClickEvents(Me.TxtLayer34, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd34_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Keep the log message in step when renaming, because it uses the method name.
    ''' </summary>
    Private Sub BtnLayerCancel31_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel31.Click
        ' This only empties TxtLayer31; the Add button stays usable for picking a new range into
        ' the same box.
        Try
            Me.TxtLayer31.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel31_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel32_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel32.Click
        Try
            Me.TxtLayer32.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel32_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel33_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel33.Click
        Try
            Me.TxtLayer33.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel33_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel34_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel34.Click
        Try
            Me.TxtLayer34.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel34_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This handler passes the same flags as the other TxtLayer Add handlers; only the target box,
    ''' TxtLayer41, differs.
    ''' </summary>
    Private Sub BtnLayerAdd41_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd41.Click
        Try
            Call ClickEvents(Me.TxtLayer41, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd41_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd42_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd42.Click
        Try
            Call ClickEvents(Me.TxtLayer42, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd42_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd43_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd43.Click
        Try
            Call ClickEvents(Me.TxtLayer43, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd43_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd44_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd44.Click
        Try
            Call ClickEvents(Me.TxtLayer44, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd44_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This clears the box that BtnLayerAdd41_Click fills, so the pair acts as set and reset for
    ''' one range.
    ''' </summary>
    Private Sub BtnLayerCancel41_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel41.Click
        Try
            Me.TxtLayer41.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel41_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel42_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel42.Click
        Try
            Me.TxtLayer42.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel42_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel43_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel43.Click
        Try
            Me.TxtLayer43.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel43_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel44_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel44.Click
        Try
            Me.TxtLayer44.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel44_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flag pair as the other layer Add handlers, with TxtLayer51 as the target.
    ''' </summary>
    Private Sub BtnLayerAdd51_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd51.Click
        Try
            Call ClickEvents(Me.TxtLayer51, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd51_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd52_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd52.Click
        Try
            Call ClickEvents(Me.TxtLayer52, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd52_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd53_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd53.Click
        Try
            Call ClickEvents(Me.TxtLayer53, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd53_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd54_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd54.Click
        Try
            Call ClickEvents(Me.TxtLayer54, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd54_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clears TxtLayer51, reversing whatever BtnLayerAdd51_Click placed there.
    ''' </summary>
    Private Sub BtnLayerCancel51_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel51.Click
        Try
            Me.TxtLayer51.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel51_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel52_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel52.Click
        Try
            Me.TxtLayer52.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel52_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel53_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel53.Click
        Try
            Me.TxtLayer53.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel53_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel54_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel54.Click
        Try
            Me.TxtLayer54.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel54_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flag pair as the other layer Add handlers, with TxtLayer61 as the target.
    ''' </summary>
    Private Sub BtnLayerAdd61_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd61.Click
        Try
            Call ClickEvents(Me.TxtLayer61, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd61_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd62_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd62.Click
        Try
            Call ClickEvents(Me.TxtLayer62, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd62_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd63_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd63.Click
        Try
            Call ClickEvents(Me.TxtLayer63, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd63_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd64_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd64.Click
        Try
            Call ClickEvents(Me.TxtLayer64, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd64_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clears TxtLayer61, reversing whatever BtnLayerAdd61_Click placed there.
    ''' </summary>
    Private Sub BtnLayerCancel61_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel61.Click
        Try
            Me.TxtLayer61.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel61_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel62_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel62.Click
        Try
            Me.TxtLayer62.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel62_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel63_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel63.Click
        Try
            Me.TxtLayer63.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel63_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel64_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel64.Click
        Try
            Me.TxtLayer64.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerCancel64_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The label Add handlers are the only ones that pass True as the second flag. This gives
    ''' ClickEvents a way to tell TxtLayerLabel boxes apart from TxtLayer and TxtDest boxes.
    ''' </summary>
    Private Sub BtnLayerLabelAdd1_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd1.Click
        Try
            ' The first flag stays False, so a label box is never given the flag combination used
            ' for TxtDest.
            Call ClickEvents(Me.TxtLayerLabel1, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelAdd2_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd2.Click
        Try
            Call ClickEvents(Me.TxtLayerLabel2, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelAdd3_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd3.Click
        Try
            Call ClickEvents(Me.TxtLayerLabel3, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelAdd4_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd4.Click
        Try
            Call ClickEvents(Me.TxtLayerLabel4, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd4_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelAdd5_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd5.Click
        Try
            Call ClickEvents(Me.TxtLayerLabel5, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd5_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelAdd6_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd6.Click
        Try
            Call ClickEvents(Me.TxtLayerLabel6, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelAdd6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' This empties the label box only. Picking a label again requires BtnLayerLabelAdd1, which
    ''' repeats the ClickEvents call with the label flag.
    ''' </summary>
    Private Sub BtnLayerLabelCancel1_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel1.Click
        Try
            Me.TxtLayerLabel1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelCancel2_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel2.Click
        Try
            Me.TxtLayerLabel2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelCancel3_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel3.Click
        Try
            Me.TxtLayerLabel3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelCancel4_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel4.Click
        Try
            Me.TxtLayerLabel4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnLayerLabelCancel5_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel5.Click
        Try
            Me.TxtLayerLabel5.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel5_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The last of the label Cancel handlers. Like the others, it resets nothing but its own text
    ''' box.
    ''' </summary>
    Private Sub BtnLayerLabelCancel6_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel6.Click
        Try
            Me.TxtLayerLabel6.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Switches four controls of one row together: the text box, the format combo, and the Add and
    ''' Cancel buttons. Checking enables all four. Unchecking disables them and also wipes the text
    ''' box and the combo text. For example, unchecking CheckLayer12 after a range was picked leaves
    ''' TxtLayer12 empty and greyed; checking it again enables the row, but the range must be picked
    ''' again with BtnLayerAdd12.
    ''' </summary>
    Private Sub CheckLayer12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer12.CheckedChanged
        Try
            ' CheckedChanged fires on both transitions, so this test decides which way the row is
            ' switched.
            If Me.CheckLayer12.Checked = True Then
                Me.TxtLayer12.Enabled = True
                Me.CbxFormatLayer12.Enabled = True
                Me.BtnLayerAdd12.Enabled = True
                Me.BtnLayerCancel12.Enabled = True
            Else
                Me.TxtLayer12.Enabled = False
                ' Assigning an empty string has the same effect as Clear and raises TextChanged if
                ' the box held text. This runs after Enabled is set False, so the user sees a
                ' disabled, empty box.
                Me.TxtLayer12.Text = ""
                Me.CbxFormatLayer12.Enabled = False
                ' ResetText returns the combo's Text to its default value, removing the format
                ' text shown for this row.
                Me.CbxFormatLayer12.ResetText()
                ' The buttons are disabled last. If an earlier step throws, the catch logs the
                ' exception and these buttons keep their previous state.
                Me.BtnLayerAdd12.Enabled = False
                Me.BtnLayerCancel12.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLayer12_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same switching as CheckLayer12_CheckedChanged, for TxtLayer13, CbxFormatLayer13,
    ''' BtnLayerAdd13 and BtnLayerCancel13.
    ''' </summary>
    Private Sub CheckLayer13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer13.CheckedChanged
        Try
            If Me.CheckLayer13.Checked = True Then
                Me.TxtLayer13.Enabled = True
                Me.CbxFormatLayer13.Enabled = True
                Me.BtnLayerAdd13.Enabled = True
                Me.BtnLayerCancel13.Enabled = True
            Else
                Me.TxtLayer13.Enabled = False
                ' Clearing the text on uncheck means a re-enabled row never shows a range picked
                ' before it was switched off.
                Me.TxtLayer13.Text = ""
                Me.CbxFormatLayer13.Enabled = False
                Me.CbxFormatLayer13.ResetText()
                Me.BtnLayerAdd13.Enabled = False
                Me.BtnLayerCancel13.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLayer13_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same switching as CheckLayer12_CheckedChanged, for the row built from TxtLayer14,
    ''' CbxFormatLayer14, BtnLayerAdd14 and BtnLayerCancel14.
    ''' </summary>
    Private Sub CheckLayer14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer14.CheckedChanged
        Try
            If Me.CheckLayer14.Checked = True Then
                Me.TxtLayer14.Enabled = True
                Me.CbxFormatLayer14.Enabled = True
                Me.BtnLayerAdd14.Enabled = True
                Me.BtnLayerCancel14.Enabled = True
            Else
                Me.TxtLayer14.Enabled = False
                Me.TxtLayer14.Text = ""
                Me.CbxFormatLayer14.Enabled = False
                Me.CbxFormatLayer14.ResetText()
                Me.BtnLayerAdd14.Enabled = False
                Me.BtnLayerCancel14.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLayer14_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same switching for the row built from TxtLayer21 and its combo and buttons. Disabling
    ''' BtnLayerCancel21 here is what keeps BtnLayerCancel21_Click from being reached while the row
    ''' is off.
    ''' </summary>
    Private Sub CheckLayer21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer21.CheckedChanged
        Try
            If Me.CheckLayer21.Checked = True Then
                Me.TxtLayer21.Enabled = True
                Me.CbxFormatLayer21.Enabled = True
                Me.BtnLayerAdd21.Enabled = True
                Me.BtnLayerCancel21.Enabled = True
            Else
                Me.TxtLayer21.Enabled = False
                Me.TxtLayer21.Text = ""
                Me.CbxFormatLayer21.Enabled = False
                ' The combo is reset together with the text box, so a row that is switched back on
                ' starts with neither a range nor a format.
                Me.CbxFormatLayer21.ResetText()
                Me.BtnLayerAdd21.Enabled = False
                Me.BtnLayerCancel21.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLayer21_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same switching for the row built from TxtLayer22, CbxFormatLayer22, BtnLayerAdd22 and
    ''' BtnLayerCancel22.
    ''' </summary>
    Private Sub CheckLayer22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer22.CheckedChanged
        Try
            If Me.CheckLayer22.Checked = True Then
                Me.TxtLayer22.Enabled = True
                Me.CbxFormatLayer22.Enabled = True
                Me.BtnLayerAdd22.Enabled = True
                Me.BtnLayerCancel22.Enabled = True
            Else
                Me.TxtLayer22.Enabled = False
                Me.TxtLayer22.Text = ""
                Me.CbxFormatLayer22.Enabled = False
                Me.CbxFormatLayer22.ResetText()
                Me.BtnLayerAdd22.Enabled = False
                Me.BtnLayerCancel22.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckLayer22_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same switching for the row built from TxtLayer23, CbxFormatLayer23, BtnLayerAdd23 and
    ''' BtnLayerCancel23.
    ''' </summary>
    Private Sub CheckLayer23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer23.CheckedChanged
        Try
            If Me.CheckLayer23.Checked = True Then
                Me.TxtLayer23.Enabled = True
                Me.CbxFormatLayer23.Enabled = True
                Me.BtnLayerAdd23.Enabled = True
                Me.BtnLayerCancel23.Enabled = True
            Else
                Me.TxtLayer23.Enabled = False
                Me.TxtLayer23.Text = ""
                Me.CbxFormatLayer23.Enabled = False
                Me.CbxFormatLayer23.ResetText()
                Me.BtnLayerAdd23.Enabled = False
                Me.BtnLayerCancel23.Enabled = False
            End If
        Catch ex As Exception
            ' As in every handler here, the exception is swallowed after logging, so a failed
            ' toggle does not undo the check box's new state.
            Log.Error(ex, "Error in CheckLayer23_CheckedChanged event")
        End Try
    End Sub

#End Region

End Class
