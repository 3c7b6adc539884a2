' Drives a six-step wizard (steps 0 to 5) by moving panels between the display point ptStart and
' the parking point ptRest. The Next and Back handlers only add or subtract one from currentStep
' and pass the target to ShowStep. ShowStep works out the direction, skips step 3 when RadioPivot
' is checked, places panels and buttons, highlights the active step label, shifts the pointer
' arrow from where it already is, and then records the step reached in currentStep. Because the
' arrow moves by offsets rather than to fixed points, it stays correct only while every step
' change goes through ShowStep one move at a time. BtnBase and BtnComparison switch between two
' panel pairs inside step 2 without changing currentStep.
Imports NLog

Partial Public Class FrmChtCreatorVarianceWIZ
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Procedures"

#Region "Navigation"

    ''' <summary>
    ''' Next and Back pass currentStep plus or minus one, but the step actually shown can be two
    ''' away when step 3 is skipped.
    ''' </summary>
    Private Sub ShowStep(stepID As Integer)
        'shows the specific step and does position changes to buttons, arrows and panels
        Try
            ' rest is the direction sign, with -1 for backward and 1 otherwise. It chooses which
            ' way the skip goes and scales the arrow offset. A stepID equal to currentStep counts
            ' as forward.
            Dim rest As Integer = 1
            If stepID < currentStep Then
                rest = -1
            Else
                rest = 1
            End If
            'for the different inspection method step 3 (pivot chart) is skipped if selected
            If stepID = 3 And RadioPivot.Checked = True Then
                ' With pivot selected, going forward from 2 gives 3 + 1 = 4 and going back from 4
                ' gives 3 - 1 = 2, so PanelStep3_1 is never reached in that mode.
                stepID = stepID + rest
            End If
            ' A value outside 0 to 5 matches no Case, so nothing moves, yet currentStep is still
            ' set to it below. Hiding Next at step 5 and disabling Back at step 0 keeps the
            ' buttons from producing such values.
            Select Case stepID
                Case 0
                    ' Besides the main layout, step 0 resets the step-2 sub-panels to the state
                    ' BtnBase_Click produces: PanelStep2_12 hidden, and PanelStep2_11 and
                    ' PanelStep21_1 visible and in front.
                    PanelStep2_12.Visible = False
                    PanelStep2_12.Location = ptRest
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = ptRest
                    PanelStep2_11.Visible = True
                    PanelStep2_11.Location = ptStart
                    PanelStep2_11.BringToFront()
                    PanelStep21_1.Visible = True
                    PanelStep21_1.Location = New Point(0, 147)
                    PanelStep21_1.BringToFront()

                    'disable back button
                    BtnBack.Enabled = False
                    ' Nothing comes before step 0, so Back is disabled and all three colour states
                    ' get the disabled colour, which gives no hover or press feedback.
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    'show next button that it overlay the button at other steps
                    BtnNext.Visible = True
                    ' Next and Create share one spot. Steps 0 to 4 show Next at ptNextBtnStart and
                    ' park Create at ptRest, and step 5 swaps them.
                    BtnNext.Location = ptNextBtnStart
                    'hide create button
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'move pointer arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    'position the PanelSteps
                    PanelStep1.Location = ptRest
                    ' This later assignment sends PanelStep2_11 back to ptRest, so of the reset
                    ' block above only its visibility and z-order, plus the placement of
                    ' PanelStep21_1, remain.
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    'change the Label font
                    LblStep0.Font = LabelFontActive
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 1
                    'enable back button
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    'hide create button and show next button
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    'hide create button
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'move pointer arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    'position the PanelSteps
                    PanelStep1.Location = ptStart
                    ' The cases here move PanelStep2_12 only in step 0, so after BtnComparison it
                    ' may still sit at ptStart. BringToFront keeps the active step panel above it.
                    PanelStep1.BringToFront()
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    'change the Label font
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontActive
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 2
                    'enable back button
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    'hide create button and show next button
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    'hide create button
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'position the PanelSteps
                    PanelStep1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    LblStep4.Font = LabelFontDisabled
                    PanelStep5.Location = ptRest
                    ' In pivot mode step 2 shows PanelStep2_2 in place of PanelStep2_11.
                    If RadioPivot.Checked = True Then
                        'for the different inspection method step 21 MVA must also be skipped
                        PanelStep2_11.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        'move pointer arrow
                        If rest = 1 Then
                            ' Coming forward from step 1 is a single slot, so the arrow moves 50
                            ' pixels down.
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                        Else
                            ' Coming back in pivot mode means arriving from step 4 past the
                            ' skipped step 3, so the arrow climbs two slots: 100 * -1 = -100.
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * rest)
                        End If
                    Else
                        'position the PanelSteps
                        PanelStep2_11.Location = ptStart
                        PanelStep2_11.BringToFront()
                        PanelStep2_2.Location = ptRest
                        'move pointer arrow
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    End If
                    'change the Label font
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 3
                    'enable back button
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    'hide create button and show next button
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    'hide create button
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'move pointer arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    'position the PanelSteps
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    'change the Label font
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontActive
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 4
                    'enable back button
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    'hide create button and show next button
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    'hide create button
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'move pointer arrow
                    If RadioPivot.Checked = True And rest = 1 Then
                        ' Going forward into step 4 in pivot mode comes from step 2 over step 3,
                        ' so the arrow moves two slots (+100). Going back from step 5 falls to the
                        ' Else branch and moves -50.
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * rest)
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    End If
                    'position the PanelSteps
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()
                    PanelStep5.Location = ptRest
                    'change the Label font
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive
                    LblStep5.Font = LabelFontDisabled

                Case 5
                    'enable back button
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    'hide next button and show create button
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' Create is placed 12 pixels right of and below the Next position.
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    'move pointer arrow
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * rest)
                    'position the PanelSteps
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptStart
                    PanelStep5.BringToFront()
                    'change the Label font
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontActive

            End Select
            'update global variable to current step
            currentStep = stepID
        Catch ex As Exception
            ' currentStep is assigned only after the Select Case finishes. An exception therefore
            ' leaves it at the old step even if some panels have already moved. The error is
            ' logged and not rethrown.
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Cancel closes the form directly from any step.
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ' This only adds one, and ShowStep turns a request for 3 into 4 in pivot mode.
            ' ShowStep catches its own exceptions, so this Catch sees only errors raised outside
            ' it.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' This only subtracts one. From step 4 in pivot mode, ShowStep turns the request for 3
            ' into 2.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    Private Sub BtnBase_Click(sender As Object, e As EventArgs) Handles BtnBase.Click
        Try
            ' Shows the base pair for step 2: PanelStep2_11 at ptStart, with PanelStep21_1 at (0,
            ' 147) on top. currentStep is unchanged, so the arrow, labels and buttons stay as they
            ' are.
            PanelStep2_12.Visible = False
            PanelStep2_12.Location = ptRest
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

    Private Sub BtnComparison_Click(sender As Object, e As EventArgs) Handles BtnComparison.Click
        Try
            ' Mirrors BtnBase_Click for the comparison pair. PanelStep2_11 is hidden and parked,
            ' and PanelStep2_12 takes ptStart with PanelStep22_1 at (0, 147) in front. currentStep
            ' is left alone.
            PanelStep2_11.Visible = False
            PanelStep2_11.Location = ptRest
            PanelStep22_1.Visible = False
            PanelStep22_1.Location = ptRest
            PanelStep2_12.Visible = True
            PanelStep2_12.Location = ptStart
            PanelStep2_12.BringToFront()
            PanelStep22_1.Visible = True
            PanelStep22_1.Location = New Point(0, 147)
            PanelStep22_1.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnComparison_Click event")
        End Try
    End Sub

#End Region

#End Region

End Class
