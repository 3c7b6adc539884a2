' Drives a six-step wizard for building a horizontal or vertical waterfall chart in the active
' Excel workbook, from either plain sheet ranges or a pivot data source. Next and Back call
' ShowStep with currentStep plus or minus one. ShowStep moves the matching panel to ptStart and
' parks the other panels at ptRest. It also swaps the bold label, moves the arrow picture and
' toggles the buttons. In pivot mode step 3 is skipped. BtnCreate_Click checks protection, range
' sizes and each range, then passes the inputs to VELBENO_Charts according to ChartTypeName. Its
' Finally block always resets the shared flags and restores screen updating.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Text.RegularExpressions

Partial Public Class FrmChtCreatorWaterfallWIZ
    Inherits Form

    ''' <summary>
    ''' Picks the chart builder in BtnCreate_Click: "HORIZONTAL" calls WaterfallHorizontal and
    ''' "VERTICAL" calls WaterfallVertical, and any other value falls through both Select Case
    ''' blocks so nothing is created.
    ''' </summary>
    Private ChartTypeName As String
    ''' <summary>
    ''' Index of the step on screen, 0 to 5, written only at the end of ShowStep. It starts at 0. In
    ''' pivot mode it never holds 3, because ShowStep stores the step it actually shows after the
    ''' skip.
    ''' </summary>
    Private currentStep As Integer

    ' Positons for wizards steps
    Private ptStart As Point = New Point(220, 105)
    ''' <summary>
    ''' Parking spot for every panel and button that does not belong to the current step; ShowStep
    ''' moves them here instead of hiding them.
    ''' </summary>
    Private ptRest As Point = New Point(1000, 500)

    ' Positions for control buttons (Next = Create)
    Private ptNextBtnStart As Point = New Point(722, 547)

    ' Back button colors and font formatting
    Private BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Back button colours for the normal, hover and pressed states once Back is enabled; step 0
    ''' uses BtnBackColorDisabled for all three so hovering gives no feedback.
    ''' </summary>
    Private BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Private BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Private BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ' The DPI factor is taken here rather than from the DPI field, which another part of the
    ' class may initialise later.
    ''' <summary>
    ''' The active step label uses LabelFontActive and all the others LabelFontDisabled.
    ''' </summary>
    Private LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), VELBENO_DPI.DPI_check(CreateGraphics))
    Private LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), VELBENO_DPI.DPI_check(CreateGraphics))

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared across all instances of the form. Set to True only when the destination range holds a
    ''' pivot table, just before the handler leaves. The Finally block always sets it back to False,
    ''' so it is False again once BtnCreate_Click returns.
    ''' </summary>
    Private Shared Chk As Boolean

    ''' <summary>
    ''' Runs the final checks and creates the chart. Every Exit Sub inside the Try still runs the
    ''' Finally block, so the flags, screen updating and COM releases are reset on every path. Any
    ''' exception, such as an address Excel cannot parse in xlApp.Range, is logged and reported with
    ''' a generic message box.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        LoggerExtensions.InfoExtended(Log, "BEG", "BtnCreate_Click")

        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWB As Excel.Workbook = xlApp.ActiveWorkbook
        Dim xlSheet As Excel.Worksheet = xlApp.ActiveSheet
        Dim xlRange As Excel.Range = Nothing

        Try
            ' Stays True for the whole creation and is cleared in Finally, so other code reading
            ' it sees it only while this handler runs.
            VELBENO_Language.isSpecialProcedureOn = True

            ' VB's Or is not short-circuiting, so all five protection properties are read. Any
            ' single protection stops creation before any range is touched.
            If xlWB.ProtectWindows Or
               xlWB.ProtectStructure Or
               xlSheet.ProtectContents Or
               xlSheet.ProtectDrawingObjects Or
               xlSheet.ProtectScenarios Then

                MsgBox(VELBENO_Language.MsgCreateWbProt, vbInformation + vbOKOnly, VELBENO_Language.MsgBoxTITLE)
                Exit Sub

            End If

            ' Size check for plain ranges only: the pivot branch below has nothing to compare.
            If RadioPivot.Checked = False Then

                ' Each filled text box adds its Range.Count to the total, so several areas add up.
                ' For example, front A1:A5 and A7:A9 give 8 cells. Empty text boxes are skipped,
                ' and xlRange is cleared after each read.
                Dim frontCellCount As Integer = 0
                Dim axisCellCount As Integer = 0

                'FRONT
                If TxtFront1.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront1.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtFront2.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront2.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtFront3.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront3.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtFront4.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront4.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                'AXIS
                If TxtXaxis1.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis1.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis2.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis2.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis3.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis3.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis4.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis4.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                ' An axis longer than the data stops creation, while equal counts pass. For
                ' example, 6 axis cells against 5 front cells shows MsgStandardAxisTooLong.
                If axisCellCount > frontCellCount Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, vbInformation + vbOKOnly, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

            Else

                'NOTHING yet in PIVOT
            End If

            ' A pivot table inside the destination ends the handler with Chk set. Otherwise the
            ' calculation sheet is created here, before the per-range DataCheck calls, so it
            ' exists even if a later check stops creation.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                Exit Sub
            Else
                VELBENO_CalculationSheet.Create()
            End If

            ' Turned off only after the early checks; the Finally block turns it back on on every
            ' path, including exceptions.
            xlApp.ScreenUpdating = False

            ' Variance direction sent to the chart builder: "Good" for positive, "Bad" for
            ' negative, and "Neutral" when neither radio button is checked.
            Dim ColorType As String
            If RadioVarPositive.Checked = True Then
                ColorType = "Good"
            ElseIf RadioVarNegative.Checked = True Then
                ColorType = "Bad"
            Else
                ColorType = "Neutral"
            End If

            ' True when scenario colours are chosen, the same radio button that hides PanelVar.
            Dim ConstColor As Boolean
            If RadioScenarioColors.Checked = True Then
                ConstColor = True
            Else
                ConstColor = False
            End If

            ' Passed to both builders empty; nothing in this handler adds indexes to it.
            Dim SlopeIndexes As New List(Of Integer)

            ' Pivot path: PivotCheck and the destination DataCheck must both pass, and either
            ' failure leaves the handler through Finally.
            If RadioPivot.Checked = True Then

                'PIVOT CHECK
                Dim PivotReady As Boolean = PivotCheck()
                If PivotReady = False Then
                    Exit Sub
                End If

                Dim DestReady As Boolean
                DestReady = DataCheck(TxtDest.Text, "DEST")
                If DestReady = False Then
                    Exit Sub
                End If

                'gather and check fields
                Dim CubeRegex As String = "\[(.*?)\]"
                ' Collects each bracketed segment of the pivot name, without the brackets. For
                ' example "[Sales].[Region]" gives "Sales" and "Region". With fewer than two
                ' segments the indexing below throws, and the Catch block reports a creation
                ' error.
                Dim CubeFields As MatchCollection = Regex.Matches(CbxDataPivotName.Text, CubeRegex)

                ' The first and second bracketed segments become the two cube arguments, in that
                ' order.
                Dim cubeD As String = CubeFields(0).Groups(1).Value
                Dim cubeS As String = CubeFields(1).Groups(1).Value

                'CALLS TO CHART CREATORS - ByVal with pivot table
                Select Case ChartTypeName

                    Case "HORIZONTAL"
                        ' In the pivot call one format index, CbxDataFrontPivotFormat, is passed
                        ' for all four front ranges. True marks pivot mode, followed by the cube
                        ' names, the chosen data field and the three pivot option check boxes.
                        VELBENO_Charts.WaterfallHorizontal(TxtDest.Text,
                                                       TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, CStr(False),
                                                       ConstColor, ColorType, SlopeIndexes,
                                                       False, False,
                                                       TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                       CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex,
                                                       TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text,
                                                       TxtXaxis4.Text,
                                                       True, cubeD, cubeS,
                                                       CbxDataFrontColumnName.Text,
                                                       CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                    Case "VERTICAL"
                        VELBENO_Charts.WaterfallVertical(TxtDest.Text,
                                                     TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, CStr(False),
                                                     ConstColor, ColorType, SlopeIndexes,
                                                     False, False,
                                                     TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                     CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex,
                                                     TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text,
                                                     TxtXaxis4.Text,
                                                     True, cubeD, cubeS,
                                                     CbxDataFrontColumnName.Text,
                                                     CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                End Select

            Else

                'SIMPLE DATA CHECK
                Dim FrontReady As Boolean
                Dim xAxisReady As Boolean
                Dim DestReady As Boolean

                ' Front range 1 is always checked. Ranges 2 to 4 and the four axis ranges are
                ' checked only when their check box is ticked, and the first failing check ends
                ' the handler.
                FrontReady = DataCheck(TxtFront1.Text, CbxFront1.Text)
                If FrontReady = False Then
                    Exit Sub
                End If

                ' The combo text next to each front range is passed to DataCheck as that range's
                ' kind, while the axis ranges pass "X" and the destination passes "DEST".
                If CheckFront2.Checked = True Then
                    FrontReady = DataCheck(TxtFront2.Text, CbxFront2.Text)
                    If FrontReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckFront3.Checked = True Then
                    FrontReady = DataCheck(TxtFront3.Text, CbxFront3.Text)
                    If FrontReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckFront4.Checked = True Then
                    FrontReady = DataCheck(TxtFront4.Text, CbxFront4.Text)
                    If FrontReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckAxis1.Checked = True Then
                    xAxisReady = DataCheck(TxtXaxis1.Text, "X")
                    If xAxisReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckAxis2.Checked = True Then
                    xAxisReady = DataCheck(TxtXaxis2.Text, "X")
                    If xAxisReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckAxis3.Checked = True Then
                    xAxisReady = DataCheck(TxtXaxis3.Text, "X")
                    If xAxisReady = False Then
                        Exit Sub
                    End If
                End If

                If CheckAxis4.Checked = True Then
                    xAxisReady = DataCheck(TxtXaxis4.Text, "X")
                    If xAxisReady = False Then
                        Exit Sub
                    End If
                End If

                ' The destination is checked last, after every front and axis range has passed.
                DestReady = DataCheck(TxtDest.Text, "DEST")
                If DestReady = False Then
                    Exit Sub
                End If

                'CALLS TO CHART CREATORS - ByRef with SIMPLE sheet range
                Select Case ChartTypeName

                    ' The plain-range call passes each front range with its own combo index. It
                    ' passes False, empty cube and field strings, and False for the three pivot
                    ' options, so no pivot setting leaks into a sheet-range chart.
                    Case "HORIZONTAL"
                        'CALL
                        VELBENO_Charts.WaterfallHorizontal(TxtDest.Text,
                                                       TxtFront1.Text, CbxFront1.SelectedIndex, CStr(False),
                                                       ConstColor, ColorType, SlopeIndexes,
                                                       False, False,
                                                       TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                       CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex,
                                                       TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text,
                                                       TxtXaxis4.Text,
                                                       False, "", "", "",
                                                       False, False, False)

                    Case "VERTICAL"
                        'CALL
                        VELBENO_Charts.WaterfallVertical(TxtDest.Text,
                                                     TxtFront1.Text, CbxFront1.SelectedIndex, CStr(False),
                                                     ConstColor, ColorType, SlopeIndexes,
                                                     False, False,
                                                     TxtFront2.Text, TxtFront3.Text, TxtFront4.Text,
                                                     CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex,
                                                     TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text,
                                                     TxtXaxis4.Text,
                                                     False, "", "", "",
                                                     False, False, False)
                End Select
            End If

        Catch ex As Exception
            ' The message box title and text come from VELBENO_Language, so the user never sees
            ' the exception details; only the log keeps them.
            Log.Error(ex, "Exception during column chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' Runs on every exit path, early Exit Sub included, undoing the settings made at the
            ' top of the handler.
            VELBENO_Language.isSpecialProcedureOn = False
            xlApp.ScreenUpdating = True
            ' xlRange is usually already Nothing by now, since each count block clears it after
            ' reading.
            VELBENO_COM.Release(xlRange)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlWB)
            Chk = False
        End Try
        LoggerExtensions.InfoExtended(Log, "END", "BtnCreate_Click")
    End Sub

    ''' <summary>
    ''' Reloads the data-field list for the chosen pivot source. The combo is cleared and its text
    ''' emptied first, so a field from an earlier source cannot stay selected.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim lst As New List(Of String)
            lst = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))

            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            ' Copies the list in order. The 1-based counter is shifted by one for the 0-based
            ' list, and an empty list adds nothing.
            For i = 1 To lst.Count
                CbxDataFrontColumnName.Items.Add(lst.Item(i - 1))
            Next

            ' The three pivot options are usable only while a pivot source is selected.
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
    ''' Escape closes the form from any step, the same as BtnCancel.
    ''' </summary>
    Private Sub FrmChtCreatorWaterfallWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the form as open in VELBENO_Language for other code to read; FormClosed clears the
    ''' flag again.
    ''' </summary>
    Private Sub FrmChtCreatorWaterfallWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VELBENO_Language.IsFormLoadedVELBENO = True

        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorWaterfallWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

