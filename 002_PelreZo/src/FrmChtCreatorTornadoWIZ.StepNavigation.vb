' Runs a six-step wizard, steps 0 to 5, by moving panels between a start point and a rest point.
' For each step it also sets the active step label's font, moves an arrow picture box and sets up
' the Back, Next and Create buttons. ShowStep is the single place where a step is shown. Next and
' Back call it with currentStep plus or minus one, and it stores the step it actually displayed,
' so the pivot-mode skip of step 3 carries into later clicks. The arrow is moved by relative
' offsets, so its place depends on every transition running in order. The Base and Comparison
' buttons swap sub-panels inside step 2, and errors in every handler are logged and swallowed.
Imports NLog

Partial Public Class FrmChtCreatorTornadoWIZ
    Inherits System.Windows.Forms.Form

    'Current step
    'Starting And Rest - Locations
    ' First button location
    'Back Buttons colors
    'Labels'font
    'Define log object for logging events

    Private Sub ShowStep(ByVal stepID As Integer)

        ' If anything throws before the end of the Select, the error is logged and currentStep
        ' keeps its old value, so the next Next or Back counts from the previous step.
        Try

            'Up - down indication variable
            Dim UpDownIndicator As Integer = 1
            ' Direction of travel is -1 only when going to a lower step; re-showing the current
            ' step counts as +1. The arrow offsets and the pivot skip both rely on this sign.
            If stepID < currentStep Then UpDownIndicator = -1 Else UpDownIndicator = 1

            'When pivot is selected skip step 3
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + UpDownIndicator
            End If

            'Show each step
            Select Case stepID
                ' Back and Next bound the range: Back is disabled at step 0 and Next is hidden at
                ' step 5, so these Cases normally see only 0 to 5. Any other value matches no
                ' Case, yet currentStep is still assigned after the Select.
                Case 0
                    ' On the first step Back is disabled, and its hover and press colours are set
                    ' to the disabled colour so the button shows no feedback.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' The arrow moves 50 pixels per step, down when moving forward and up when
                    ' moving back, relative to where the last call left it.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
                    PanelStep1.Location = ptRest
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

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
                    ' In every step only the active panel is placed at ptStart and brought to the
                    ' front, and every other step panel is parked at ptRest.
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

                    ' Pivot mode uses PanelStep2_2 as the step-2 page in place of PanelStep2_11.
                    If RadioPivot.Checked = True Then

                        PanelStep2_11.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()

                        ' Under pivot, moving forward into step 2 comes from step 1, which is one
                        ' step of 50 pixels.
                        If UpDownIndicator = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
                        Else
                            ' Moving back into step 2 under pivot comes from step 4, because step
                            ' 3 was skipped. The arrow therefore rises 100 pixels, two steps'
                            ' worth, to line up with LblStep2.
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * UpDownIndicator)
                        End If

                    Else
                        PanelStep2_11.Location = ptStart
                        PanelStep2_11.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)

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

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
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

                    ' Moving forward into step 4 under pivot comes straight from step 2, so the
                    ' arrow drops 100 pixels. Moving back from 5 is a single step of 50 pixels.
                    If RadioPivot.Checked = True And UpDownIndicator = 1 Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 100 * UpDownIndicator)
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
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

                    ' The pivot-labels option is offered only on step 4, and only when pivot is
                    ' selected.
                    If RadioPivot.Checked = True Then
                        CheckPivotLabels.Visible = True
                    Else
                        CheckPivotLabels.Visible = False
                        ' A tick left from pivot mode would keep the label rows locked.
                        CheckPivotLabels.Checked = False
                    End If

                Case 5
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    ' On the last step Next is hidden and parked, so it cannot push currentStep
                    ' past 5.
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' Create takes Next's place, offset 12 pixels right and 12 pixels down from
                    ' Next's start point. If ptNextBtnStart were (300, 400), Create would sit at
                    ' (312, 412).
                    BtnCreate.Location = New Drawing.Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * UpDownIndicator)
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

            'Set current step
            currentStep = stepID

        Catch ex As Exception
            'Log error
            Log.Error(ex, "Error in Show Step procedure")
        End Try

    End Sub

    ''' <summary>
    ''' Closes the wizard without moving to another step.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try

            ' The caller does not need to know about the pivot skip, because ShowStep redirects
            ' step 3 itself.
            ShowStep(currentStep + 1)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnNext_Click event")

        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try

            ' At step 0 Back is disabled, so this never requests step -1 through the button.
            ShowStep(currentStep - 1)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnBack_Click event")

        End Try
    End Sub

    ''' <summary>
    ''' Switches step 2 to the base layout by hiding the comparison page and showing PanelStep2_11
    ''' at the start point.
    ''' </summary>
    Private Sub BtnBase_Click(sender As Object, e As EventArgs) Handles BtnBase.Click

        Try

            PanelStep2_12.Visible = False
            PanelStep2_12.Location = ptRest

            ' PanelStep21_1 is hidden and parked first, then shown again below at a fixed
            ' position.
            PanelStep21_1.Visible = False
            PanelStep21_1.Location = ptRest

            PanelStep2_11.Visible = True
            PanelStep2_11.Location = ptStart
            PanelStep2_11.BringToFront()

            PanelStep21_1.Visible = True
            ' The sub-panel is placed at (0, 147) and brought to the front so it sits above the
            ' step-2 page.
            PanelStep21_1.Location = New Point(0, 147)
            PanelStep21_1.BringToFront()

        Catch ex As Exception

            Log.Error(ex, "Error in BtnBase_Click event")

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors BtnBase_Click for the comparison layout: PanelStep2_11 is hidden and PanelStep2_12
    ''' is shown at the start point.
    ''' </summary>
    Private Sub BtnComparison_Click(sender As Object, e As EventArgs) Handles BtnComparison.Click

        Try

            PanelStep2_11.Visible = False
            PanelStep2_11.Location = ptRest

            PanelStep22_1.Visible = False
            PanelStep22_1.Location = ptRest

            PanelStep2_12.Visible = True
            PanelStep2_12.Location = ptStart
            PanelStep2_12.BringToFront()

            PanelStep22_1.Visible = True
            ' As in the base layout, the comparison sub-panel goes to (0, 147) and is brought to
            ' the front.
            PanelStep22_1.Location = New Point(0, 147)
            PanelStep22_1.BringToFront()

        Catch ex As Exception

            Log.Error(ex, "Error in BtnBase_Click event")

        End Try

    End Sub

End Class
