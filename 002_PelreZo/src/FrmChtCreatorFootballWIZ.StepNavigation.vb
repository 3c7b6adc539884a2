' Runs a five-step wizard (steps 0 to 4) by moving panels between ptStart and ptRest, switching
' step-label fonts, sliding an arrow picture box and swapping the Back, Next and Create buttons.
' Next and Back call ShowStep with currentStep plus or minus one. ShowStep then stores the step it
' actually displayed in currentStep, and the next click starts from that value. When RadioPivot is
' checked, step 3 is skipped in the direction of travel and step 2 shows PanelStep2_2 instead of
' PanelStep2_1. The arrow is moved relative to where it already is, so its position depends on
' every earlier move being applied in order.
Imports NLog


Partial Public Class FrmChtCreatorFootballWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger is shared by all instances of the form; exceptions caught in this class are
    ''' logged here and not rethrown.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            ' Direction is -1 only when the target is below currentStep; re-showing the current
            ' step counts as +1, so the arrow still moves down 50.
            Dim iDirection As Integer = 1
            If stepID < currentStep Then iDirection = -1 Else iDirection = +1

            '  if radio PIVOT is selected and the target step is #3, skip it in the direction of movement
            If stepID = 3 And RadioPivot.Checked = True Then
                ' From step 2, Next asks for 3 and gets 4; from step 4, Back asks for 3 and gets
                ' 2.
                stepID = stepID + iDirection
            End If

            ' A stepID outside 0 to 4 matches no case, so no control changes, but currentStep is
            ' still set to that value below.
            Select Case stepID
                ' On the first step, Back is disabled and all three of its back colours are set to
                ' the disabled colour, so hovering or pressing gives no visual change; the arrow
                ' moves 50 pixels per step, up or down by iDirection.
                Case 0
                    '   Button Back ------------------------------------
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

                    '   Button Next  -----------------------------------
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' Step Arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)

                    ' Hide all panels
                    PanelStep1.Location = ptRest
                    ' Every step panel except the active one is parked at ptRest; step 0 has no
                    ' panel of its own, so all of them are parked here.
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest

                    ' Font - change
                    LblStep0.Font = LabelFontActive
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 1
                    '   Button Back ------------------------------------
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    '   Button Next  -----------------------------------
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' Step Arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)

                    ' Hide all panels
                    PanelStep1.Location = ptStart
                    ' BringToFront puts the active panel at the top of the z-order, so it is drawn
                    ' over any other panel near ptStart.
                    PanelStep1.BringToFront()

                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest

                    ' Font - change
                    LblStep0.Font = LabelFontDisabled
                    ' Only the active step's label gets LabelFontActive; every case resets all
                    ' five labels, so no earlier highlight is left behind.
                    LblStep1.Font = LabelFontActive
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                Case 2
                    '   Button Back ------------------------------------
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    '   Button Next  -----------------------------------
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' Hide all panels
                    PanelStep1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest

                    ' Pivot mode uses the alternative panel PanelStep2_2 for step 2, and
                    ' PanelStep2_1 stays parked.
                    If RadioPivot.Checked Then
                        PanelStep2_1.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' Forward, step 2 is reached from step 1 and the arrow moves down one slot
                        ' (50). Backward in pivot mode, step 2 is reached from step 4 because step
                        ' 3 was skipped, so the arrow moves up two slots (-100).
                        If iDirection = 1 Then
                            ' Step Arrow when moving from step 1
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)
                        Else
                            ' Step Arrow when moving from step 3 or 4
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * iDirection)
                        End If
                    Else
                        PanelStep2_1.Location = ptStart
                        PanelStep2_1.BringToFront()
                        PanelStep2_2.Location = ptRest

                        ' Step Arrow
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)
                    End If

                    ' Font - change
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled


                ' Step 3 is reached only when RadioPivot is unchecked, because the skip above
                ' turns a request for 3 into 2 or 4.
                Case 3
                    '   Button Back ------------------------------------
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    '   Button Next  -----------------------------------
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' Step Arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)

                    ' Hide all panels
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()


                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest

                    ' Font - change
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontActive
                    LblStep4.Font = LabelFontDisabled

                Case 4
                    '   Button Back ------------------------------------
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    ' Button Next  -----------------------------------
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' On the last step, Next is hidden and parked, and Create takes its place,
                    ' offset by 12 pixels on both axes from ptNextBtnStart.
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)

                    ' Step 4 can only be entered moving forward. In pivot mode it is entered from
                    ' step 2, so the arrow travels two slots (+100) instead of one (+50).
                    If RadioPivot.Checked Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * iDirection)
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * iDirection)
                    End If


                    ' Hide all panels
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()

                    PanelStep2_2.Location = ptRest

                    ' Font - change
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive

            End Select

            ' Stores the step after the pivot skip, so the next Back or Next press is computed
            ' from the step actually on screen. If an exception is thrown earlier, currentStep
            ' keeps its old value even though some controls may already have changed.
            currentStep = stepID

        Catch ex As Exception
            ' Errors are only logged; the form stays open with whatever state the controls
            ' reached.
            Log.Error(ex, "Error in Show Step procedure")

        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Closes the wizard from any step, with no confirmation.
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Try
            ' The pivot skip is left to ShowStep. Next is hidden on step 4, so this handler cannot
            ' ask for a step above 4.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        Try
            ' Back is disabled on step 0, so this handler cannot ask for a negative step.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub
End Class
