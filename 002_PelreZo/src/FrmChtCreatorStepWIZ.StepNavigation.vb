' Drives a five-step wizard form, numbered 0 to 4. It also pages through six sub-panels within one
' step and fills six field pickers from the chosen pivot. ShowStep shows one step at a time: it
' moves the active panel to ptStart, parks the others at ptRest, shifts an arrow indicator, and
' marks the active step label with LabelFontActive. When RadioPivot is checked, step 3 is skipped
' and step 2 shows PanelStep2_2 instead of PanelStep2_1. The Back and Next buttons call ShowStep
' relative to the shared currentStep field. The line buttons call ShowLine relative to
' currentLine, which ShowLine keeps between 1 and 6. Load and FormClosed set and clear
' VELBENO_Language.IsFormLoadedVELBENO around the form's lifetime.
Imports NLog

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    'Declarations Form variables meant to store and apply default preferences 


    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim DataFieldCollect As New List(Of String)

            ' Looks up the data fields of the pivot chosen in CbxDataPivotName; the same list then
            ' feeds all six field combo boxes below.
            DataFieldCollect = VELBENO_DataConnector.GetPivotDataFields(CbxDataPivotName.SelectedItem)

            ' Each of the six combo boxes loses both its items and its typed text, so no field
            ' name from a previously chosen pivot stays selected or listed.
            CbxDataPivotName1.Items.Clear()
            CbxDataPivotName1.Text = ""
            CbxDataPivotName2.Items.Clear()
            CbxDataPivotName2.Text = ""
            CbxDataPivotName3.Items.Clear()
            CbxDataPivotName3.Text = ""
            CbxDataPivotName4.Items.Clear()
            CbxDataPivotName4.Text = ""
            CbxDataPivotName5.Items.Clear()
            CbxDataPivotName5.Text = ""
            CbxDataPivotName6.Items.Clear()
            CbxDataPivotName6.Text = ""

            ' The loop is 1-based and reads index i - 1, so every field is added in list order. An
            ' empty list runs no iterations and leaves all six boxes empty.
            For i = 1 To DataFieldCollect.Count
                CbxDataPivotName1.Items.Add(DataFieldCollect(i - 1))
                CbxDataPivotName2.Items.Add(DataFieldCollect(i - 1))
                CbxDataPivotName3.Items.Add(DataFieldCollect(i - 1))
                CbxDataPivotName4.Items.Add(DataFieldCollect(i - 1))
                CbxDataPivotName5.Items.Add(DataFieldCollect(i - 1))
                CbxDataPivotName6.Items.Add(DataFieldCollect(i - 1))
            Next

            ' A non-empty pivot selection enables the axis, grand total and smart sort options;
            ' otherwise all three are disabled.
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
            ' Errors are only logged. If the lookup or a refill fails partway, some combo boxes
            ' may already be cleared or only partly filled.
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub FrmChtCreatorStepWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form the same way Cancel does, so FormClosed still resets the
            ' loaded flag.
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorStepWIZ_KeyDown event")
        End Try
    End Sub


    Private Sub FrmChtCreatorStepWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Marks the form as loaded; FormClosed clears the flag again on every close path, whether
        ' Escape, Cancel or the window's own close.
        VELBENO_Language.IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorStepWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub


    ''' <summary>
    ''' Moves the wizard to stepID. On Next, the target is currentStep + 1; on Back, currentStep -
    ''' 1.
    ''' </summary>
    Private Sub ShowStep(stepID As Integer)
        Try
            ' The direction is +1 when moving forward or staying put and -1 when moving back. It
            ' decides whether the arrow moves down or up and which way a skipped step is stepped
            ' over.
            Dim offset As Integer = 1
            If stepID < currentStep Then
                offset = -1
            Else
                offset = 1
            End If

            ' In pivot mode step 3 is stepped over in the direction of travel. For example, at
            ' step 2 Next asks for 3, offset is 1, so step 4 is shown; at step 4 Back asks for 3,
            ' offset is -1, so step 2 is shown.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + offset
            End If

            Select Case stepID
                Case 0
                    ' Step 0 is the first step, so Back is disabled and given the disabled colour
                    ' for all three button states. This keeps Back from ever requesting step -1.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' The arrow is moved relative to where it already is, not to a fixed spot. Its
                    ' position is only right if ShowStep runs exactly once per step change, 50
                    ' pixels per step.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    LblStep0.Font = LabelFontActive
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 1
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                    ' Only the active panel sits at ptStart and is brought to the front; the
                    ' others are parked at ptRest.
                    PanelStep1.Location = ptStart
                    PanelStep1.BringToFront()
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontActive
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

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
                    ' In pivot mode step 2 shows PanelStep2_2 rather than PanelStep2_1.
                    If RadioPivot.Checked Then
                        PanelStep2_1.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' The arrow distance depends on the direction. Coming forward from step 1
                        ' crosses one step, +50. Coming back from step 4 in pivot mode crosses the
                        ' skipped step 3 as well, so -100.
                        If offset = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                        Else
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * offset))
                        End If
                    Else
                        PanelStep2_1.Location = ptStart
                        PanelStep2_1.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                    End If
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 3
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    ' Step 3 is only reached when RadioPivot is not checked, because the pivot
                    ' skip above redirects it to step 2 or 4.
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()
                    PanelStep4.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontActive
                    LblStep4.Font = LabelFontDisabled

                Case 4
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    ' On the last step Next is hidden and parked, so it can never ask for step 5.
                    ' Create takes its place instead.
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' Create is placed 12 pixels right of and below Next's usual spot.
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    ' Reaching step 4 in pivot mode comes straight from step 2, so the arrow
                    ' travels two steps, +100, instead of one.
                    If RadioPivot.Checked Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * offset))
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * offset))
                    End If
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()
                    PanelStep2_2.Location = ptRest
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive
            End Select

            ' Stored after the pivot skip has been applied, so after any Back or Next in pivot
            ' mode currentStep holds 2 or 4, never 3. A value outside 0 to 4 matches no case,
            ' which leaves the layout unchanged, but it would still be stored here.
            currentStep = stepID

        Catch ex As Exception
            ' A failure partway through can leave some panels moved and others not, and
            ' currentStep is then not updated.
            Log.Error(ex, "Error in Show Step procedure")
        End Try

    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Closing raises FormClosed, which clears the loaded flag.
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ' Bounds come from the buttons themselves: Next is hidden on step 4, so this never
            ' asks for a step past 4.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub


    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' Back is disabled on step 0, so this never asks for a step below 0.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    Private Sub BtnChangeLinePrevious_Click(sender As Object, e As EventArgs) Handles BtnChangeLinePrevious.Click
        Try
            ShowLine(currentLine - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnChangeLinePrevious_Click event")
        End Try
    End Sub

    Private Sub BtnChangeLineNext_Click(sender As Object, e As EventArgs) Handles BtnChangeLineNext.Click
        Try
            ShowLine(currentLine + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnChangeLineNext_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Shows one of six sub-panels. The chosen one is made visible at (0, 147) and brought to
    ''' front; the other five are hidden and moved to (500, 500).
    ''' </summary>
    Private Sub ShowLine(LineID As Integer)
        Try
            ' Only values 1 to 6 change any panel. Any other LineID falls through with the current
            ' panel left as it is.
            Select Case LineID
                Case 1
                    PanelStep21_2.Visible = False
                    PanelStep21_2.Location = New Point(500, 500)
                    PanelStep21_3.Visible = False
                    PanelStep21_3.Location = New Point(500, 500)
                    PanelStep21_4.Visible = False
                    PanelStep21_4.Location = New Point(500, 500)
                    PanelStep21_5.Visible = False
                    PanelStep21_5.Location = New Point(500, 500)
                    PanelStep21_6.Visible = False
                    PanelStep21_6.Location = New Point(500, 500)
                    PanelStep21_1.Visible = True
                    PanelStep21_1.Location = New Point(0, 147)
                    PanelStep21_1.BringToFront()

                Case 2
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = New Point(500, 500)
                    PanelStep21_3.Visible = False
                    PanelStep21_3.Location = New Point(500, 500)
                    PanelStep21_4.Visible = False
                    PanelStep21_4.Location = New Point(500, 500)
                    PanelStep21_5.Visible = False
                    PanelStep21_5.Location = New Point(500, 500)
                    PanelStep21_6.Visible = False
                    PanelStep21_6.Location = New Point(500, 500)
                    PanelStep21_2.Visible = True
                    PanelStep21_2.Location = New Point(0, 147)
                    PanelStep21_2.BringToFront()

                Case 3
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = New Point(500, 500)
                    PanelStep21_2.Visible = False
                    PanelStep21_2.Location = New Point(500, 500)
                    PanelStep21_4.Visible = False
                    PanelStep21_4.Location = New Point(500, 500)
                    PanelStep21_5.Visible = False
                    PanelStep21_5.Location = New Point(500, 500)
                    PanelStep21_6.Visible = False
                    PanelStep21_6.Location = New Point(500, 500)
                    PanelStep21_3.Visible = True
                    PanelStep21_3.Location = New Point(0, 147)
                    PanelStep21_3.BringToFront()

                Case 4
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = New Point(500, 500)
                    PanelStep21_2.Visible = False
                    PanelStep21_2.Location = New Point(500, 500)
                    PanelStep21_3.Visible = False
                    PanelStep21_3.Location = New Point(500, 500)
                    PanelStep21_5.Visible = False
                    PanelStep21_5.Location = New Point(500, 500)
                    PanelStep21_6.Visible = False
                    PanelStep21_6.Location = New Point(500, 500)
                    PanelStep21_4.Visible = True
                    PanelStep21_4.Location = New Point(0, 147)
                    PanelStep21_4.BringToFront()

                Case 5
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = New Point(500, 500)
                    PanelStep21_2.Visible = False
                    PanelStep21_2.Location = New Point(500, 500)
                    PanelStep21_3.Visible = False
                    PanelStep21_3.Location = New Point(500, 500)
                    PanelStep21_4.Visible = False
                    PanelStep21_4.Location = New Point(500, 500)
                    PanelStep21_6.Visible = False
                    PanelStep21_6.Location = New Point(500, 500)
                    PanelStep21_5.Visible = True
                    PanelStep21_5.Location = New Point(0, 147)
                    PanelStep21_5.BringToFront()

                Case 6
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = New Point(500, 500)
                    PanelStep21_2.Visible = False
                    PanelStep21_2.Location = New Point(500, 500)
                    PanelStep21_3.Visible = False
                    PanelStep21_3.Location = New Point(500, 500)
                    PanelStep21_4.Visible = False
                    PanelStep21_4.Location = New Point(500, 500)
                    PanelStep21_5.Visible = False
                    PanelStep21_5.Location = New Point(500, 500)
                    PanelStep21_6.Visible = True
                    PanelStep21_6.Location = New Point(0, 147)
                    PanelStep21_6.BringToFront()
            End Select

            ' Clamps the stored line to the range 1 to 6, so repeated Previous or Next at either
            ' end keeps currentLine at that end. For example, ShowLine(0) stores 1 and ShowLine(7)
            ' stores 6, while the visible panel stays the same.
            If LineID <= 0 Then
                currentLine = 1
            ElseIf LineID >= 6 Then
                currentLine = 6
            Else
                currentLine = LineID
            End If

        Catch ex As Exception
            ' If a panel update throws, only the log records it, and currentLine keeps its
            ' previous value.
            Log.Error(ex, "Error in ShowLine procedure")
        End Try
    End Sub


End Class
