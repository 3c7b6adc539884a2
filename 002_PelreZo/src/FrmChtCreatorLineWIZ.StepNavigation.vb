' Runs a step-by-step line chart wizard on a form. Next and Back call ShowStep with the stored
' step plus or minus one. ShowStep moves one step panel into view, parks the others, updates the
' step labels, buttons and marker arrow, and records the step it landed on in currentStep. When
' RadioPivot is checked, step 3 is skipped in both directions, so the arrow jumps twice as far on
' those moves. The previous and next line buttons separately go through ShowLine, which shows one
' of six line panels and keeps currentLine between 1 and 6. Choosing a pivot refills six field
' combo boxes from one field list, and every handler logs exceptions and swallows them.
Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all instances of the form; every Catch block writes to it instead of rethrowing,
    ''' so errors never reach the user.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#Region "Line Wizard Code"

    ''' <summary>
    ''' Loads the data fields of the chosen pivot and puts that one list into all six field combo
    ''' boxes, so each line can pick from the same fields. It also turns the three pivot options on
    ''' or off depending on whether a pivot is selected.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim DataFieldsColl As New List(Of String)

            ' The fields are fetched before anything is cleared. If this call throws, the Catch
            ' below runs first, and the six combo boxes keep the items from the previous pivot.
            DataFieldsColl = VELBENO_DataConnector.GetPivotDataFields(CbxDataPivotName.SelectedItem)

            ' Both Items and Text are reset, so no field typed or chosen for the previous pivot
            ' stays visible after the switch.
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

            ' The counter is 1-based and the list is 0-based, hence i - 1. If the list is empty,
            ' the loop does not run and all six boxes stay empty.
            For i = 1 To DataFieldsColl.Count
                CbxDataPivotName1.Items.Add(DataFieldsColl(i - 1))
                CbxDataPivotName2.Items.Add(DataFieldsColl(i - 1))
                CbxDataPivotName3.Items.Add(DataFieldsColl(i - 1))
                CbxDataPivotName4.Items.Add(DataFieldsColl(i - 1))
                CbxDataPivotName5.Items.Add(DataFieldsColl(i - 1))
                CbxDataPivotName6.Items.Add(DataFieldsColl(i - 1))
            Next

            'for line 2 enable options
            If CbxDataPivotName.SelectedItem <> "" Then
                CheckAxisPivot.Enabled = True
                CheckGrandTotal.Enabled = True
                CheckSmartSort.Enabled = True
            Else
                ' With no pivot name, the three options are greyed out again, so leftover checks
                ' cannot be changed.
                CheckAxisPivot.Enabled = False
                CheckGrandTotal.Enabled = False
                CheckSmartSort.Enabled = False
            End If

        Catch ex As Exception
            ' Logged only; the form stays open in whatever state the steps before the failure left
            ' it.
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Escape works like the Cancel button and closes the form without creating anything.
    ''' </summary>
    Private Sub FrmChtCreatorLineWIZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorLineWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorLineWIZ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This shared flag is set here and cleared in FormClosed. Both must stay paired, or the
        ' flag would report the form as loaded after it is gone.
        VELBENO_Language.IsFormLoadedVELBENO = True
        'Create button first
        BtnCreate.Focus()
    End Sub

    ''' <summary>
    ''' Clears the flag that Load set, whether the form closes by Cancel, by Escape or by any other
    ''' route.
    ''' </summary>
    Private Sub FrmChtCreatorLineWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Shows wizard step stepID (0 to 4). Each case places one step panel at ptStart and brings it
    ''' to the front, and parks the other panels at ptRest. It bolds the matching step label, sets
    ''' the Back, Next and Create buttons, and moves the arrow by a signed offset. The step actually
    ''' shown is stored in currentStep, which the Next and Back handlers rely on.
    ''' </summary>
    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            'Show Step <stepID>
            Dim modifier = 1 'normal move
            ' The direction is found by comparing with the stored step. For example, Back from
            ' step 4 calls ShowStep(3), and 3 < 4 gives -1. A request for the current step itself
            ' counts as forward.
            If stepID < currentStep Then
                modifier = -1 'when Step <stepID> comes before the current step
            Else
                modifier = 1
            End If
            'When Adjust Data axis look selected skip Categories
            If stepID = 3 And RadioPivot.Checked Then stepID += modifier
            ' A stepID outside 0 to 4 matches no case, so no control changes, but it is still
            ' written to currentStep below.
            Select Case stepID
                Case 0
                    ' shift all panels right to hide them
                    Me.BtnBack.Enabled = False
                    Me.BtnBack.BackColor = BtnBackColorDisabled
                    Me.BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    Me.BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    Me.BtnNext.Visible = True
                    Me.BtnNext.Location = Me.ptNextBtnStart
                    Me.BtnCreate.Visible = False
                    Me.BtnCreate.Location = Me.ptRest
                    ' The arrow moves 50 pixels per step, up when going back and down when going
                    ' forward. From step 1, Back moves it up 50.
                    Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                    Me.PanelStep1.Location = Me.ptRest
                    Me.PanelStep2_1.Location = Me.ptRest
                    Me.PanelStep3_1.Location = Me.ptRest
                    Me.PanelStep4.Location = Me.ptRest
                    Me.PanelStep2_2.Location = Me.ptRest

                    Me.LblStep0.Font = Me.LabelFontActive
                    Me.LblStep1.Font = Me.LabelFontDisabled
                    Me.LblStep2.Font = Me.LabelFontDisabled
                    Me.LblStep3.Font = Me.LabelFontDisabled
                    Me.LblStep4.Font = Me.LabelFontDisabled


                Case 1
                    Me.BtnBack.Enabled = True
                    Me.BtnBack.BackColor = Me.BtnBackColorEnabledMain
                    Me.BtnBack.FlatAppearance.MouseOverBackColor = Me.BtnBackColorEnabledOver
                    Me.BtnBack.FlatAppearance.MouseDownBackColor = Me.BtnBackColorEnabledDown
                    Me.BtnNext.Visible = True
                    Me.BtnNext.Location = Me.ptNextBtnStart
                    Me.BtnCreate.Visible = False
                    Me.BtnCreate.Location = Me.ptRest
                    Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                    ' ptStart is where the visible step panel sits. Every other panel is moved to
                    ' ptRest, and BringToFront keeps the chosen panel above any panel that
                    ' overlaps it.
                    Me.PanelStep1.Location = Me.ptStart
                    Me.PanelStep1.BringToFront()
                    Me.PanelStep2_1.Location = Me.ptRest
                    Me.PanelStep3_1.Location = Me.ptRest
                    Me.PanelStep4.Location = Me.ptRest
                    Me.PanelStep2_2.Location = Me.ptRest

                    Me.LblStep0.Font = Me.LabelFontDisabled
                    Me.LblStep1.Font = Me.LabelFontActive
                    Me.LblStep2.Font = Me.LabelFontDisabled
                    Me.LblStep3.Font = Me.LabelFontDisabled
                    Me.LblStep4.Font = Me.LabelFontDisabled

                ' Step 2 has two panels. PanelStep2_2 is used when RadioPivot is checked, and
                ' PanelStep2_1 otherwise.
                Case 2
                    Me.BtnBack.Enabled = True
                    Me.BtnBack.BackColor = Me.BtnBackColorEnabledMain
                    Me.BtnBack.FlatAppearance.MouseOverBackColor = Me.BtnBackColorEnabledOver
                    Me.BtnBack.FlatAppearance.MouseDownBackColor = Me.BtnBackColorEnabledDown
                    Me.BtnNext.Visible = True
                    Me.BtnNext.Location = Me.ptNextBtnStart
                    Me.BtnCreate.Visible = False
                    Me.BtnCreate.Location = Me.ptRest
                    Me.PanelStep1.Location = Me.ptRest
                    Me.PanelStep3_1.Location = Me.ptRest
                    Me.PanelStep4.Location = Me.ptRest

                    'Dynamic Adjust step for Pivot / Range
                    If Me.RadioPivot.Checked Then
                        Me.PanelStep2_1.Location = Me.ptRest
                        Me.PanelStep2_2.Location = Me.ptStart
                        Me.PanelStep2_2.BringToFront()

                        ' Going forward from step 1 covers one step, so 50. Going back with pivot
                        ' comes from step 4 over the skipped step 3. For example, Back on 4 calls
                        ' ShowStep(3), which becomes 2 with modifier -1, so the arrow moves -100.
                        If modifier = 1 Then
                            Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                        Else
                            Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 100 * modifier)
                        End If

                    Else
                        Me.PanelStep2_1.Location = Me.ptStart
                        Me.PanelStep2_1.BringToFront()
                        Me.PanelStep2_2.Location = Me.ptRest
                        Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                    End If
                    Me.LblStep0.Font = Me.LabelFontDisabled
                    Me.LblStep1.Font = Me.LabelFontDisabled
                    Me.LblStep2.Font = Me.LabelFontActive
                    Me.LblStep3.Font = Me.LabelFontDisabled
                    Me.LblStep4.Font = Me.LabelFontDisabled
                ' Step 3 is reached only when RadioPivot is unchecked, because the skip above
                ' turns a pivot request for 3 into 2 or 4.
                Case 3
                    Me.BtnBack.Enabled = True
                    Me.BtnBack.BackColor = Me.BtnBackColorEnabledMain
                    Me.BtnBack.FlatAppearance.MouseOverBackColor = Me.BtnBackColorEnabledOver
                    Me.BtnBack.FlatAppearance.MouseDownBackColor = Me.BtnBackColorEnabledDown
                    Me.BtnNext.Visible = True
                    Me.BtnNext.Location = Me.ptNextBtnStart
                    Me.BtnCreate.Visible = False
                    Me.BtnCreate.Location = Me.ptRest
                    Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                    Me.PanelStep1.Location = Me.ptRest
                    Me.PanelStep2_1.Location = Me.ptRest
                    Me.PanelStep3_1.Location = Me.ptStart
                    Me.PanelStep3_1.BringToFront()
                    Me.PanelStep4.Location = Me.ptRest
                    Me.PanelStep2_2.Location = Me.ptRest

                    Me.LblStep0.Font = Me.LabelFontDisabled
                    Me.LblStep1.Font = Me.LabelFontDisabled
                    Me.LblStep2.Font = Me.LabelFontDisabled
                    Me.LblStep3.Font = Me.LabelFontActive
                    Me.LblStep4.Font = Me.LabelFontDisabled

                Case 4
                    Me.BtnBack.Enabled = True
                    Me.BtnBack.BackColor = Me.BtnBackColorEnabledMain
                    Me.BtnBack.FlatAppearance.MouseOverBackColor = Me.BtnBackColorEnabledOver
                    Me.BtnBack.FlatAppearance.MouseDownBackColor = Me.BtnBackColorEnabledDown
                    ' The last step swaps Next for Create. Next is hidden and parked, so the user
                    ' can only finish or go back.
                    Me.BtnNext.Visible = False
                    Me.BtnNext.Location = Me.ptRest
                    Me.BtnCreate.Visible = True
                    ' Create takes Next's place, shifted 12 pixels right and 12 down from
                    ' ptNextBtnStart.
                    Me.BtnCreate.Location = New Drawing.Point(Me.ptNextBtnStart.X + 12, Me.ptNextBtnStart.Y + 12)
                    If Me.RadioPivot.Checked Then
                        ' With pivot, step 4 is entered from step 2 over the skipped step 3. Next
                        ' on 2 calls ShowStep(3), which becomes 4 with modifier 1, so the arrow
                        ' moves +100.
                        Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 100 * modifier)
                    Else
                        Me.PboxArrow.Location = New Drawing.Point(Me.PboxArrow.Left, Me.PboxArrow.Top + 50 * modifier)
                    End If
                    Me.PanelStep1.Location = Me.ptRest
                    Me.PanelStep2_1.Location = Me.ptRest
                    Me.PanelStep3_1.Location = Me.ptRest
                    Me.PanelStep4.Location = Me.ptStart
                    Me.PanelStep4.BringToFront()
                    Me.PanelStep2_2.Location = Me.ptRest

                    Me.LblStep0.Font = Me.LabelFontDisabled
                    Me.LblStep1.Font = Me.LabelFontDisabled
                    Me.LblStep2.Font = Me.LabelFontDisabled
                    Me.LblStep3.Font = Me.LabelFontDisabled
                    Me.LblStep4.Font = Me.LabelFontActive
            End Select

            ' The adjusted stepID is stored, so after a skip currentStep holds 2 or 4, never 3.
            ' The next Back or Next then counts from that value.
            Me.currentStep = stepID
        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Try
            ' The step 3 skip is not handled here; ShowStep decides it from RadioPivot, so this
            ' only adds one.
            Me.ShowStep(Me.currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        Try
            ' Back is disabled on step 0, so in normal use this never asks for step -1.
            Me.ShowStep(Me.currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

#End Region

    Private Sub BtnChangeLinePrevious_Click(sender As Object, e As EventArgs) Handles BtnChangeLinePrevious.Click
        Try
            Me.ShowLine(Me.currentLine - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnChangeLinePrevious_Click event")
        End Try

    End Sub

    Private Sub BtnChangeLineNext_Click(sender As Object, e As EventArgs) Handles BtnChangeLineNext.Click
        Try
            Me.ShowLine(Me.currentLine + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnChangeLineNext_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the panel for line LineID (1 to 6) and hides the other five, each case listing all six
    ''' panels. Out-of-range values show nothing new, and the stored line is clamped to the range 1
    ''' to 6.
    ''' </summary>
    Private Sub ShowLine(ByVal LineID As Integer)
        Try
            Select Case LineID
                Case 1
                    Me.PanelStep21_2.Visible = False
                    ' Hidden line panels are made invisible and also moved to (500, 500), so they
                    ' neither show nor catch clicks where the active panel sits.
                    Me.PanelStep21_2.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_3.Visible = False
                    Me.PanelStep21_3.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_4.Visible = False
                    Me.PanelStep21_4.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_5.Visible = False
                    Me.PanelStep21_5.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_6.Visible = False
                    Me.PanelStep21_6.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_1.Visible = True
                    ' (0, 147) is where the active line panel sits. Every case uses this same
                    ' point, so the six panels swap in place.
                    Me.PanelStep21_1.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_1.BringToFront()

                Case 2
                    Me.PanelStep21_1.Visible = False
                    Me.PanelStep21_1.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_3.Visible = False
                    Me.PanelStep21_3.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_4.Visible = False
                    Me.PanelStep21_4.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_5.Visible = False
                    Me.PanelStep21_5.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_6.Visible = False
                    Me.PanelStep21_6.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_2.Visible = True
                    Me.PanelStep21_2.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_2.BringToFront()
                Case 3
                    Me.PanelStep21_1.Visible = False
                    Me.PanelStep21_1.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_2.Visible = False
                    Me.PanelStep21_2.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_4.Visible = False
                    Me.PanelStep21_4.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_5.Visible = False
                    Me.PanelStep21_5.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_6.Visible = False
                    Me.PanelStep21_6.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_3.Visible = True
                    Me.PanelStep21_3.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_3.BringToFront()
                Case 4
                    Me.PanelStep21_1.Visible = False
                    Me.PanelStep21_1.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_2.Visible = False
                    Me.PanelStep21_2.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_3.Visible = False
                    Me.PanelStep21_3.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_5.Visible = False
                    Me.PanelStep21_5.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_6.Visible = False
                    Me.PanelStep21_6.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_4.Visible = True
                    Me.PanelStep21_4.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_4.BringToFront()
                Case 5
                    Me.PanelStep21_1.Visible = False
                    Me.PanelStep21_1.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_2.Visible = False
                    Me.PanelStep21_2.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_3.Visible = False
                    Me.PanelStep21_3.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_4.Visible = False
                    Me.PanelStep21_4.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_6.Visible = False
                    Me.PanelStep21_6.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_5.Visible = True
                    Me.PanelStep21_5.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_5.BringToFront()
                Case 6
                    Me.PanelStep21_1.Visible = False
                    Me.PanelStep21_1.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_2.Visible = False
                    Me.PanelStep21_2.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_3.Visible = False
                    Me.PanelStep21_3.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_4.Visible = False
                    Me.PanelStep21_4.Location = New System.Drawing.Point(500, 500)
                    Me.PanelStep21_5.Visible = False
                    Me.PanelStep21_5.Location = New System.Drawing.Point(500, 500)

                    Me.PanelStep21_6.Visible = True
                    Me.PanelStep21_6.Location = New System.Drawing.Point(0, 147)
                    Me.PanelStep21_6.BringToFront()
            End Select

            ' The clamp keeps the Previous and Next buttons from walking past the ends. For
            ' example, ShowLine(0) leaves currentLine at 1, and ShowLine(7) leaves it at 6.
            If LineID <= 0 Then
                Me.currentLine = 1
            ElseIf LineID >= 6 Then
                Me.currentLine = 6
            Else
                Me.currentLine = LineID
            End If
        Catch ex As Exception
            ' Logged and swallowed like the other handlers, so a failure leaves currentLine at its
            ' previous value.
            Log.Error(ex, "Error in ShowLine procedure")
        End Try

    End Sub

End Class
