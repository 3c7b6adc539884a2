Partial Class FrmTableCreatorWIZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents UpDownRowsSection1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblSection10 As Label
    Friend WithEvents UpDownRowsSection2 As NumericUpDown
    Friend WithEvents CheckSectionGap As CheckBox
    Friend WithEvents LblSection9 As Label
    Friend WithEvents UpDownRowsSection3 As NumericUpDown
    Friend WithEvents LblSection8 As Label
    Friend WithEvents UpDownRowsSection4 As NumericUpDown
    Friend WithEvents LblSection7 As Label
    Friend WithEvents UpDownRowsSection5 As NumericUpDown
    Friend WithEvents LblSection6 As Label
    Friend WithEvents UpDownRowsSection6 As NumericUpDown
    Friend WithEvents LblSection5 As Label
    Friend WithEvents UpDownRowsSection7 As NumericUpDown
    Friend WithEvents LblSection4 As Label
    Friend WithEvents UpDownRowsSection8 As NumericUpDown
    Friend WithEvents LblSection3 As Label
    Friend WithEvents UpDownRowsSection9 As NumericUpDown
    Friend WithEvents LblSection2 As Label
    Friend WithEvents UpDownRowsSection10 As NumericUpDown
    Friend WithEvents CheckSectionTotals As CheckBox
    Friend WithEvents PanelSplitter3 As Panel
    Friend WithEvents PanelSplitter1 As Panel
    Friend WithEvents Lbl2 As Label
    Friend WithEvents Lbl1 As Label
    Friend WithEvents UpDownColsScenario1 As NumericUpDown
    Friend WithEvents PanelSecondDataset As Panel
    Friend WithEvents CheckSecondDataSet As CheckBox
    Friend WithEvents CheckSecondDataSetGap As CheckBox
    Friend WithEvents CheckHeadersGap As CheckBox
    Friend WithEvents CheckColsGap As CheckBox
    Friend WithEvents UpDownColsScenario2 As NumericUpDown
    Friend WithEvents LBoxScenarios As ListBox
    Friend WithEvents UpDownColsScenario3 As NumericUpDown
    Friend WithEvents PanelCategoryLabels As Panel
    Friend WithEvents CheckCategoryLabels As CheckBox
    Friend WithEvents RadioCategoryLabelsMiddle As RadioButton
    Friend WithEvents RadioCategoryLabelsLeft As RadioButton
    Friend WithEvents CheckCategoryColGap As CheckBox
    Friend WithEvents UpDownColsScenario4 As NumericUpDown
    Friend WithEvents PanelSplitter2 As Panel

    ''' <summary>
    ''' Runs before InitializeComponent so the DPI factor, colours and scaled fonts are set first,
    ''' then arranges the controls for the first wizard step and applies default choices.
    ''' </summary>
    Public Sub New()
        ' DPI is read from a Graphics object of this form and is later used both to scale the
        ' label fonts and to adjust the form height.
        DPI = VELBENO_DPI.DPI_check(Me.CreateGraphics())
        ' Starts at -1, which lies outside any valid list index.
        draggedIndex = -1
        ' The wizard opens on step 0, which is why Back is disabled further down.
        currentStep = 0
        ptStart = New Point(220, 105)
        ' The form is 1000 pixels wide, so anything placed at x = 1000 sits outside the visible
        ' client area; this point is used to park hidden panels and buttons.
        ptRest = New Point(1000, 500)
        ptNextBtnStart = New Point(722, 547)
        ' One grey for disabled buttons and three greens, each darker than the last, for the
        ' normal, hover and pressed states of enabled buttons.
        BtnBackColorDisabled = Color.FromArgb(210, 210, 210)
        BtnBackColorEnabledMain = Color.FromArgb(56, 114, 70)
        BtnBackColorEnabledOver = Color.FromArgb(43, 92, 55)
        BtnBackColorEnabledDown = Color.FromArgb(33, 74, 47)
        LabelFontDisabled = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11.0F, FontStyle.Regular), DPI)
        LabelFontActive = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11.0F, FontStyle.Bold), DPI)

        InitializeComponent()

        ' CheckPosition needs the check boxes to exist, so these calls must come after
        ' InitializeComponent; called earlier, the fields would still be Nothing.
        CheckPosition(CheckHeadersGap)
        CheckPosition(CheckColsGap)
        CheckPosition(CheckCategoryLabels)
        CheckPosition(CheckCategoryColGap)
        CheckPosition(CheckSecondDataSet)
        CheckPosition(CheckSecondDataSetGap)
        CheckPosition(CheckSectionGap)
        CheckPosition(CheckSectionTotals)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckGrandTotalGap)
        CheckPosition(CheckAddVarianceAbsolute)
        CheckPosition(CheckAddVarianceRelative)
        CheckPosition(CheckVarianceGapData)
        CheckPosition(CheckVarianceGapInner)
        CheckPosition(CheckVarianceGapOuter)
        CheckPosition(CheckSampleData)
        CheckPosition(CheckSampleCategory)
        CheckPosition(CheckSampleHeader)
        CheckPosition(CheckSampleHeaderVar)
        CheckPosition(CheckSampleNumerical)

        ' Runs after every check box has been positioned, so it walks the controls as they are
        ' finally laid out.
        VELBENO_DPI.LoopDPIThroughControls(Me)

        ' If any step throws, the error is logged and every step after it is skipped, so the form
        ' can open only partly configured.
        Try
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            ' Setting the hover and pressed colours to the same grey stops the disabled Back
            ' button from showing any visual feedback.
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            ' Create stays hidden and parked off-screen, while Next takes its starting spot.
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' All four step panels get the same size and are parked off-screen; none of them is
            ' moved into view here.
            PanelStep1.Location = ptRest
            PanelStep2.Location = ptRest
            PanelStep3.Location = ptRest
            PanelStep4.Location = ptRest
            PanelStep1.Size = New Size(740, 440)
            PanelStep2.Size = New Size(740, 440)
            PanelStep3.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)

            ' Example: DPI 1.25 gives factor 1 + (1 - 1.25) / 10 = 0.975, so the height is
            ' CInt(633.75) = 634. A DPI below 1 makes the form taller, and a DPI of exactly 1
            ' keeps it at 650.
            Dim factor As Double = 1
            If DPI <> 1.0F Then
                factor = 1.0F + (1.0F - DPI) / 10.0F
            End If
            Me.Size = New Size(1000, CInt(650 * factor))

            ' Clearing first keeps the designer's items from being mixed in, so the list always
            ' holds exactly the four stored scenario names in order.
            LBoxScenarios.Items.Clear()
            LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario1)
            LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario2)
            LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario3)
            LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario4)

            ' These are the default layout choices: the gaps and category labels are on and the
            ' second dataset is off.
            CheckHeadersGap.Checked = True
            CheckColsGap.Checked = True
            CheckCategoryLabels.Checked = True
            RadioCategoryLabelsLeft.Checked = True
            CheckCategoryColGap.Checked = True
            CheckSecondDataSet.Checked = False
            CheckSecondDataSetGap.Checked = False
            PanelSecondDataset.Size = New Size(300, 30)

            CheckSectionGap.Checked = False
            CheckSectionTotals.Checked = True
            CheckGrandTotal.Checked = True
            CheckGrandTotalGap.Checked = False

            ' Both variance options start unchecked, and the variance gap check boxes start
            ' disabled alongside them; PanelREL and PanelVarGaps are stacked at fixed offsets
            ' below PanelABS.
            CheckAddVarianceAbsolute.Checked = False
            RadioVarianceAbsoluteNumerical.Checked = False
            PanelABS.Size = New Size(240, 25)
            CheckAddVarianceRelative.Checked = False
            RadioVarianceRelativeNumerical.Checked = False
            PanelREL.Size = New Size(240, 25)
            PanelREL.Location = New Point(9, 39)
            PanelVarGaps.Location = New Point(9, 70)
            PanelVarList.Visible = False
            CheckVarianceGapData.Enabled = False
            CheckVarianceGapInner.Enabled = False
            CheckVarianceGapOuter.Enabled = False

            ' These are the default sample options, with every box ticked except the header
            ' variance option.
            CheckSampleData.Checked = True
            CheckSampleCategory.Checked = True
            CheckSampleHeader.Checked = True
            CheckSampleHeaderVar.Checked = False
            CheckSampleNumerical.Checked = True
        Catch ex As Exception
            ' The message marks where the failure happened; the exception is not rethrown.
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub
End Class