#Region "Wizard Steps"

    ''' <summary>
    ''' Shows a wizard step with relative moves. The arrow picture is shifted from its current
    ''' position rather than set, so it stays aligned only if each call moves exactly one step
    ''' forward or back from currentStep. Back is disabled on step 0 and Next is hidden on step 5,
    ''' which keeps the index between 0 and 5.
    ''' </summary>
    Private Sub ShowStep(stepID As Integer)
        Try
            Dim signT As Integer = 1

            ' A lower target means moving back (-1). The same or a higher target counts as forward
            ' (+1), and the arrow shifts down 50 pixels per step in that direction.
            If stepID < currentStep Then
                signT = -1
            Else
                signT = 1
            End If

            ' Pivot mode has no step 3, so the target moves one more step the same way. Next from
            ' 2 lands on 4 and Back from 4 lands on 2.
            If stepID = 3 And RadioPivot.Checked = True Then
                stepID = stepID + signT
            End If

            Select Case stepID

                Case 0 ' ChartType selection

                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' From step 1 Back gives signT -1, so the arrow moves up 50 pixels onto the
                    ' step 0 label.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))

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

                Case 1 ' Front data range selection

                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))

                    ' Only the active panel goes to ptStart and is brought to the front; every
                    ' other step panel goes to ptRest.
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

                Case 2 ' Xaxis data and DEST range selection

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

                    ' Pivot mode shows the pivot source panel PanelStep2_2 in place of the plain
                    ' range panel PanelStep2_11.
                    If RadioPivot.Checked = True Then
                        PanelStep2_11.Location = ptRest
                        PanelStep2_2.Location = ptStart
                        PanelStep2_2.BringToFront()

                        ' Forward from step 1 the arrow moves one row (+50). Coming back from step
                        ' 4 in pivot mode it must also cross the skipped step 3 row, so it moves
                        ' -100.
                        If signT = 1 Then
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))
                        Else
                            PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * signT))
                        End If
                    Else
                        PanelStep2_11.Location = ptStart
                        PanelStep2_11.BringToFront()
                        PanelStep2_2.Location = ptRest
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))
                    End If

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled
                    LblStep5.Font = LabelFontDisabled

                Case 3 ' Alignment parametres, selections

                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))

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

                Case 4 'Variance direction and colors

                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart
                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' Forward into step 4 in pivot mode skips the step 3 row, so the arrow moves
                    ' +100. Back from step 5 is a single row (-50).
                    If RadioPivot.Checked = True And signT = 1 Then
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (100 * signT))
                    Else
                        PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))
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

                    ' On the last step Create takes Next's place, 12 pixels right and down of
                    ' ptNextBtnStart, at (734, 559).
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest
                    BtnCreate.Visible = True
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + (50 * signT))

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

            ' Records the step actually shown, after the pivot skip, so the next Next or Back
            ' starts from it. If an exception occurs above, currentStep keeps its old value.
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
            ' Forward one step. ShowStep handles the pivot skip, and Next is hidden on step 5, so
            ' it cannot go past the last step.
            ShowStep(currentStep + 1)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try

    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ' Back one step. Back is disabled on step 0, so the index does not go below zero.
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Hides PanelVar when scenario colours are picked, and RadioVarianceColors shows it again. The
    ''' handler runs on every change of Checked and does not read the new value.
    ''' </summary>
    Private Sub RadioScenarioColors_CheckedChanged(sender As Object, e As EventArgs) Handles RadioScenarioColors.CheckedChanged
        PanelVar.Visible = False
    End Sub

    ''' <summary>
    ''' Shows PanelVar again for variance colours. BtnCreate_Click treats anything other than
    ''' RadioScenarioColors as ConstColor False.
    ''' </summary>
    Private Sub RadioVarianceColors_CheckedChanged(sender As Object, e As EventArgs) Handles RadioVarianceColors.CheckedChanged
        PanelVar.Visible = True
    End Sub

#End Region

End Class
