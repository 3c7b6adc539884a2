' Runs a step-by-step wizard that builds an Excel bar chart from either typed cell ranges or two
' pivot tables, chosen by RadioPivot. ShowStep moves one panel at a time from the parked point
' ptRest to the visible point ptStart. It uses currentStep, which holds the last step shown, to
' tell forward from backward moves. BtnCreate_Click checks protection, range sizes and every input
' through DataCheck before it hands all field values to VELBENO_Charts.Bar. While it runs it
' raises isSpecialProcedureOn and turns off ScreenUpdating, and its Finally block restores both on
' every exit, including the GoTo jumps.
Imports System.Text.RegularExpressions
Imports NLog
Imports XLExtension
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class FrmChtCreatorBarWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit uses GoTo ErrorHandler, which leaves the Try block, so the Finally block
    ''' still runs and the flags, screen updating and COM references are reset whichever path is
    ''' taken.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim currentWb As Excel.Workbook = xlApp.ActiveWorkbook
        Dim currentWs As Excel.Worksheet = xlApp.ActiveSheet
        Dim currentRg As Excel.Range = Nothing
        Try
            ' The flag stays raised for the whole procedure and is cleared only in Finally.
            isSpecialProcedureOn = True
            ' All five protection properties are evaluated, because Or does not short-circuit. If
            ' any one is set, creation stops with a message before any range is read or any sheet
            ' is created.
            If currentWb.ProtectWindows = True Or
                    currentWb.ProtectStructure = True Or
                    currentWs.ProtectContents = True Or
                    currentWs.ProtectDrawingObjects = True Or
                    currentWs.ProtectScenarios = True Then
                'Protezione.
                MsgBox(MsgCreateWbProt, vbInformation, MsgBoxTITLE) : GoTo ErrorHandler
            End If
            ' The size check runs only in range mode. Front boxes and back boxes are each summed
            ' over all non-empty text boxes, whatever their check boxes say. The axis total must
            ' not exceed the larger sum. Example: front A1:A10 plus B1:B5 gives 15, back gives 8,
            ' so the maximum is 15, and an axis range of 20 cells is rejected.
            If RadioPivot.Checked = False Then
                Dim frontCellCount As Integer = 0
                Dim backCellCount As Integer = 0
                Dim maxValueCellCount As Integer = 0
                Dim axisCellCount As Integer = 0
                ' An address that Excel cannot parse raises an exception here. The Catch below
                ' logs it and shows a message box.
                If TxtFront1.Text <> "" Then currentRg = xlApp.Range(TxtFront1.Text) : frontCellCount = frontCellCount + currentRg.Count : currentRg = Nothing
                If TxtFront2.Text <> "" Then currentRg = xlApp.Range(TxtFront2.Text) : frontCellCount = frontCellCount + currentRg.Count : currentRg = Nothing
                If TxtFront3.Text <> "" Then currentRg = xlApp.Range(TxtFront3.Text) : frontCellCount = frontCellCount + currentRg.Count : currentRg = Nothing
                If TxtFront4.Text <> "" Then currentRg = xlApp.Range(TxtFront4.Text) : frontCellCount = frontCellCount + currentRg.Count : currentRg = Nothing
                If TxtBack1.Text <> "" Then currentRg = xlApp.Range(TxtBack1.Text) : backCellCount = backCellCount + currentRg.Count : currentRg = Nothing
                If TxtBack2.Text <> "" Then currentRg = xlApp.Range(TxtBack2.Text) : backCellCount = backCellCount + currentRg.Count : currentRg = Nothing
                If TxtBack3.Text <> "" Then currentRg = xlApp.Range(TxtBack3.Text) : backCellCount = backCellCount + currentRg.Count : currentRg = Nothing
                If TxtBack4.Text <> "" Then currentRg = xlApp.Range(TxtBack4.Text) : backCellCount = backCellCount + currentRg.Count : currentRg = Nothing
                ' The axis may be as long as the longer of the two value groups, not their
                ' combined length.
                maxValueCellCount = Math.Max(frontCellCount, backCellCount)
                If TxtXaxis1.Text <> "" Then currentRg = xlApp.Range(TxtXaxis1.Text) : axisCellCount = axisCellCount + currentRg.Count : currentRg = Nothing
                If TxtXaxis2.Text <> "" Then currentRg = xlApp.Range(TxtXaxis2.Text) : axisCellCount = axisCellCount + currentRg.Count : currentRg = Nothing
                If TxtXaxis3.Text <> "" Then currentRg = xlApp.Range(TxtXaxis3.Text) : axisCellCount = axisCellCount + currentRg.Count : currentRg = Nothing
                If TxtXaxis4.Text <> "" Then currentRg = xlApp.Range(TxtXaxis4.Text) : axisCellCount = axisCellCount + currentRg.Count : currentRg = Nothing
                ' Equal counts pass, and only a strictly longer axis stops creation.
                If axisCellCount > maxValueCellCount Then
                    MsgBox(MsgStandardAxisTooLong, vbInformation, MsgBoxTITLE) : GoTo ErrorHandler
                End If
            End If
            ' A destination that overlaps a pivot table ends the procedure here. Chk is raised
            ' before leaving, and Finally lowers it again on every exit.
            If isPivotInSelection(TxtDest.Text) Then Chk = True : GoTo ErrorHandler
            'Foglio di Calcolo.
            VELBENO_CalculationSheet.Create()
            ' Screen updating is turned off just before the chart routine, and Finally turns it
            ' back on even if the routine throws.
            xlApp.ScreenUpdating = False
            'Si richiama la routine.
            If RadioPivot.Checked Then
                ' In pivot mode only the pivot selection and the destination are validated. The
                ' range text boxes are not checked through DataCheck.
                If Not PivotCheck() Then GoTo ErrorHandler
                If Not DataCheck(TxtDest.Text, "DEST") Then GoTo ErrorHandler
                ' The lazy pattern captures the text inside each pair of square brackets. For
                ' example, "[Sales] vs [Costs]" yields "Sales" and "Costs". If fewer than two
                ' bracketed names are present, indexing the MatchCollection throws, and the Catch
                ' below reports it.
                Dim pattern As String = "\[(.*?)\]"
                Dim pivotRegex As MatchCollection = Regex.Matches(CbxDataPivotName.Text, pattern)
                Dim firstPivotName As String = pivotRegex(0).Groups(1).Value
                Dim secondPivotName As String = pivotRegex(1).Groups(1).Value
                Dim yColPivot1 As String = CbxDataFrontColumnName.Text
                Dim yColPivot2 As String = CbxDataBackColumnName.Text
                ' The front format index is repeated for the four front slots and the back format
                ' index for the four back slots. True selects pivot mode. If CheckPivotBack was
                ' unticked, the back format index is -1.
                VELBENO_Charts.Bar(TxtDest.Text, TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True, firstPivotName, secondPivotName, yColPivot1, yColPivot2, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
            Else
                ' The first front series and the destination are always validated. Every other
                ' series is validated only when its check box is ticked. The second argument of
                ' DataCheck is the series' combo text, "X" for axis ranges or "DEST".
                If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then GoTo ErrorHandler
                If CheckFront2.Checked = True Then If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then GoTo ErrorHandler
                If CheckFront3.Checked = True Then If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then GoTo ErrorHandler
                If CheckFront4.Checked = True Then If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then GoTo ErrorHandler
                If CheckBack1.Checked = True Then If Not DataCheck(TxtBack1.Text, CbxBack1.Text) Then GoTo ErrorHandler
                If CheckBack2.Checked = True Then If Not DataCheck(TxtBack2.Text, CbxBack2.Text) Then GoTo ErrorHandler
                If CheckBack3.Checked = True Then If Not DataCheck(TxtBack3.Text, CbxBack3.Text) Then GoTo ErrorHandler
                If CheckBack4.Checked = True Then If Not DataCheck(TxtBack4.Text, CbxBack4.Text) Then GoTo ErrorHandler
                If CheckAxis1.Checked = True Then If Not DataCheck(TxtXaxis1.Text, "X") Then GoTo ErrorHandler
                If CheckAxis2.Checked = True Then If Not DataCheck(TxtXaxis2.Text, "X") Then GoTo ErrorHandler
                If CheckAxis3.Checked = True Then If Not DataCheck(TxtXaxis3.Text, "X") Then GoTo ErrorHandler
                If CheckAxis4.Checked = True Then If Not DataCheck(TxtXaxis4.Text, "X") Then GoTo ErrorHandler
                If Not DataCheck(TxtDest.Text, "DEST") Then GoTo ErrorHandler
                ' Range mode passes each box's own combo index, then False, empty pivot names and
                ' False for the three pivot options.
                VELBENO_Charts.Bar(TxtDest.Text, TxtFront1.Text, CbxFront1.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
            End If
        Catch ex As Exception
            ' Any exception from the checks, range parsing or chart routine ends up here, is
            ' logged, and the user sees one generic message.
            Log.Error(ex, "Exception during bar chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            isSpecialProcedureOn = False
            xlApp.ScreenUpdating = True
            ' The worksheet and workbook taken from the active window are released here. currentRg
            ' is usually already Nothing.
            Release(currentRg)
            Release(currentWs)
            Release(currentWb)
            ' Chk is cleared on every exit, including the pivot-overlap exit above that sets it.
            Chk = False
        End Try
' This label is reached both by falling through after Finally and by every GoTo, so END is logged
' once per click.
ErrorHandler:
        Log.InfoExtended("END")
    End Sub


    ''' <summary>
    ''' Rebuilds both column lists from the data fields of the newly chosen pivot, so front and back
    ''' offer the same choices. Stale text is cleared so that a field from the previous pivot cannot
    ''' be sent to the chart routine.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim pivotDataFieldsList As New List(Of String)

            pivotDataFieldsList = VELBENO_DataConnector.GetPivotDataFields(CbxDataPivotName.SelectedItem)

            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""
            ' The one-based counter is shifted back to zero-based list indexes. An empty field
            ' list adds nothing and leaves both combos empty.
            For i As Integer = 1 To pivotDataFieldsList.Count
                CbxDataFrontColumnName.Items.Add(pivotDataFieldsList(i - 1))
                CbxDataBackColumnName.Items.Add(pivotDataFieldsList(i - 1))
            Next

            ' The three pivot options can be used only once a non-empty pivot entry is selected.
            ' Otherwise they are disabled.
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
    ''' Unticking the back series disables and clears its column and format. BtnCreate_Click then
    ''' reads a format index of -1 and empty column text for the back slots.
    ''' </summary>
    Private Sub CheckPivotBack_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotBack.CheckedChanged
        Try
            If CheckPivotBack.Checked = True Then
                CbxDataBackColumnName.Enabled = True
                CbxDataBackPivotFormat.Enabled = True
            Else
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

    ''' <summary>
    ''' Escape closes the wizard through the same Close call used by BtnCancel.
    ''' </summary>
    Private Sub FrmChtCreatorBarWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    ''' <summary>
    ''' The shared flag records that the wizard is open. Focus goes to the create button, which
    ''' stays hidden until step 4.
    ''' </summary>
    Private Sub FrmChtCreatorBarWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub

    ''' <summary>
    ''' The open flag is cleared however the form closes, whether by Escape, Cancel or the window
    ''' frame.
    ''' </summary>
    Private Sub FrmChtCreatorBarWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Direction is found by comparing the requested step with currentStep, so currentStep must
    ''' always hold the last step shown. Nothing bounds stepID. Steps below 0 or above 4 are
    ''' prevented only because Back is disabled at step 0 and Next is hidden at step 4.
    ''' </summary>
    Private Sub ShowStep(ByVal stepID As Integer)
        Try
            Dim multiplier As Integer
            If stepID < currentStep Then
                multiplier = -1
            Else
                multiplier = 1
            End If
            ' Pivot mode has no step 3, so the request is pushed one more step in the direction of
            ' travel. Going forward from 2 asks for 3, which becomes 4. Going back from 4 asks for
            ' 3, which becomes 2.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + multiplier
            End If
            Select Case stepID
                Case 0
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest
                    ' The arrow moves relative to where it is now, 50 pixels per step, so each
                    ' case must move it by exactly the number of steps actually crossed, or it
                    ' drifts.
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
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
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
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
                    ' In pivot mode, step 2 shows the pivot panel instead of the range panel.
                    ' Arriving backwards from step 4 skips step 3, so the arrow moves 100 pixels.
                    ' Arriving forwards from step 1 moves it 50.
                    If RadioPivot.Checked = True Then
                        PanelStep2_1.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()
                        If multiplier = 1 Then
                            PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
                        Else
                            PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 100 * multiplier)
                        End If
                    Else
                        PanelStep2_1.Location = ptStart
                        PanelStep2_1.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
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
                    PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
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
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    ' The create button appears where Next was, shifted by 12 pixels on each axis.
                    BtnCreate.Location = New System.Drawing.Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)
                    ' In pivot mode step 4 is always entered from step 2, so the arrow jumps two
                    ' steps, 100 pixels.
                    If RadioPivot.Checked = True Then
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 100 * multiplier)
                    Else
                        PboxArrow.Location = New System.Drawing.Point(PboxArrow.Left, PboxArrow.Top + 50 * multiplier)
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
            ' The stored value is the adjusted step, so after a pivot skip currentStep is 4 or 2,
            ' never 3.
            currentStep = stepID
        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ' Forward navigation relies on ShowStep to skip step 3 in pivot mode.
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' Backward navigation relies on the same adjustment in ShowStep, in the opposite
            ' direction.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the front-series sub-panel at (0, 147) and parks the back-series sub-panel out of the
    ''' way at (500, 500), hidden, so only one of the two occupies the shared spot.
    ''' </summary>
    Private Sub BtnColsFront_Click(sender As Object, e As EventArgs) Handles BtnColsFront.Click
        Try
            PanelStep22_1.Visible = False
            PanelStep22_1.Location = New System.Drawing.Point(500, 500)
            PanelStep21_1.Visible = True
            PanelStep21_1.Location = New System.Drawing.Point(0, 147)
            PanelStep21_1.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColsFront_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BtnColsFront_Click: the back-series sub-panel takes the shared spot, and the front
    ''' one is hidden and parked.
    ''' </summary>
    Private Sub BtnColsBack_Click(sender As Object, e As EventArgs) Handles BtnColsBack.Click
        Try
            PanelStep21_1.Visible = False
            PanelStep21_1.Location = New System.Drawing.Point(500, 500)
            PanelStep22_1.Visible = True
            PanelStep22_1.Location = New System.Drawing.Point(0, 147)
            PanelStep22_1.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColsBack_Click event")
        End Try
    End Sub

End Class
