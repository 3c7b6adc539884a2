' Runs a wizard that collects source ranges or pivot settings and then builds a horizontal or
' vertical variance waterfall chart in Excel. BtnCreate_Click checks protection and the inputs,
' then hands every form value to the VELBENO_Charts routine that ChartTypeName selects. ShowStep
' moves between wizard pages by relocating panels to ptStart (shown) or ptRest (hidden), shifting
' an arrow marker and recording currentStep. BtnNext_Click and BtnBack_Click only call ShowStep
' with currentStep plus or minus one. The form shares the VELBENO_Language flags
' isSpecialProcedureOn and IsFormLoadedVELBENO with other code, and BtnCreate_Click sets and
' clears the first one around its whole run.
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports NLog

Partial Public Class FrmChtCreatorVarianceWaterfallWIZ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates the inputs and creates the chart in a fixed order: protection check, axis length
    ''' check for static data, pivot overlap check, calculation sheet, then either the pivot path or
    ''' the static path. Every early stop jumps to err_exit. Because those jumps leave the Try
    ''' block, the Finally block still runs on every path, so screen updating is restored and the
    ''' flags are reset whether the chart was built, a check failed or an exception was caught.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        ' The workbook and the sheet are taken from whatever is active when the button is pressed,
        ' so all range addresses typed in the form are resolved against that context.
        Dim xlApp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWb As Workbook = xlApp.ActiveWorkbook
        Dim xlWsh As Worksheet = xlApp.ActiveSheet
        Dim xlRng As Range = Nothing
        Dim xlCel As Range = Nothing
        Try
            ' Stays True for the whole creation run; Finally sets it back to False on every exit
            ' path.
            VELBENO_Language.isSpecialProcedureOn = True
            ' If any one of the five workbook or sheet protection flags is set, the handler stops
            ' before touching any data. VB's Or evaluates all five properties rather than stopping
            ' at the first True.
            If xlWb.ProtectWindows Or xlWb.ProtectStructure Or
                    xlWsh.ProtectContents Or xlWsh.ProtectDrawingObjects Or
                    xlWsh.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                GoTo err_exit
            End If
            '[AXIS CHECK]
            If Not RadioPivot.Checked Then 'it means that datasource is static
                'Check if axis ranges are too long
                Dim countFrontDax As Integer = 0
                ' Front and back totals are kept apart so the axis can be compared with the larger
                ' side rather than their sum.
                Dim countBackDax As Integer = 0
                Dim countDax As Integer = 0
                Dim countAxis As Integer = 0
                ' These counts include every non-empty text box, whatever the state of the Check
                ' boxes; a blank box adds zero. An address that Excel cannot resolve throws into
                ' the Catch, which logs it and shows a message.
                If Not (TxtFront1.Text = "") Then
                    ' xlRng is cleared after each use so Finally only has to release the last
                    ' reference still held.
                    xlRng = xlApp.Range(TxtFront1.Text)
                    countFrontDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtFront2.Text = "") Then
                    xlRng = xlApp.Range(TxtFront2.Text)
                    countFrontDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtFront3.Text = "") Then
                    xlRng = xlApp.Range(TxtFront3.Text)
                    countFrontDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtFront4.Text = "") Then
                    xlRng = xlApp.Range(TxtFront4.Text)
                    countFrontDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtBack1.Text = "") Then
                    xlRng = xlApp.Range(TxtBack1.Text)
                    countBackDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtBack2.Text = "") Then
                    xlRng = xlApp.Range(TxtBack2.Text)
                    countBackDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtBack3.Text = "") Then
                    xlRng = xlApp.Range(TxtBack3.Text)
                    countBackDax += xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtBack4.Text = "") Then
                    xlRng = xlApp.Range(TxtBack4.Text)
                    countBackDax += xlRng.Count
                    xlRng = Nothing
                End If
                ' The axis may be as long as the longer data side but no longer. Example: front
                ' boxes of 3 and 2 cells give 5, back boxes give 4, so countDax is 5.
                countDax = Math.Max(countFrontDax, countBackDax)
                If Not (TxtXaxis1.Text = "") Then
                    xlRng = xlApp.Range(TxtXaxis1.Text)
                    countAxis = countAxis + xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtXaxis2.Text = "") Then
                    xlRng = xlApp.Range(TxtXaxis2.Text)
                    countAxis = countAxis + xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtXaxis3.Text = "") Then
                    xlRng = xlApp.Range(TxtXaxis3.Text)
                    countAxis = countAxis + xlRng.Count
                    xlRng = Nothing
                End If
                If Not (TxtXaxis4.Text = "") Then
                    xlRng = xlApp.Range(TxtXaxis4.Text)
                    countAxis = countAxis + xlRng.Count
                    xlRng = Nothing
                End If
                ' Continuing the example: axis boxes of 4 and 2 cells give countAxis 6, which
                ' exceeds 5, so the message is shown and nothing is created. An axis of exactly 5
                ' cells passes.
                If countAxis > countDax Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    GoTo err_exit
                End If
            End If
            ' This check runs for both pivot and static sources, before the calculation sheet is
            ' created. When it reports a pivot in the destination, the handler sets Chk and stops
            ' without drawing.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                GoTo err_exit
            End If
            ' The calculation sheet is prepared before any chart routine runs. Screen updating is
            ' switched off only after this point, and Finally switches it back on even if an
            ' earlier step failed.
            Call VELBENO_CalculationSheet.Create()
            xlApp.ScreenUpdating = False
            ' Maps the three radio buttons onto the direction word the chart routines take: Good
            ' for positive, Bad for negative, and Neutral when neither of those two is checked.
            Dim varianceDirection As String
            If RadioVarPositive.Checked Then
                varianceDirection = "Good"
            ElseIf RadioVarNegative.Checked Then
                varianceDirection = "Bad"
            Else
                varianceDirection = "Neutral"
            End If
            ' Starts empty and is passed to whichever chart routine runs; nothing in this handler
            ' reads it afterwards.
            Dim chartElementRow As New List(Of Integer)
            If RadioPivot.Checked = True Then
                ' The pivot path checks the pivot selection first and the destination second;
                ' either failure ends the handler at err_exit.
                If Not PivotCheck() Then
                    GoTo err_exit
                End If
                If Not DataCheck(TxtDest.Text, "DEST") Then
                    GoTo err_exit
                End If
                '------------------------------------
                ' Grabbing Pivot Components 
                '------------------------------------
                Dim ptrn As String = "\[(.*?)\]"
                ' The lazy pattern captures the text between each pair of square brackets. For
                ' example, "[Sales] vs [Budget]" yields pivotTable1 = "Sales" and pivotTable2 =
                ' "Budget". Any brackets after the second pair are ignored.
                Dim m1 As MatchCollection = Regex.Matches(CbxDataPivotName.Text, ptrn)
                Dim pivotTable1 As String = m1(0).Groups(1).Value
                Dim pivotTable2 As String = m1(1).Groups(1).Value
                ' The axis names come from the front and back column combos, which
                ' CbxDataPivotName_SelectedIndexChanged fills.
                Dim pivotTable1Axis As String = CbxDataFrontColumnName.Text
                Dim pivotTable2Axis As String = CbxDataBackColumnName.Text
                ' Only the exact strings HORIZONTAL and VERTICAL create a chart. Any other value
                ' matches no case, so the handler ends quietly with no chart and no message.
                Select Case ChartTypeName
                    Case "HORIZONTAL"
                        ' In the pivot path the single front pivot format index is repeated for
                        ' front slots 2 to 4, and the back index for back slots 2 to 4. The
                        ' literal True follows the axis texts, then come the two pivot names, the
                        ' two axis fields and the three pivot check boxes.
                        Call VELBENO_Charts.VarianceWaterfallHorizontal(TxtDest.Text, TxtFront1.Text, TxtBack1.Text,
                                                                    CbxDataFrontPivotFormat.SelectedIndex,
                                                                    CbxDataBackPivotFormat.SelectedIndex,
                                                                    CStr(False), varianceDirection, chartElementRow, False,
                                                                    TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                                    CbxDataFrontPivotFormat.SelectedIndex,
                                                                    CbxDataFrontPivotFormat.SelectedIndex,
                                                                    CbxDataFrontPivotFormat.SelectedIndex,
                                                                    TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                                    CbxDataBackPivotFormat.SelectedIndex,
                                                                    CbxDataBackPivotFormat.SelectedIndex,
                                                                    CbxDataBackPivotFormat.SelectedIndex,
                                                                    TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True,
                                                                    pivotTable1, pivotTable2,
                                                                    pivotTable1Axis, pivotTable2Axis, CheckGrandTotal.Checked,
                                                                    CheckSmartSort.Checked,
                                                                    CheckAxisPivot.Checked)
                    Case "VERTICAL"

                        ' Takes the same argument list as the horizontal call, so a change to one
                        ' call's arguments must be made to both.
                        Call VELBENO_Charts.VarianceWaterfallVertical(TxtDest.Text, TxtFront1.Text, TxtBack1.Text,
                                                                  CbxDataFrontPivotFormat.SelectedIndex,
                                                                  CbxDataBackPivotFormat.SelectedIndex,
                                                                  CStr(False), varianceDirection, chartElementRow, False,
                                                                  TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                                  CbxDataFrontPivotFormat.SelectedIndex,
                                                                  CbxDataFrontPivotFormat.SelectedIndex,
                                                                  CbxDataFrontPivotFormat.SelectedIndex,
                                                                  TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                                  CbxDataBackPivotFormat.SelectedIndex,
                                                                  CbxDataBackPivotFormat.SelectedIndex,
                                                                  CbxDataBackPivotFormat.SelectedIndex,
                                                                  TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True,
                                                                  pivotTable1, pivotTable2,
                                                                  pivotTable1Axis, pivotTable2Axis, CheckGrandTotal.Checked,
                                                                  CheckSmartSort.Checked,
                                                                  CheckAxisPivot.Checked)
                End Select

            Else
                'check connection
                'first frozen source
                If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then
                    GoTo err_exit
                End If
                ' Slot 1 on each side is always validated. Slots 2 to 4 are validated only when
                ' their Check box is ticked, with the slot's combo text as DataCheck's second
                ' argument; axis slots pass "X". A failed check stops the handler at err_exit
                ' before any chart is drawn.
                If CheckFront2.Checked = True Then
                    If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then
                        GoTo err_exit
                    End If
                End If
                If CheckFront3.Checked = True Then
                    If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then
                        GoTo err_exit
                    End If
                End If
                If CheckFront4.Checked = True Then
                    If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then
                        GoTo err_exit
                    End If
                End If
                If Not DataCheck(TxtBack1.Text, CbxBack1.Text) Then
                    GoTo err_exit
                End If
                If CheckBack2.Checked = True Then
                    If Not DataCheck(TxtBack2.Text, CbxBack2.Text) Then
                        GoTo err_exit
                    End If
                End If
                If CheckBack3.Checked = True Then
                    If Not DataCheck(TxtBack3.Text, CbxBack3.Text) Then
                        GoTo err_exit
                    End If
                End If
                If CheckBack4.Checked = True Then
                    If Not DataCheck(TxtBack4.Text, CbxBack4.Text) Then
                        GoTo err_exit
                    End If
                End If
                If CheckAxis1.Checked = True Then
                    If Not DataCheck(TxtXaxis1.Text, "X") Then
                        GoTo err_exit
                    End If
                End If
                If CheckAxis2.Checked = True Then
                    If Not DataCheck(TxtXaxis2.Text, "X") Then
                        GoTo err_exit
                    End If
                End If
                If CheckAxis3.Checked = True Then
                    If Not DataCheck(TxtXaxis3.Text, "X") Then
                        GoTo err_exit
                    End If
                End If
                If CheckAxis4.Checked = True Then
                    If Not DataCheck(TxtXaxis4.Text, "X") Then
                        GoTo err_exit
                    End If
                End If
                ' The destination is validated last, after every source and axis range has passed.
                If Not DataCheck(TxtDest.Text, "DEST") Then
                    GoTo err_exit
                End If
                ' Unlike the earlier axis check, which counted every non-empty text box, this
                ' total counts slot 1 plus only the ticked slots 2 to 4. A filled but unticked box
                ' therefore adds nothing here.
                xlRng = xlApp.Range(TxtFront1.Text)
                xlCel = xlRng.Cells
                Dim countFront As Integer = xlCel.Count
                xlCel = Nothing
                xlRng = Nothing
                If CheckFront2.Checked = True Then
                    xlRng = xlApp.Range(TxtFront2.Text)
                    xlCel = xlRng.Cells
                    countFront += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                If CheckFront3.Checked = True Then
                    xlRng = xlApp.Range(TxtFront3.Text)
                    xlCel = xlRng.Cells
                    countFront += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                If CheckFront4.Checked = True Then
                    xlRng = xlApp.Range(TxtFront4.Text)
                    xlCel = xlRng.Cells
                    countFront += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                ' The back total is built the same way: slot 1 always, slots 2 to 4 only when
                ' ticked.
                xlRng = xlApp.Range(TxtBack1.Text)
                xlCel = xlRng.Cells
                Dim countBack As Integer = xlCel.Count
                xlCel = Nothing
                xlRng = Nothing
                If CheckBack2.Checked = True Then
                    xlRng = xlApp.Range(TxtBack2.Text)
                    xlCel = xlRng.Cells
                    countBack += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                If CheckBack3.Checked = True Then
                    xlRng = xlApp.Range(TxtBack3.Text)
                    xlCel = xlRng.Cells
                    countBack += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                If CheckBack4.Checked = True Then
                    xlRng = xlApp.Range(TxtBack4.Text)
                    xlCel = xlRng.Cells
                    countBack += xlCel.Count
                    xlCel = Nothing
                    xlRng = Nothing
                End If
                ' Front and back must cover the same number of cells in total. Example: front
                ' A1:A3 plus C1:C2 gives 5, back B1:B4 gives 4, so the mismatch message is shown
                ' and nothing is created.
                If countFront <> countBack Then
                    MsgBox(VELBENO_Language.MsgTextBoxNotEqualVarCellsNumber, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = True
                    GoTo err_exit
                End If
                Select Case ChartTypeName
                    Case "HORIZONTAL"
                        ' In the static path each slot passes its own combo index. False replaces
                        ' the pivot path's True, and empty strings and False values fill the pivot
                        ' name, axis field and option parameters.
                        Call VELBENO_Charts.VarianceWaterfallHorizontal(TxtDest.Text, TxtFront1.Text, TxtBack1.Text,
                                                                    CbxFront1.SelectedIndex,
                                                                    CbxBack1.SelectedIndex,
                                                                    CStr(False), varianceDirection, chartElementRow, False,
                                                                    TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                                    CbxFront2.SelectedIndex,
                                                                    CbxFront3.SelectedIndex,
                                                                    CbxFront4.SelectedIndex,
                                                                    TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                                    CbxBack2.SelectedIndex,
                                                                    CbxBack3.SelectedIndex,
                                                                    CbxBack4.SelectedIndex,
                                                                    TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False,
                                                                    "", "", "", "", False, False, False)
                    Case "VERTICAL"
                        Call VELBENO_Charts.VarianceWaterfallVertical(TxtDest.Text, TxtFront1.Text, TxtBack1.Text,
                                                                  CbxFront1.SelectedIndex,
                                                                  CbxBack1.SelectedIndex,
                                                                  CStr(False), varianceDirection, chartElementRow, False,
                                                                  TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                                  CbxFront2.SelectedIndex,
                                                                  CbxFront3.SelectedIndex,
                                                                  CbxFront4.SelectedIndex,
                                                                  TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                                  CbxBack2.SelectedIndex,
                                                                  CbxBack3.SelectedIndex,
                                                                  CbxBack4.SelectedIndex,
                                                                  TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False,
                                                                  "", "", "", "", False, False, False)
                End Select

            End If
        Catch ex As Exception
            ' Failures here, including an unresolvable address or a pivot name with fewer than two
            ' bracketed parts, end with a log entry and a message.
            Log.Error(ex, "Exception during column chart creation.")
            ' The message is shown after the exception is logged. Finally still runs afterwards,
            ' and the handler then reaches err_exit.
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' Runs on every exit, including each GoTo err_exit taken inside Try. It clears the
            ' special-procedure flag, turns screen updating back on and releases the COM
            ' references still held.
            VELBENO_Language.isSpecialProcedureOn = False
            xlApp.ScreenUpdating = True
            Call VELBENO_COM.Release(xlRng)
            Call VELBENO_COM.Release(xlCel)
            Call VELBENO_COM.Release(xlWsh)
            Call VELBENO_COM.Release(xlWb)
            ' Whatever value an earlier check assigned to Chk, it is False once this handler
            ' finishes.
            Chk = False
        End Try
' The label sits after End Try, so the END log line is written on success, on each early stop and
' after a caught exception.
err_exit:
        Log.InfoExtended("END")
    End Sub


    ''' <summary>
    ''' Reloads the column choices whenever a different pivot is picked. Both column combos are
    ''' emptied and refilled from the same field list, so front and back always offer identical
    ''' fields. The three pivot option boxes are enabled only while a pivot is selected. Any failure
    ''' is logged and leaves the combos as far as they got.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim selectedPivotReportName As String
            Dim selectPivotFieldsList As New List(Of String)
            selectedPivotReportName = CbxDataPivotName.SelectedItem
            selectPivotFieldsList = VELBENO_DataConnector.GetPivotDataFields(selectedPivotReportName)

            ' Clearing the items and the typed text stops a field name from the previous pivot
            ' from surviving into the next create run.
            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""

            Dim count As Integer = selectPivotFieldsList.Count
            ' The loop runs from 1 to count and reads index f - 1, so it covers every element. An
            ' empty field list adds nothing and leaves both combos blank.
            For f As Integer = 1 To count
                CbxDataFrontColumnName.Items.Add(selectPivotFieldsList(f - 1))
                CbxDataBackColumnName.Items.Add(selectPivotFieldsList(f - 1))
            Next

            ' The three options only apply to a pivot source, so they follow whether a pivot name
            ' is currently selected.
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
    ''' Escape closes the wizard the same way as Cancel; every other key is ignored here.
    ''' </summary>
    Private Sub FrmChtCreatorVarianceWaterfallWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
            End Select

        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorVarianceWaterfallWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' IsFormLoadedVELBENO stays True only while this form is open; FormClosed clears it.
        VELBENO_Language.IsFormLoadedVELBENO = True
        ' Focus starts on the Create button even though step 0 hides it and only step 5 shows it.
        Me.BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorVarianceWaterfallWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Shows one wizard page and updates the buttons, step labels and arrow to match it. direction
    ''' is -1 when moving to a lower step and 1 otherwise. Step 3 is skipped for a pivot source:
    ''' going forward from 2 becomes 4, and going back from 4 becomes 2. The arrow is moved relative
    ''' to where it already is, so its position is only right if every page change goes through this
    ''' method.
    ''' </summary>
    Private Sub ShowStep(stepID As Integer)
        Try
            Dim direction As Integer = 1
            If stepID < currentStep Then
                direction = -1
            Else
                direction = 1
            End If
            ' The skip applies only when step 3 is requested with a pivot source, so at most one
            ' step is jumped and the target never leaves the range 2 to 4.
            If stepID = 3 And RadioPivot.Checked Then
                stepID = stepID + direction
            End If

            ' Pages are hidden by parking their panels at ptRest and shown by moving them to
            ' ptStart and bringing them to the front. Each case also resets all six label fonts so
            ' that exactly one label looks active.
            Select Case stepID
                Case 0
                    'hide
                    PanelStep2_12.Visible = False
                    PanelStep2_12.Location = ptRest
                    PanelStep21_1.Visible = False
                    PanelStep21_1.Location = ptRest
                    'show
                    PanelStep2_11.Visible = True
                    PanelStep2_11.Location = ptStart
                    PanelStep2_11.BringToFront()
                    PanelStep21_1.Visible = True
                    PanelStep21_1.Location = New System.Drawing.Point(0, 147)
                    PanelStep21_1.BringToFront()
                    ' On the first page Back is disabled and its normal, hover and pressed colours
                    ' are all set to the disabled colour, so it does not look clickable.
                    ' BtnBack_Click therefore cannot ask for step -1.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' Going back from step 1, direction is -1, so the arrow moves up 50 pixels to
                    ' the step 0 label.
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    'hide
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

                ' Back is re-enabled with its live colours, and Next is kept in place while Create
                ' stays parked.
                Case 1
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    'show
                    PanelStep1.Location = ptStart
                    PanelStep1.BringToFront()
                    'hide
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

                ' Page 2 shows one of two panels depending on the source: PanelStep2_2 for a pivot
                ' and PanelStep2_11 otherwise.
                Case 2
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    'hide
                    PanelStep1.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep4.Location = ptRest
                    LblStep4.Font = LabelFontDisabled
                    PanelStep5.Location = ptRest
                    If RadioPivot.Checked Then
                        'hide
                        PanelStep2_11.Location = ptRest
                        'show
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        ' With a pivot source, arriving here backwards means step 3 was skipped,
                        ' so the arrow moves up 100 pixels. Example: Back on step 4 asks for 3,
                        ' the skip turns it into 2, and the arrow moves by 100 * -1.
                        If direction = 1 Then
                            PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                        Else
                            PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 100 * direction)
                        End If
                    Else
                        'show
                        PanelStep2_11.Location = ptStart
                        PanelStep2_11.BringToFront()
                        'hide
                        PanelStep2_2.Location = ptRest
                        ' For a static source no step is skipped, so the arrow always moves 50
                        ' pixels in the direction of travel.
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    End If
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled
                ' Only reached for a static source, because a pivot source is redirected to step 2
                ' or 4 before the Select.
                Case 3
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    'show
                    PanelStep3_1.Location = ptStart
                    PanelStep3_1.BringToFront()
                    'hide
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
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
                    ' Reaching step 4 forward with a pivot source always means step 3 was skipped,
                    ' so the arrow moves down 100 pixels. Going back from 5, or any move with a
                    ' static source, moves it 50.
                    If RadioPivot.Checked = True And direction = 1 Then
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 100 * direction)
                    Else
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    End If
                    'hide
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    'show
                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()
                    PanelStep5.Location = ptRest
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive
                    LblStep5.Font = LabelFontDisabled
                ' On the last page Next is hidden and parked, so BtnNext_Click cannot ask for step
                ' 6. Create takes Next's place, offset 12 pixels right and down from
                ' ptNextBtnStart.
                Case 5
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    BtnCreate.Location = New System.Drawing.Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)
                    'hide
                    PanelStep1.Location = ptRest
                    PanelStep2_11.Location = ptRest
                    PanelStep3_1.Location = ptRest
                    PanelStep2_2.Location = ptRest
                    PanelStep4.Location = ptRest
                    'show
                    PanelStep5.Location = ptStart
                    PanelStep5.BringToFront()
                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontActive
            End Select
            ' Records the step actually shown after any skip, so the next Back or Next is measured
            ' from the displayed page. It is still assigned for a value that matched no case.
            currentStep = stepID

        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub


    ''' <summary>
    ''' Closes the wizard without creating anything; the FormClosed handler then clears the loaded
    ''' flag.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ' Always asks for the next number; ShowStep itself decides whether step 3 is skipped.
            ShowStep(currentStep + 1)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' Always asks for the previous number; when it is 3 with a pivot source, ShowStep
            ' lands on step 2.
            ShowStep(currentStep - 1)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

End Class
