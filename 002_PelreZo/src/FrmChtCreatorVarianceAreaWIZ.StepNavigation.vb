' Drives a six-step chart wizard (steps 0 to 5) in which Next and Back call ShowStep with
' currentStep plus or minus one. ShowStep shows a step by moving its panel to ptStart and parking
' the others at ptRest, slides an arrow picture, sets the button states and highlights one step
' label. When RadioPivot is checked, step 3 is skipped in whichever direction the user is moving.
' Choosing a pivot fills both column combo boxes with that pivot's data fields, and two buttons
' switch between base and comparison source panels. Caught exceptions are logged through Log.Error
' and not rethrown.
Imports NLog

Partial Public Class FrmChtCreatorVarianceAreaWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the front and back column lists each time a different pivot is selected, so the
    ''' lists always match the current pivot.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim DataColumns As New List(Of String)
            ' The empty list created above is replaced at once by the list that GetPivotDataFields
            ' returns for the selected pivot name.
            DataColumns = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))
            ' Clearing both the items and the text removes the previous pivot's columns and any
            ' value left showing in the box.
            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""

            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""

            ' The loop counts from 1, so each item is read at cyc - 1; with three fields it reads
            ' indices 0, 1 and 2. Both combo boxes receive the same fields in the same order.
            For cyc As Integer = 1 To DataColumns.Count
                CbxDataFrontColumnName.Items.Add(DataColumns(cyc - 1))
                CbxDataBackColumnName.Items.Add(DataColumns(cyc - 1))
            Next
            ' The three pivot options can only be used while a non-empty pivot name is selected;
            ' otherwise they are disabled.
            If CbxDataPivotName.SelectedItem <> "" Then
                CheckAxisPivot.Enabled = True
                CheckGrandTotal.Enabled = True
                CheckSmartSort.Enabled = True
            Else
                CheckAxisPivot.Enabled = False
                CheckGrandTotal.Enabled = False
                CheckSmartSort.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub


    Private Sub FrmChtCreatorVarianceAreaWIZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form, the same as pressing Cancel.
            If e.KeyCode = Keys.Escape Then Me.Close() 'Press Escape to quit
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorVarianceAreaWIZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared flag is set here on load and cleared again in FormClosed, so it stays true
        ' only while this form is open.
        VELBENO_Language.IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub
    Private Sub FrmChtCreatorVarianceAreaWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub
    ''' <summary>
    ''' Lays out one wizard step and records it as the current step. Moving to a lower step sets
    ''' UpDown to -1. Moving to a higher or equal step sets it to +1. UpDown decides which way step
    ''' 3 is skipped and which way the arrow moves.
    ''' </summary>
    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            Dim UpDown As Integer = 1
            If stepID < currentStep Then
                UpDown = -1
            Else
                UpDown = 1
            End If
            ' In pivot mode, step 3 is skipped in the direction of travel. Pressing Next at step 2
            ' asks for 3 and lands on 4. Pressing Back at step 4 asks for 3 and lands on 2.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + UpDown
            End If

            ' Only values 0 to 5 change the layout. Any other value leaves the controls as they
            ' are, but it is still stored in currentStep below.
            Select Case stepID
                Case 0
                    'Sources
                    PanelStep2_12.Visible = False
                    ' Resets the source area to the base pair of panels, the same way
                    ' BtnBase_Click does.
                    PanelStep2_12.Location = ptRest
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = ptRest

                    PanelStep2_11.Visible = True
                    PanelStep2_11.Location = ptStart
                    PanelStep2_11.BringToFront()

                    PanelStep21_1.Visible = True
                    PanelStep21_1.Location = New Point(0, 147)
                    PanelStep21_1.BringToFront()

                    ' Back is disabled on the first step. Its hover and pressed colours are also
                    ' set to the disabled colour so it gives no visual feedback.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' The arrow moves relative to where it is now, 50 pixels per step, so its
                    ' position builds up over the sequence of moves. Arriving at step 0 from step
                    ' 1 moves it up 50.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)


                    PanelStep1.Location = ptRest
                    ' This moves PanelStep2_11 back to ptRest after it was placed at ptStart
                    ' above, so at step 0 it ends up parked.
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest

                    LblStep0.Font = LabelFontActive
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled
                Case 1

                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                    PanelStep1.Location = ptStart
                    PanelStep1.BringToFront()
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontActive
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled
                Case 2
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PanelStep1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    LblStep4.Font = LabelFontDisabled
                    PanelStep5.Location = ptRest

                    ' Pivot mode shows PanelStep2_2 at step 2, and the other mode shows
                    ' PanelStep2_11.
                    If RadioPivot.Checked = True Then
                        PanelStep2_11.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' Going back into step 2 in pivot mode comes from step 4 past the skipped
                        ' step 3, so the arrow moves up 100 (100 × -1). Going forward from step 1
                        ' moves it down 50.
                        If UpDown = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                        Else
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * UpDown)
                        End If
                    Else
                        PanelStep2_11.Location = ptStart
                        PanelStep2_11.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                    End If

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 3
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontActive
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled
                Case 4
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' Going forward into step 4 in pivot mode comes from step 2 past step 3, so
                    ' the arrow moves down 100. Coming back from step 5 moves it up 50.
                    If RadioPivot.Checked = True And UpDown = 1 Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * UpDown)
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                    End If
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()
                    PanelStep5.Location = ptRest

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive
                    LblStep5.Font = LabelFontDisabled
                Case 5
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    ' On the last step, Create takes the place of Next.
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' Create is placed 12 pixels right of and 12 pixels below Next's usual spot.
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDown)
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptStart
                    PanelStep5.BringToFront()


                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontActive
            End Select
            ' Stores the step actually shown, after any skip, so the next Next or Back works from
            ' the right place. If an exception is thrown earlier in the method, currentStep keeps
            ' its old value.
            currentStep = stepID
        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try

    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Try
            ' Next is hidden on step 5, so this call never asks for a step above 5.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        Try
            ' Back is disabled on step 0, so this call never asks for a step below 0.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Switches the source area to the base pair. It hides the comparison panel PanelStep2_12, then
    ''' shows PanelStep2_11 at ptStart and PanelStep21_1 at (0, 147), bringing both to the front.
    ''' </summary>
    Private Sub BtnBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBase.Click
        Try


            'Sources
            PanelStep2_12.Visible = False
            PanelStep2_12.Location = ptRest
            ' PanelStep21_1 is hidden and parked first, then shown again below at its fixed spot
            ' and brought to the front.
            PanelStep21_1.Visible = False
            PanelStep21_1.Location = ptRest

            PanelStep2_11.Visible = True
            PanelStep2_11.Location = ptStart
            PanelStep2_11.BringToFront()

            PanelStep21_1.Visible = True
            PanelStep21_1.Location = New Point(0, 147)
            PanelStep21_1.BringToFront()


        Catch ex As Exception
            Log.Error(ex, "Error in BtnBase_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Switches the source area to the comparison pair. It hides PanelStep2_11, then shows
    ''' PanelStep2_12 at ptStart and PanelStep22_1 at (0, 147), bringing both to the front.
    ''' </summary>
    Private Sub BtnComparison_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnComparison.Click
        Try


            PanelStep2_11.Visible = False
            PanelStep2_11.Location = ptRest
            ' PanelStep22_1 is hidden and parked first, then shown again below at its fixed spot.
            PanelStep22_1.Visible = False
            PanelStep22_1.Location = ptRest

            PanelStep2_12.Visible = True
            PanelStep2_12.Location = ptStart
            PanelStep2_12.BringToFront()

            PanelStep22_1.Visible = True
            PanelStep22_1.Location = New Point(0, 147)
            PanelStep22_1.BringToFront()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBase_Click event")
        End Try
    End Sub


    ''' <summary>
    ''' The front marker format can only be chosen while front markers are checked.
    ''' </summary>
    Private Sub CheckPivotMarkersFront_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckPivotMarkersFront.CheckedChanged
        Try
            If CheckPivotMarkersFront.Checked = True Then
                CbxPivotMarkersFormatFront.Enabled = True
            Else
                CbxPivotMarkersFormatFront.Enabled = False
                ' When the box is unchecked, setting SelectedIndex to -1 clears the selection, so
                ' no format is left chosen for markers that are turned off.
                CbxPivotMarkersFormatFront.SelectedIndex = -1
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkersFront_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the front handler for the back series. Unchecking disables the back format box and
    ''' clears its selection.
    ''' </summary>
    Private Sub CheckPivotMarkersBack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckPivotMarkersBack.CheckedChanged
        Try
            If CheckPivotMarkersBack.Checked = True Then
                CbxPivotMarkersFormatBack.Enabled = True
            Else
                CbxPivotMarkersFormatBack.Enabled = False
                CbxPivotMarkersFormatBack.SelectedIndex = -1
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkersFront_CheckedChanged event")
        End Try
    End Sub
End Class
