' Runs a step-by-step form that gathers Excel range addresses or pivot-table choices and then
' builds a column chart through VELBENO_Charts.Column. ShowStep moves between steps 0 to 4 by
' placing one panel at ptStart and the others at ptRest, and it skips step 3 when RadioPivot is
' checked. The Next and Back buttons call ShowStep with currentStep plus or minus one. The pivot
' combo and back-series checkbox handlers fill and clear the combos whose Text and SelectedIndex
' BtnCreate_Click later reads. BtnCreate_Click checks protection, range sizes and each input
' before the chart call, and its Finally block restores the shared VELBENO_Language flag, screen
' updating and COM references.
Option Explicit On

Imports PelreZo.XLAddin.Utilities
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports PelreZo.XLAddin.Services

Partial Public Class FrmChtCreatorColumnWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the chart from the form's current inputs. Every Exit Sub inside the Try still runs
    ''' the Finally block, so the flag, screen updating, COM releases and Chk are restored on each
    ''' early return as well as after success or an error.
    ''' </summary>
    Private Sub BtnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG", "BtnCreate_Click")
        Dim XL As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim wkbADN As Microsoft.Office.Interop.Excel.Workbook = XL.ActiveWorkbook
        Dim wksADN As Microsoft.Office.Interop.Excel.Worksheet = XL.ActiveSheet
        Dim testRng As Microsoft.Office.Interop.Excel.Range = Nothing

        Try
            ' Stays True for the whole creation attempt and is set back to False only in Finally.
            VELBENO_Language.isSpecialProcedureOn = True

            ' Any one of these five protection settings on the active workbook or sheet blocks
            ' creation. The check comes before the calculation sheet is created or any chart call
            ' is made.
            If wkbADN.ProtectWindows Or
               wkbADN.ProtectStructure Or
               wksADN.ProtectContents Or
               wksADN.ProtectDrawingObjects Or
               wksADN.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, , VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            ' The size precheck runs only on the non-pivot path. It tests whether each text box is
            ' non-empty and ignores the Check boxes, so a filled but unticked box still counts
            ' here, while the DataCheck calls further down skip it.
            If RadioPivot.Checked = False Then
                Dim lenFront1, lenFront2, lenFront3, lenFront4 As Integer
                Dim lenFront, lenBack As Integer
                lenFront1 = 0
                lenFront2 = 0
                lenFront3 = 0
                lenFront4 = 0
                lenBack = 0

                If TxtFront1.Text <> "" Then
                    ' An address Excel cannot parse makes XL.Range throw. That lands in the Catch
                    ' below, where it is logged and a message is shown.
                    testRng = XL.Range(TxtFront1.Text)
                    ' Count is the number of cells in the address, so A1:A10 and A1:J1 both give
                    ' 10.
                    lenFront1 = testRng.Count
                    testRng = Nothing
                End If
                If TxtFront2.Text <> "" Then
                    testRng = XL.Range(TxtFront2.Text)
                    lenFront2 = testRng.Count
                    testRng = Nothing
                End If
                If TxtFront3.Text <> "" Then
                    testRng = XL.Range(TxtFront3.Text)
                    lenFront3 = testRng.Count
                    testRng = Nothing
                End If
                If TxtFront4.Text <> "" Then
                    testRng = XL.Range(TxtFront4.Text)
                    lenFront4 = testRng.Count
                    testRng = Nothing
                End If
                ' Back ranges are added together, while the four front counts above are kept
                ' separately so only the largest one is used.
                If TxtBack1.Text <> "" Then
                    testRng = XL.Range(TxtBack1.Text)
                    lenBack = lenBack + testRng.Count
                    testRng = Nothing
                End If
                If TxtBack2.Text <> "" Then
                    testRng = XL.Range(TxtBack2.Text)
                    lenBack = lenBack + testRng.Count
                    testRng = Nothing
                End If
                If TxtBack3.Text <> "" Then
                    testRng = XL.Range(TxtBack3.Text)
                    lenBack = lenBack + testRng.Count
                    testRng = Nothing
                End If
                If TxtBack4.Text <> "" Then
                    testRng = XL.Range(TxtBack4.Text)
                    lenBack = lenBack + testRng.Count
                    testRng = Nothing
                End If

                ' The largest of the four front counts becomes lenFront.
                lenFront = System.Math.Max(lenFront1, lenFront2)
                lenFront = System.Math.Max(lenFront, lenFront3)
                lenFront = System.Math.Max(lenFront, lenFront4)
                ' lenBack becomes the larger of the biggest front range and the summed back
                ' ranges. For example, front counts of 10 and 12 give lenFront 12, and back counts
                ' of 5 and 5 sum to 10, so lenBack = Max(12, 10) = 12.
                lenBack = System.Math.Max(lenFront, lenBack)

                Dim lenXAxis As Integer = 0

                ' X-axis cells are summed over all four boxes, like the back ranges.
                If TxtXaxis1.Text <> "" Then
                    testRng = XL.Range(TxtXaxis1.Text)
                    lenXAxis = lenXAxis + testRng.Count
                    testRng = Nothing
                End If
                If TxtXaxis2.Text <> "" Then
                    testRng = XL.Range(TxtXaxis2.Text)
                    lenXAxis = lenXAxis + testRng.Count
                    testRng = Nothing
                End If
                If TxtXaxis3.Text <> "" Then
                    testRng = XL.Range(TxtXaxis3.Text)
                    lenXAxis = lenXAxis + testRng.Count
                    testRng = Nothing
                End If
                If TxtXaxis4.Text <> "" Then
                    testRng = XL.Range(TxtXaxis4.Text)
                    lenXAxis = lenXAxis + testRng.Count
                    testRng = Nothing
                End If

                ' With lenBack 12, axis ranges totalling 13 cells show the informational message
                ' (style 64) and end the click with no chart created, while 12 cells pass.
                If lenXAxis > lenBack Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, 64, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If
            End If

            ' When the destination address contains a pivot table, the click ends here without
            ' creating a chart. Finally then sets Chk back to False.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                Exit Sub
            End If
            ' Runs before screen updating is turned off, on both paths, so it also runs when a
            ' later DataCheck or PivotCheck ends the click.
            VELBENO_CalculationSheet.Create()
            ' Screen updating stays off from here until Finally turns it back on.
            XL.ScreenUpdating = False

            '*********************************************************************************************
            '**********************************   CREATE CHARTS  *****************************************
            '*********************************************************************************************

            If RadioPivot.Checked = True Then
                ' On the pivot path, PivotCheck and then the destination check must both pass. No
                ' per-series range checks are made here.
                If Not PivotCheck() Then
                    Exit Sub
                End If
                If Not DataCheck(TxtDest.Text, VELBENO_Language.DestCOMMON) Then
                    Exit Sub
                End If
                ' The lazy pattern captures the text inside each pair of square brackets. For
                ' example, "[A] vs [B]" yields two matches, "A" and "B", rather than a single
                ' match spanning "A] vs [B".
                Dim pattern As String = "\[(.*?)\]"
                Dim matches As System.Text.RegularExpressions.MatchCollection

                matches = Regex.Matches(CbxDataPivotName.Text, pattern)
                ' The first bracketed name becomes the back pivot and the second the front pivot.
                ' Fewer than two bracketed parts make matches(1) throw, and that error is handled
                ' by the Catch below.
                Dim pivotNameBCK As String = matches(0).Groups(1).Value
                Dim pivotNameFWD As String = matches(1).Groups(1).Value
                Dim columnNameFWD As String = CbxDataFrontColumnName.Text
                Dim columnNameBCK As String = CbxDataBackColumnName.Text

                ' In pivot mode, the front format index is passed for all four front slots and the
                ' back format index for all four back slots. True selects the pivot path, followed
                ' by the pivot names, column names and the three pivot option boxes.
                VELBENO_Charts.Column(TxtDest.Text, TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                  CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex,
                                  TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True,
                                  pivotNameBCK, pivotNameFWD,
                                  columnNameFWD, columnNameBCK, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
            Else
                ' The first front range is always validated. The others are validated only when
                ' their Check box is ticked. Checks run in this order and the first one that
                ' returns False ends the click.
                If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then
                    Exit Sub
                End If
                If CheckFront2.Checked Then
                    If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckFront3.Checked Then
                    If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckFront4.Checked Then
                    If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckBack1.Checked Then
                    If Not DataCheck(TxtBack1.Text, CbxBack1.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckBack2.Checked Then
                    If Not DataCheck(TxtBack2.Text, CbxBack2.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckBack3.Checked Then
                    If Not DataCheck(TxtBack3.Text, CbxBack3.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckBack4.Checked Then
                    If Not DataCheck(TxtBack4.Text, CbxBack4.Text) Then
                        Exit Sub
                    End If
                End If
                If CheckAxis1.Checked Then
                    ' Axis ranges are validated with the shared x-value label rather than a
                    ' per-box combo text.
                    If Not DataCheck(TxtXaxis1.Text, VELBENO_Language.XVAlueCOMMON) Then
                        Exit Sub
                    End If
                End If
                If CheckAxis2.Checked Then
                    If Not DataCheck(TxtXaxis2.Text, VELBENO_Language.XVAlueCOMMON) Then
                        Exit Sub
                    End If
                End If
                If CheckAxis3.Checked Then
                    If Not DataCheck(TxtXaxis3.Text, VELBENO_Language.XVAlueCOMMON) Then
                        Exit Sub
                    End If
                End If
                If CheckAxis4.Checked Then
                    If Not DataCheck(TxtXaxis4.Text, VELBENO_Language.XVAlueCOMMON) Then
                        Exit Sub
                    End If
                End If
                ' On this path the destination is validated last, after all series and axis
                ' inputs.
                If Not DataCheck(TxtDest.Text, VELBENO_Language.DestCOMMON) Then
                    Exit Sub
                End If
                ' Each slot gets its own combo's SelectedIndex. False and the empty strings and
                ' False flags leave the pivot-specific arguments unset.
                VELBENO_Charts.Column(TxtDest.Text, TxtFront1.Text, CbxFront1.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                  CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex,
                                  TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False,
                                  "", "",
                                  "", "", False, False, False)
            End If
        Catch ex As Exception
            ' Reached for unparseable addresses, a pivot name without two bracketed parts, or any
            ' failure inside the chart call. The error is logged and a generic message is shown.
            Log.Error(ex, "Exception during column chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            XL.ScreenUpdating = True
            ' testRng is cleared after each use, so it holds a range here only when an exception
            ' was raised between assigning it and clearing it.
            XLAddin.VELBENO_COM.Release(testRng)
            XLAddin.VELBENO_COM.Release(wksADN)
            XLAddin.VELBENO_COM.Release(wkbADN)
            ' Chk ends as False on every exit from the click, including the pivot-in-destination
            ' return.
            Chk = False
        End Try
        Log.InfoExtended("END", "BtnCreate_Click")
    End Sub

    ''' <summary>
    ''' Refills both column-name combos with the data fields of the newly selected pivot entry and
    ''' enables the pivot options only when an entry is selected.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim dataFieldCollection As New List(Of String)
            dataFieldCollection = VELBENO_DataConnector.GetPivotDataFields(CbxDataPivotName.SelectedItem)

            ' Both lists and their texts are cleared first, so fields or typed text from the
            ' previous pivot cannot reach BtnCreate_Click as column names.
            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""

            ' The loop is 1-based and indexes with i - 1. An empty field list runs no iterations
            ' and leaves both combos empty.
            For i As Integer = 1 To dataFieldCollection.Count
                CbxDataFrontColumnName.Items.Add(dataFieldCollection(i - 1))
                CbxDataBackColumnName.Items.Add(dataFieldCollection(i - 1))
            Next

            ' With no pivot selected, the axis, grand-total and smart-sort boxes are disabled,
            ' although their Checked values are still passed to the chart call.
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

    ''' <summary>
    ''' Enables or disables the back-series column and format combos in step with the checkbox.
    ''' </summary>
    Private Sub CheckPivotBack_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotBack.CheckedChanged
        Try
            If CheckPivotBack.Checked = True Then
                CbxDataBackColumnName.Enabled = True
                CbxDataBackPivotFormat.Enabled = True
            Else
                ' Unticking resets the selection to -1 and the text to "", so BtnCreate_Click then
                ' passes "" as the back column name and -1 as every back format index.
                CbxDataBackColumnName.Enabled = False
                CbxDataBackColumnName.SelectedIndex = -1
                CbxDataBackColumnName.Text = ""
                CbxDataBackPivotFormat.Enabled = False
                CbxDataBackPivotFormat.SelectedIndex = -1
                CbxDataBackPivotFormat.Text = ""
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotBack_CheckedChanged event")
        End Try
    End Sub

    Private Sub FrmChtCreatorColumnWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form the same way as the Cancel button.
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorColumnWIZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Marks the form as open in the shared VELBENO_Language state. FormClosed sets this back
        ' to False.
        VELBENO_Language.IsFormLoadedVELBENO = True
        Me.BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorColumnWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Shows one wizard step by parking every other panel at ptRest and moving the arrow picture
    ''' relative to its current position. Because the arrow moves by an offset, each call must be a
    ''' one-step move from currentStep. A call with stepID equal to currentStep counts as forward
    ''' and still shifts the arrow down 50.
    ''' </summary>
    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            Dim direction As Integer = 1
            ' Going back gives -1. Any other request, including the same step, gives +1.
            If stepID < currentStep Then
                direction = -1
            Else
                direction = 1
            End If
            ' In pivot mode step 3 does not exist. Next from step 2 asks for 3 and lands on 4, and
            ' Back from step 4 asks for 3 and lands on 2.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + direction
            End If
            Select Case stepID
                Case 0
                    ' At step 0 Back is disabled, and its hover and pressed colours are also set
                    ' to the disabled colour so it gives no visual feedback.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' From step 1 going back, direction is -1, so the arrow moves up 50.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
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
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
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

                    ' In pivot mode the second-step panel is PanelStep2_2 instead of PanelStep2_1.
                    If RadioPivot.Checked = True Then
                        PanelStep2_1.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' Forward from step 1 moves the arrow 50. Backward in pivot mode arrives
                        ' from step 4 across the skipped step 3, so the arrow moves up 100.
                        If direction = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                        Else 'direction = -1
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * direction))
                        End If
                    Else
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
                Case 3
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
                    PanelStep1.Location = ptRest
                    PanelStep2_1.Location = ptRest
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
                    ' Only the last step hides Next and shows Create, placed 12 points right and
                    ' below Next's usual position.
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    ' In pivot mode this step is reached from step 2 across the skipped step 3, so
                    ' the arrow moves down 100.
                    If RadioPivot.Checked = True Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * direction))
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * direction))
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
            ' Stores the adjusted step, for example 4 rather than 3 in pivot mode. Values with no
            ' matching Case change nothing above but are still stored.
            currentStep = stepID
        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Try
            ' Next is hidden at step 4 and Back is disabled at step 0, so these two buttons keep
            ' requests within 0 to 4.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        Try
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the front-columns sub-panel at (0, 147) and hides the back one by moving it to (500,
    ''' 500). BtnColsBack_Click does the reverse, so only one of the two is visible at a time.
    ''' </summary>
    Private Sub BtnColsFront_Click(sender As Object, e As EventArgs) Handles BtnColsFront.Click
        Try
            PanelStep22_1.Visible = False
            PanelStep22_1.Location = New Point(500, 500)
            PanelStep21_1.Visible = True
            PanelStep21_1.Location = New Point(0, 147)
            PanelStep21_1.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColsFront_Click event")
        End Try
    End Sub

    Private Sub BtnColsBack_Click(sender As Object, e As EventArgs) Handles BtnColsBack.Click
        Try
            ' Mirror of BtnColsFront_Click: hides the front-columns sub-panel and shows the back
            ' one in the same spot.
            PanelStep21_1.Visible = False
            PanelStep21_1.Location = New Point(500, 500)
            PanelStep22_1.Visible = True
            PanelStep22_1.Location = New Point(0, 147)
            PanelStep22_1.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColsBack_Click event")
        End Try
    End Sub

End Class
