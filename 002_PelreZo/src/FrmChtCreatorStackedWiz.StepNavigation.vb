' Runs the step navigation of a stacked-chart creation wizard. ShowStep shows one step: it moves
' that step's panel to ptStart and every other step panel to ptRest, sets the Back, Next and
' Create buttons, marks the active step label in the active font and moves an arrow picture 50
' pixels for each step crossed. ShowLine does the same for six sub-panels inside a step. The Next,
' Back and line buttons call these methods with the shared currentStep or currentLine plus or
' minus one. When RadioPivot is checked, step 3 is skipped and the arrow covers both steps in one
' move. Choosing a pivot source refills six field combo boxes and enables the pivot options.
Option Strict Off
Option Explicit On

Imports NLog

Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim strFields As New List(Of String)
            ' The fields are fetched before anything is cleared, so if this call throws, the six
            ' combo boxes keep their old items and text and only the catch block runs.
            strFields = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))
            ' Items and Text are both reset, so a field typed or chosen for the previous pivot
            ' cannot stay in the box after the list is refilled.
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
            ' The same field list goes into all six boxes in the returned order. An empty list
            ' leaves all six boxes empty, and the loop uses i - 1 because it runs from 1.
            For i As Integer = 1 To strFields.Count
                CbxDataPivotName1.Items.Add(strFields(i - 1))
                CbxDataPivotName2.Items.Add(strFields(i - 1))
                CbxDataPivotName3.Items.Add(strFields(i - 1))
                CbxDataPivotName4.Items.Add(strFields(i - 1))
                CbxDataPivotName5.Items.Add(strFields(i - 1))
                CbxDataPivotName6.Items.Add(strFields(i - 1))
            Next
            ' With Option Strict Off, the Object SelectedItem is compared to a string through late
            ' binding. Any selected name that is not empty enables the three pivot options, and an
            ' empty one disables them.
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
            ' Errors are logged and swallowed, so the form stays open in whatever partly filled
            ' state the handler reached.
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub

    '------------------------------------------------- Events ------------------------------------------------------
    Private Sub FrmChtCreatorStackedWiz_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the wizard the same way BtnCancel does, with no confirmation.
            If e.KeyCode = Keys.Escape Then Me.Close()
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorStackedWiz_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorStackedWiz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The shared flag is set here and cleared again in FormClosed, so it is True while this
        ' form is open.
        VELBENO_Language.IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorStackedWiz_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This runs however the form closes (Escape, Cancel or the window's close box), so the
        ' flag is always reset.
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

    '------------------------------------------------- Procedures --------------------------------------------------
    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            ' Direction is +1 when moving forward and -1 when moving back. Asking for the current
            ' step again counts as forward. The arrow offsets below are multiplied by this value.
            Dim direction As Integer = 1
            If stepID < currentStep Then
                direction = -1
            Else
                direction = 1
            End If

            ' Step 3 does not apply to pivot data, so in pivot mode it is skipped in the direction
            ' of travel. For example, Next from step 2 asks for 3 and gets 4, and Back from step 4
            ' asks for 3 and gets 2.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + direction
            End If

            ' Every case follows the same pattern. One panel goes to ptStart and is brought to the
            ' front, all others are parked at ptRest, and only the matching step label gets
            ' LabelFontActive. Back is disabled at step 0 and Next is hidden at step 5, so the
            ' buttons keep stepID between 0 and 5.
            Select Case stepID
                Case 0
                    ' On the first step, Back is disabled and its normal, hover and pressed colors
                    ' are all set to the disabled color, so it gives no visual feedback.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' Step 0 can only be reached from step 1 with Back, so direction is -1 here
                    ' and the arrow moves up 50 pixels.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    PanelStep2_2.Location = ptRest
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
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    ' Only this panel goes to ptStart, and BringToFront makes sure it is drawn
                    ' above any panel that overlaps it.
                    PanelStep1.Location = ptStart
                    PanelStep1.BringToFront()
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    PanelStep2_2.Location = ptRest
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
                    PanelStep5.Location = ptRest
                    ' Step 2 has two variants: PanelStep2_2 for pivot data and PanelStep2_1
                    ' otherwise. Whichever is not used is parked at ptRest.
                    If RadioPivot.Checked = True Then
                        PanelStep2_1.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' Going forward from step 1 crosses one step, so the arrow moves 50 down.
                        ' Going back in pivot mode arrives here from step 4 with step 3 skipped,
                        ' so the arrow moves 100 up to cross both steps.
                        If direction = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                        Else
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * direction))
                        End If
                    Else
                        ' Without pivot data, step 2 is reached only from steps 1 or 3, so a
                        ' single 50-pixel move is enough in either direction.
                        PanelStep2_1.Location = ptStart
                        PanelStep2_1.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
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
                    ' Step 3 is only reached in non-pivot mode because of the skip above, so its
                    ' arrow move is always one step.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptRest
                    PanelStep2_2.Location = ptRest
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
                    ' In pivot mode, going forward arrives from step 2 with step 3 skipped, so the
                    ' arrow moves 100 down. Going back from step 5, or any move without pivot
                    ' data, crosses one step and moves 50.
                    If RadioPivot.Checked = True And direction = 1 Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * direction))
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    End If

                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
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
                    ' LayerCheck runs every time step 4 is shown, after the panels and labels are
                    ' set, in either direction.
                    LayerCheck()
                Case 5
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    ' On the last step, Next is hidden and parked at ptRest, and Create takes its
                    ' place. For example, if ptNextBtnStart is (400, 300), Create is placed at
                    ' (412, 312).
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    PanelStep5.Location = ptStart
                    PanelStep5.BringToFront()
                    PanelStep2_2.Location = ptRest
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontActive
            End Select
            ' The adjusted stepID is stored, so in pivot mode currentStep becomes 4 rather than 3.
            ' The next Back then asks for 3 and is skipped correctly to 2.
            currentStep = stepID
        Catch ex As Exception
            ' An exception skips the assignment above, so currentStep keeps its old value even if
            ' some controls were already moved.
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ' currentStep + 1 may be 3 in pivot mode. ShowStep handles the skip, so this handler
            ' does not need to.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' Back always asks for the step just below. ShowStep turns a request for 3 into 2 when
            ' RadioPivot is checked.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    Private Sub BtnChangeLinePrevious_Click(sender As Object, e As EventArgs) _
        Handles BtnChangeLinePrevious.Click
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

    Private Sub ShowLine(ByVal LineID As Integer)
        Try
            ' Each case hides the other five sub-panels and moves them to (500, 500). It then
            ' shows the requested one at (0, 147) and brings it to the front, so exactly one of
            ' the six is visible after any value from 1 to 6.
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
            ' Values outside 1 to 6 change no panel but are clamped here, so currentLine always
            ' stays between 1 and 6. For example, 0 stores 1 and 7 stores 6.
            If LineID <= 0 Then
                currentLine = 1
            ElseIf LineID >= 6 Then
                currentLine = 6
            Else
                currentLine = LineID
            End If
        Catch ex As Exception
            ' Errors are logged without rethrowing. If a case fails partway, some sub-panels may
            ' already be hidden while currentLine keeps its old value.
            Log.Error(ex, "Error in ShowLine procedure")
        End Try
    End Sub

    Private Sub CheckTopLineMarker_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckTopLineMarker.CheckedChanged
        ' The settings panel is 125 pixels high while the marker box is checked and 55 when it is
        ' not. Its width never changes.
        If CheckTopLineMarker.Checked = True Then
            PanelSettingsTopLine.Size = New Size(PanelSettingsTopLine.Width, 125)
        Else
            PanelSettingsTopLine.Size = New Size(PanelSettingsTopLine.Width, 55)
        End If
    End Sub
End Class
