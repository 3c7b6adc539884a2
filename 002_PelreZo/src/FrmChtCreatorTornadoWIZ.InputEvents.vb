' Wires the tornado chart wizard's input controls to their behaviour. Add buttons pass their row's
' text box to ClickEvents, cancel buttons clear that text box, and checkboxes switch whole rows of
' controls on or off. Front and back rows each pair a text box with a dropdown and add/cancel
' buttons, while axis rows have no dropdown. The destination box and the two side label boxes
' follow the same add/cancel pattern. Click and checkbox handlers wrap their work in Try/Catch and
' send any exception to the shared NLog logger instead of letting it reach the form, and the
' top-label and pivot-label checkboxes depend on each other's state.
Imports System.ComponentModel
Imports NLog

Imports MSEXCEL = Microsoft.Office.Interop.Excel

Partial Public Class FrmChtCreatorTornadoWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger shared by every instance of the form. The click and checkbox handlers write to it
    ''' and then return normally, so a failure leaves the form open and shows nothing to the user.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

#Region "Front"
    ''' <summary>
    ''' A front add button hands its row's text box to ClickEvents with both flags False. The back
    ''' and axis add buttons make the same call, the destination button sets the second flag
    ''' instead, and the two label buttons set the third.
    ''' </summary>
    Private Sub BtnFrontAdd3_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            ClickEvents(TxtFront3, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Row 4 works like row 3. Because disabled buttons raise no Click, this only runs while
    ''' CheckFront4 is ticked.
    ''' </summary>
    Private Sub BtnFrontAdd4_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            ClickEvents(TxtFront4, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' A cancel button only clears its text box. The row's dropdown and enabled state stay as they
    ''' are, unlike unticking the row checkbox, which also resets the dropdown and disables the row.
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            TxtFront1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel2_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel2.Click
        Try
            TxtFront2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel2_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        Try
            TxtFront3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps row 2's four controls in step with its checkbox. Ticking enables the text box, the
    ''' dropdown and both buttons. Unticking disables them and wipes both the text box and the
    ''' dropdown's displayed text.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try
            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False
                ' The text is emptied on untick, so re-ticking the row starts from an empty box
                ' rather than the range it held before.
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                ' ResetText clears what the dropdown shows. Its list of items is not touched, so
                ' the same choices are offered when the row is re-enabled.
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Row 3 uses the same toggle as row 2. With the row unticked, its add and cancel buttons are
    ''' disabled and cannot raise Click, so ClickEvents is never reached for it.
    ''' </summary>
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try
            If CheckFront3.Checked = True Then
                TxtFront3.Enabled = True
                CbxFront3.Enabled = True
                BtnFrontAdd3.Enabled = True
                BtnFrontCancel3.Enabled = True
            Else
                TxtFront3.Enabled = False
                TxtFront3.Text = ""
                CbxFront3.Enabled = False
                CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False
                BtnFrontCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Row 4 uses the same toggle. The enable and disable lists must stay the same four controls,
    ''' or a control could stay live on a row that was switched off.
    ''' </summary>
    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked = True Then
                TxtFront4.Enabled = True
                CbxFront4.Enabled = True
                BtnFrontAdd4.Enabled = True
                BtnFrontCancel4.Enabled = True
            Else
                TxtFront4.Enabled = False
                TxtFront4.Text = ""
                ' The dropdown is disabled before its text is reset, and the order does not matter
                ' here. Both steps must stay in this branch so that an unticked row holds no
                ' value.
                CbxFront4.Enabled = False
                CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False
                BtnFrontCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub

#End Region

#Region "Back"

    ''' <summary>
    ''' Back rows mirror the front rows. Each back add button passes its own back text box to
    ''' ClickEvents with both flags False.
    ''' </summary>
    Private Sub BtnBackAdd1_Click(sender As Object, e As EventArgs) Handles BtnBackAdd1.Click
        Try
            ClickEvents(TxtBack1, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd2_Click(sender As Object, e As EventArgs) Handles BtnBackAdd2.Click
        Try
            ClickEvents(TxtBack2, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd3_Click(sender As Object, e As EventArgs) Handles BtnBackAdd3.Click
        Try
            ClickEvents(TxtBack3, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd4_Click(sender As Object, e As EventArgs) Handles BtnBackAdd4.Click
        Try
            ClickEvents(TxtBack4, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' The destination add button is the only caller here that passes True as ClickEvents' second
    ''' argument. What that flag changes is decided inside ClickEvents.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(TxtDest, True, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing a back row only empties its text box. The row's dropdown keeps its current text
    ''' until the row checkbox is unticked.
    ''' </summary>
    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        Try
            TxtBack1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        Try
            TxtBack2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub
    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            TxtBack3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            TxtBack4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' No checkbox in this file toggles the destination row, so this button is the only reset this
    ''' file gives the destination box.
    ''' </summary>
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub


    ''' <summary>
    ''' Back row 2 follows the front-row toggle exactly. Ticking enables four controls. Unticking
    ''' disables them and empties both the text box and the dropdown text.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack2.CheckedChanged
        Try
            If CheckBack2.Checked = True Then
                TxtBack2.Enabled = True
                CbxBack2.Enabled = True
                BtnBackAdd2.Enabled = True
                BtnBackCancel2.Enabled = True
            Else
                TxtBack2.Enabled = False
                ' Unticking wipes the back range too, so after re-ticking, the add button has to
                ' be used again.
                TxtBack2.Text = ""
                CbxBack2.Enabled = False
                CbxBack2.ResetText()
                BtnBackAdd2.Enabled = False
                BtnBackCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack2_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Back row 3 uses the same toggle. Its controls are named with the row number, so a renamed
    ''' control must also be renamed in both branches.
    ''' </summary>
    Private Sub CheckBack3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack3.CheckedChanged
        Try
            If CheckBack3.Checked = True Then
                TxtBack3.Enabled = True
                CbxBack3.Enabled = True
                BtnBackAdd3.Enabled = True
                BtnBackCancel3.Enabled = True
            Else
                TxtBack3.Enabled = False
                TxtBack3.Text = ""
                CbxBack3.Enabled = False
                CbxBack3.ResetText()
                BtnBackAdd3.Enabled = False
                BtnBackCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack3_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Back row 4 uses the same toggle. Keep it in line with CheckBack2 and CheckBack3 when
    ''' changing which controls a row owns.
    ''' </summary>
    Private Sub CheckBack4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack4.CheckedChanged
        Try
            If CheckBack4.Checked = True Then
                TxtBack4.Enabled = True
                CbxBack4.Enabled = True
                BtnBackAdd4.Enabled = True
                BtnBackCancel4.Enabled = True
            Else
                TxtBack4.Enabled = False
                TxtBack4.Text = ""
                CbxBack4.Enabled = False
                CbxBack4.ResetText()
                BtnBackAdd4.Enabled = False
                BtnBackCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack4_CheckedChanged event")
        End Try
    End Sub

#End Region

#Region "Axis"

    ''' <summary>
    ''' Axis add buttons feed the TxtXaxis boxes to ClickEvents with both flags False, the same call
    ''' the front and back rows make.
    ''' </summary>
    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            ClickEvents(TxtXaxis1, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd2_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            ClickEvents(TxtXaxis2, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd3_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            ClickEvents(TxtXaxis3, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            ClickEvents(TxtXaxis4, False, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' An axis cancel button only empties the text box. The axis checkbox and the enabled state of
    ''' the buttons are left unchanged.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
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
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis rows have no dropdown. The toggle therefore handles only the text box and its two
    ''' buttons, and unticking clears just the text box.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            If CheckAxis1.Checked = True Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                TxtXaxis1.Enabled = False
                ' The axis range is emptied on untick, so a disabled axis row keeps no value
                ' behind it.
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckAxis2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            If CheckAxis2.Checked = True Then
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True
                BtnAxisCancel2.Enabled = True
            Else
                TxtXaxis2.Enabled = False
                TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False
                BtnAxisCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Axis row 3 uses the same three-control toggle as rows 1 and 2.
    ''' </summary>
    Private Sub CheckAxis3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked = True Then
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True
                BtnAxisCancel3.Enabled = True
            Else
                TxtXaxis3.Enabled = False
                TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False
                BtnAxisCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckAxis4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked = True Then
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True
                BtnAxisCancel4.Enabled = True
            Else
                TxtXaxis4.Enabled = False
                TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False
                BtnAxisCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
        End Try
    End Sub

#End Region

#Region "Text Edits"

    ''' <summary>
    ''' The label add buttons are the only callers that pass True as ClickEvents' third argument.
    ''' The checkboxes below decide when these buttons can be clicked.
    ''' </summary>
    Private Sub BtnLeftAdd_Click(sender As Object, e As EventArgs) Handles BtnLeftAdd.Click
        Try
            ClickEvents(TxtLabelLeft, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' The right label row works like the left one and uses the same third-argument flag.
    ''' </summary>
    Private Sub BtnRightAdd_Click(sender As Object, e As EventArgs) Handles BtnRightAdd.Click
        Try
            ClickEvents(TxtLabelRight, False, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub


    ''' <summary>
    ''' Clears the left label range. The same clearing happens when top labels are unticked or pivot
    ''' labels are ticked.
    ''' </summary>
    Private Sub BtnLeftCancel_Click(sender As Object, e As EventArgs) Handles BtnLeftCancel.Click
        Try
            TxtLabelLeft.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub
    Private Sub BtnRightCancel_Click(sender As Object, e As EventArgs) Handles BtnRightCancel.Click
        Try
            TxtLabelRight.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

#End Region

#Region "Checkbox Events"
    ''' <summary>
    ''' The label rows are enabled only when top labels are on and pivot labels are off. For
    ''' example, top ticked with pivot ticked leaves all six label controls disabled, while top
    ''' ticked with pivot unticked enables all six.
    ''' </summary>
    Private Sub CheckTopLabel_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTopLabel.CheckedChanged
        Try
            If CheckTopLabel.Checked = True Then
                ' Every enable flag reads CheckPivotLabels at the moment top labels are ticked. A
                ' pivot choice made earlier is therefore applied again straight away.
                TxtLabelLeft.Enabled = Not CheckPivotLabels.Checked
                TxtLabelRight.Enabled = Not CheckPivotLabels.Checked
                BtnLeftAdd.Enabled = Not CheckPivotLabels.Checked
                BtnRightAdd.Enabled = Not CheckPivotLabels.Checked
                BtnLeftCancel.Enabled = Not CheckPivotLabels.Checked
                BtnRightCancel.Enabled = Not CheckPivotLabels.Checked
                ' The pivot-label box becomes usable again with its Checked value kept from
                ' before.
                CheckPivotLabels.Enabled = True
            Else
                ' Unticking empties both label boxes before they are disabled.
                TxtLabelLeft.ResetText()
                TxtLabelRight.ResetText()
                TxtLabelLeft.Enabled = False
                TxtLabelRight.Enabled = False
                BtnLeftAdd.Enabled = False
                BtnRightAdd.Enabled = False
                BtnLeftCancel.Enabled = False
                BtnRightCancel.Enabled = False
                ' The pivot-label box is only disabled, not unchecked. Its Checked value survives,
                ' and since that value does not change here, no CheckedChanged event fires for it.
                CheckPivotLabels.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckTopLabel_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Plot-inside can only be used while plot gap is ticked.
    ''' </summary>
    Private Sub CheckPlotGap_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPlotGap.CheckedChanged
        Try
            If CheckPlotGap.Checked Then
                CheckPlotInside.Enabled = True
            Else
                CheckPlotInside.Enabled = False
                ' Unticking plot-inside here means a disabled option cannot stay on. If it was
                ' ticked, this assignment raises CheckPlotInside's CheckedChanged event.
                CheckPlotInside.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPlotGap_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Ticking pivot labels empties and locks both label rows. Any ranges picked for them are
    ''' discarded, not hidden.
    ''' </summary>
    Private Sub CheckPivotLabels_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLabels.CheckedChanged
        Try
            If CheckPivotLabels.Checked Then
                TxtLabelLeft.ResetText()
                TxtLabelLeft.Enabled = False
                BtnLeftAdd.Enabled = False
                BtnLeftCancel.Enabled = False
                TxtLabelRight.ResetText()
                TxtLabelRight.Enabled = False
                BtnRightAdd.Enabled = False
                BtnRightCancel.Enabled = False
            Else
                ' Unticking only unlocks the label rows, and only while top labels are on. The
                ' ranges emptied on ticking are not restored and must be picked again.
                If Not CheckTopLabel.Checked Then Exit Try
                ' This point is reached only while top labels are on. That matches the state
                ' CheckTopLabel_CheckedChanged sets when pivot labels are off.
                TxtLabelLeft.Enabled = True
                BtnLeftAdd.Enabled = True
                BtnLeftCancel.Enabled = True
                TxtLabelRight.Enabled = True
                BtnRightAdd.Enabled = True
                BtnRightCancel.Enabled = True
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLabels_CheckedChanged event")
        End Try
    End Sub

#End Region

#Region "Dropdown Key Press"

    ''' <summary>
    ''' Setting Handled on every KeyPress discards typed characters, Backspace included, so no text
    ''' can be typed in. Keys that raise no KeyPress, such as the arrows, and picks made with the
    ''' mouse can still change the selection.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Back row 1's dropdown is locked to picks from its list in the same way.
    ''' </summary>
    Private Sub CbxBack1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack1.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The dropdowns of rows 2 to 4 get the same handler. Unticking a row still clears them through
    ''' ResetText, which KeyPress handling does not block.
    ''' </summary>
    Private Sub CbxFront2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront2.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront3.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront4.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The pivot format, column name and pivot name dropdowns are also limited to picks from their
    ''' lists.
    ''' </summary>
    Private Sub CbxDataFrontPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataBackPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackPivotFormat.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataFrontColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataBackColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' The pivot name dropdown accepts only list picks, so its text is always one of the items
    ''' loaded into it or empty.
    ''' </summary>
    Private Sub CbxDataPivotName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        e.Handled = True
    End Sub

#End Region

End Class
