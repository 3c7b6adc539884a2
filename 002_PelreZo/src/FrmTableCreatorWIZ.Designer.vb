Partial Class FrmTableCreatorWIZ
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTableCreatorWIZ))
        Me.TxtDest = New System.Windows.Forms.TextBox()
        Me.BtnDestAdd = New System.Windows.Forms.Button()
        Me.BtnDestCancel = New System.Windows.Forms.Button()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelCenter = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanelLineTop = New System.Windows.Forms.Panel()
        Me.PanelLineBottom = New System.Windows.Forms.Panel()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PboxArrow = New System.Windows.Forms.PictureBox()
        Me.LblStep4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LblStep1 = New System.Windows.Forms.Label()
        Me.LblStep0 = New System.Windows.Forms.Label()
        Me.LblStep3 = New System.Windows.Forms.Label()
        Me.LblStep2 = New System.Windows.Forms.Label()
        Me.PanelOutlineBottom = New System.Windows.Forms.Panel()
        Me.PanelOutlineTop = New System.Windows.Forms.Panel()
        Me.PanelOutlineRight = New System.Windows.Forms.Panel()
        Me.PanelStep1 = New System.Windows.Forms.Panel()
        Me.PanelSplitter1 = New System.Windows.Forms.Panel()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.UpDownColsScenario4 = New System.Windows.Forms.NumericUpDown()
        Me.PanelCategoryLabels = New System.Windows.Forms.Panel()
        Me.CheckCategoryLabels = New System.Windows.Forms.CheckBox()
        Me.RadioCategoryLabelsMiddle = New System.Windows.Forms.RadioButton()
        Me.RadioCategoryLabelsLeft = New System.Windows.Forms.RadioButton()
        Me.CheckCategoryColGap = New System.Windows.Forms.CheckBox()
        Me.UpDownColsScenario1 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColsScenario3 = New System.Windows.Forms.NumericUpDown()
        Me.PanelSecondDataset = New System.Windows.Forms.Panel()
        Me.CheckSecondDataSet = New System.Windows.Forms.CheckBox()
        Me.CheckSecondDataSetGap = New System.Windows.Forms.CheckBox()
        Me.LBoxScenarios = New System.Windows.Forms.ListBox()
        Me.CheckHeadersGap = New System.Windows.Forms.CheckBox()
        Me.UpDownColsScenario2 = New System.Windows.Forms.NumericUpDown()
        Me.CheckColsGap = New System.Windows.Forms.CheckBox()
        Me.PanelStep2 = New System.Windows.Forms.Panel()
        Me.PanelSplitter3 = New System.Windows.Forms.Panel()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.CheckSectionTotals = New System.Windows.Forms.CheckBox()
        Me.PanelGrandTotal = New System.Windows.Forms.Panel()
        Me.CheckGrandTotal = New System.Windows.Forms.CheckBox()
        Me.CheckGrandTotalGap = New System.Windows.Forms.CheckBox()
        Me.PanelSections = New System.Windows.Forms.Panel()
        Me.LblSection1 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection1 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection10 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection2 = New System.Windows.Forms.NumericUpDown()
        Me.CheckSectionGap = New System.Windows.Forms.CheckBox()
        Me.LblSection9 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection3 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection8 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection4 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection7 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection5 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection6 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection6 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection5 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection7 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection4 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection8 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection3 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection9 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection2 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection10 = New System.Windows.Forms.NumericUpDown()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.PanelStep4 = New System.Windows.Forms.Panel()
        Me.PanelCreate = New System.Windows.Forms.Panel()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.PanelSampleData = New System.Windows.Forms.Panel()
        Me.CheckSampleData = New System.Windows.Forms.CheckBox()
        Me.CheckSampleNumerical = New System.Windows.Forms.CheckBox()
        Me.CheckSampleCategory = New System.Windows.Forms.CheckBox()
        Me.CheckSampleHeader = New System.Windows.Forms.CheckBox()
        Me.PanelSampleVar = New System.Windows.Forms.Panel()
        Me.CheckSampleHeaderVar = New System.Windows.Forms.CheckBox()
        Me.PanelStep3 = New System.Windows.Forms.Panel()
        Me.PanelSplitter2 = New System.Windows.Forms.Panel()
        Me.PanelABS = New System.Windows.Forms.Panel()
        Me.CheckAddVarianceAbsolute = New System.Windows.Forms.CheckBox()
        Me.PanelABSsmall = New System.Windows.Forms.Panel()
        Me.RadioVarianceAbsoluteNumerical = New System.Windows.Forms.RadioButton()
        Me.RadioVarianceAbsolutePlaceholder = New System.Windows.Forms.RadioButton()
        Me.PanelVarList = New System.Windows.Forms.Panel()
        Me.LblListBox = New System.Windows.Forms.Label()
        Me.CheckedListBoxVariances = New System.Windows.Forms.CheckedListBox()
        Me.PanelREL = New System.Windows.Forms.Panel()
        Me.CheckAddVarianceRelative = New System.Windows.Forms.CheckBox()
        Me.PanelRELsmall = New System.Windows.Forms.Panel()
        Me.RadioVarianceRelativeNumerical = New System.Windows.Forms.RadioButton()
        Me.RadioVarianceRelativePlaceholder = New System.Windows.Forms.RadioButton()
        Me.PanelVarGaps = New System.Windows.Forms.Panel()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.CheckVarianceGapData = New System.Windows.Forms.CheckBox()
        Me.CheckVarianceGapInner = New System.Windows.Forms.CheckBox()
        Me.CheckVarianceGapOuter = New System.Windows.Forms.CheckBox()
        Me.PanelMain.SuspendLayout()
        Me.PanelCenter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PboxArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStep1.SuspendLayout()
        CType(Me.UpDownColsScenario4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCategoryLabels.SuspendLayout()
        CType(Me.UpDownColsScenario1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColsScenario3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSecondDataset.SuspendLayout()
        CType(Me.UpDownColsScenario2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStep2.SuspendLayout()
        Me.PanelGrandTotal.SuspendLayout()
        Me.PanelSections.SuspendLayout()
        CType(Me.UpDownRowsSection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStep4.SuspendLayout()
        Me.PanelCreate.SuspendLayout()
        Me.PanelSampleData.SuspendLayout()
        Me.PanelSampleVar.SuspendLayout()
        Me.PanelStep3.SuspendLayout()
        Me.PanelABS.SuspendLayout()
        Me.PanelABSsmall.SuspendLayout()
        Me.PanelVarList.SuspendLayout()
        Me.PanelREL.SuspendLayout()
        Me.PanelRELsmall.SuspendLayout()
        Me.PanelVarGaps.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtDest
        '
        Me.TxtDest.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDest.ForeColor = System.Drawing.Color.Black
        Me.TxtDest.Location = New System.Drawing.Point(17, 38)
        Me.TxtDest.Name = "TxtDest"
        Me.TxtDest.ReadOnly = True
        Me.TxtDest.Size = New System.Drawing.Size(150, 25)
        Me.TxtDest.TabIndex = 11
        Me.TxtDest.TabStop = False
        '
        'BtnDestAdd
        '
        Me.BtnDestAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnDestAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnDestAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnDestAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), System.Drawing.Image)
        Me.BtnDestAdd.Location = New System.Drawing.Point(173, 38)
        Me.BtnDestAdd.Name = "BtnDestAdd"
        Me.BtnDestAdd.Size = New System.Drawing.Size(25, 25)
        Me.BtnDestAdd.TabIndex = 97
        Me.BtnDestAdd.TabStop = False
        Me.BtnDestAdd.UseVisualStyleBackColor = True
        '
        'BtnDestCancel
        '
        Me.BtnDestCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnDestCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnDestCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnDestCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), System.Drawing.Image)
        Me.BtnDestCancel.Location = New System.Drawing.Point(204, 38)
        Me.BtnDestCancel.Name = "BtnDestCancel"
        Me.BtnDestCancel.Size = New System.Drawing.Size(25, 25)
        Me.BtnDestCancel.TabIndex = 96
        Me.BtnDestCancel.TabStop = False
        Me.BtnDestCancel.UseVisualStyleBackColor = True
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.PanelCenter)
        Me.PanelMain.Controls.Add(Me.LblTitle)
        Me.PanelMain.Controls.Add(Me.PanelLineTop)
        Me.PanelMain.Controls.Add(Me.PanelLineBottom)
        Me.PanelMain.Controls.Add(Me.BtnCancel)
        Me.PanelMain.Controls.Add(Me.BtnBack)
        Me.PanelMain.Controls.Add(Me.BtnNext)
        Me.PanelMain.Controls.Add(Me.Panel8)
        Me.PanelMain.Location = New System.Drawing.Point(12, 12)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(960, 588)
        Me.PanelMain.TabIndex = 99
        '
        'PanelCenter
        '
        Me.PanelCenter.Controls.Add(Me.PictureBox1)
        Me.PanelCenter.Controls.Add(Me.Label3)
        Me.PanelCenter.Location = New System.Drawing.Point(208, 93)
        Me.PanelCenter.Name = "PanelCenter"
        Me.PanelCenter.Size = New System.Drawing.Size(740, 440)
        Me.PanelCenter.TabIndex = 110
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.velbenoTABLEnew
        Me.PictureBox1.Location = New System.Drawing.Point(24, 114)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(691, 305)
        Me.PictureBox1.TabIndex = 117
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(25, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(655, 73)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "This wizard allows to create a custom table. You can customize the table using th" &
    "e settings available in the following steps." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cl" &
    "ick 'Next' button to begin..."
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.Black
        Me.LblTitle.Location = New System.Drawing.Point(213, 32)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(735, 31)
        Me.LblTitle.TabIndex = 109
        Me.LblTitle.Text = "Table creator"
        '
        'PanelLineTop
        '
        Me.PanelLineTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelLineTop.Location = New System.Drawing.Point(208, 88)
        Me.PanelLineTop.Name = "PanelLineTop"
        Me.PanelLineTop.Size = New System.Drawing.Size(740, 2)
        Me.PanelLineTop.TabIndex = 104
        '
        'PanelLineBottom
        '
        Me.PanelLineBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelLineBottom.Location = New System.Drawing.Point(208, 539)
        Me.PanelLineBottom.Name = "PanelLineBottom"
        Me.PanelLineBottom.Size = New System.Drawing.Size(740, 2)
        Me.PanelLineBottom.TabIndex = 103
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnCancel.FlatAppearance.BorderSize = 0
        Me.BtnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(838, 547)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(110, 30)
        Me.BtnCancel.TabIndex = 102
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.White
        Me.BtnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBack.Location = New System.Drawing.Point(606, 547)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(110, 30)
        Me.BtnBack.TabIndex = 101
        Me.BtnBack.Text = "< Back"
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnNext.FlatAppearance.BorderSize = 0
        Me.BtnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext.ForeColor = System.Drawing.Color.White
        Me.BtnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNext.Location = New System.Drawing.Point(722, 547)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(110, 30)
        Me.BtnNext.TabIndex = 100
        Me.BtnNext.Text = "Next >"
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Panel8.BackgroundImage = My.Resources.Resources.BackgroundGreen
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.PboxArrow)
        Me.Panel8.Controls.Add(Me.LblStep4)
        Me.Panel8.Controls.Add(Me.Panel5)
        Me.Panel8.Controls.Add(Me.LblStep1)
        Me.Panel8.Controls.Add(Me.LblStep0)
        Me.Panel8.Controls.Add(Me.LblStep3)
        Me.Panel8.Controls.Add(Me.LblStep2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(200, 588)
        Me.Panel8.TabIndex = 0
        '
        'PboxArrow
        '
        Me.PboxArrow.Image = My.Resources.Resources.ArrowWizard_18
        Me.PboxArrow.Location = New System.Drawing.Point(13, 121)
        Me.PboxArrow.Name = "PboxArrow"
        Me.PboxArrow.Size = New System.Drawing.Size(20, 20)
        Me.PboxArrow.TabIndex = 0
        Me.PboxArrow.TabStop = False
        '
        'LblStep4
        '
        Me.LblStep4.AutoSize = True
        Me.LblStep4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep4.ForeColor = System.Drawing.Color.White
        Me.LblStep4.Location = New System.Drawing.Point(35, 320)
        Me.LblStep4.Name = "LblStep4"
        Me.LblStep4.Size = New System.Drawing.Size(85, 20)
        Me.LblStep4.TabIndex = 111
        Me.LblStep4.Text = "Finalization"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(206, 308)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(819, 2)
        Me.Panel5.TabIndex = 110
        '
        'LblStep1
        '
        Me.LblStep1.AutoSize = True
        Me.LblStep1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep1.ForeColor = System.Drawing.Color.White
        Me.LblStep1.Location = New System.Drawing.Point(35, 170)
        Me.LblStep1.Name = "LblStep1"
        Me.LblStep1.Size = New System.Drawing.Size(66, 20)
        Me.LblStep1.TabIndex = 109
        Me.LblStep1.Text = "Columns"
        '
        'LblStep0
        '
        Me.LblStep0.AutoSize = True
        Me.LblStep0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep0.ForeColor = System.Drawing.Color.White
        Me.LblStep0.Location = New System.Drawing.Point(35, 120)
        Me.LblStep0.Name = "LblStep0"
        Me.LblStep0.Size = New System.Drawing.Size(74, 20)
        Me.LblStep0.TabIndex = 107
        Me.LblStep0.Text = "Welcome"
        '
        'LblStep3
        '
        Me.LblStep3.AutoSize = True
        Me.LblStep3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep3.ForeColor = System.Drawing.Color.White
        Me.LblStep3.Location = New System.Drawing.Point(35, 270)
        Me.LblStep3.Name = "LblStep3"
        Me.LblStep3.Size = New System.Drawing.Size(71, 20)
        Me.LblStep3.TabIndex = 106
        Me.LblStep3.Text = "Variances"
        '
        'LblStep2
        '
        Me.LblStep2.AutoSize = True
        Me.LblStep2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep2.ForeColor = System.Drawing.Color.White
        Me.LblStep2.Location = New System.Drawing.Point(35, 220)
        Me.LblStep2.Name = "LblStep2"
        Me.LblStep2.Size = New System.Drawing.Size(44, 20)
        Me.LblStep2.TabIndex = 105
        Me.LblStep2.Text = "Rows"
        '
        'PanelOutlineBottom
        '
        Me.PanelOutlineBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineBottom.Location = New System.Drawing.Point(12, 600)
        Me.PanelOutlineBottom.Name = "PanelOutlineBottom"
        Me.PanelOutlineBottom.Size = New System.Drawing.Size(960, 1)
        Me.PanelOutlineBottom.TabIndex = 110
        '
        'PanelOutlineTop
        '
        Me.PanelOutlineTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineTop.Location = New System.Drawing.Point(12, 12)
        Me.PanelOutlineTop.Name = "PanelOutlineTop"
        Me.PanelOutlineTop.Size = New System.Drawing.Size(960, 1)
        Me.PanelOutlineTop.TabIndex = 111
        '
        'PanelOutlineRight
        '
        Me.PanelOutlineRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineRight.Location = New System.Drawing.Point(972, 12)
        Me.PanelOutlineRight.Name = "PanelOutlineRight"
        Me.PanelOutlineRight.Size = New System.Drawing.Size(1, 588)
        Me.PanelOutlineRight.TabIndex = 111
        '
        'PanelStep1
        '
        Me.PanelStep1.Controls.Add(Me.PanelSplitter1)
        Me.PanelStep1.Controls.Add(Me.Lbl1)
        Me.PanelStep1.Controls.Add(Me.Lbl2)
        Me.PanelStep1.Controls.Add(Me.UpDownColsScenario4)
        Me.PanelStep1.Controls.Add(Me.PanelCategoryLabels)
        Me.PanelStep1.Controls.Add(Me.UpDownColsScenario1)
        Me.PanelStep1.Controls.Add(Me.UpDownColsScenario3)
        Me.PanelStep1.Controls.Add(Me.PanelSecondDataset)
        Me.PanelStep1.Controls.Add(Me.LBoxScenarios)
        Me.PanelStep1.Controls.Add(Me.CheckHeadersGap)
        Me.PanelStep1.Controls.Add(Me.UpDownColsScenario2)
        Me.PanelStep1.Controls.Add(Me.CheckColsGap)
        Me.PanelStep1.Location = New System.Drawing.Point(996, 18)
        Me.PanelStep1.Name = "PanelStep1"
        Me.PanelStep1.Size = New System.Drawing.Size(740, 440)
        Me.PanelStep1.TabIndex = 112
        '
        'PanelSplitter1
        '
        Me.PanelSplitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelSplitter1.Location = New System.Drawing.Point(370, 15)
        Me.PanelSplitter1.Name = "PanelSplitter1"
        Me.PanelSplitter1.Size = New System.Drawing.Size(1, 400)
        Me.PanelSplitter1.TabIndex = 125
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.Black
        Me.Lbl1.Location = New System.Drawing.Point(12, 12)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(343, 57)
        Me.Lbl1.TabIndex = 98
        Me.Lbl1.Text = "Select a scenario order (drag and drop the scenario name) and choose how many colu" &
    "mns for each one should be plotted:"
        '
        'Lbl2
        '
        Me.Lbl2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.Black
        Me.Lbl2.Location = New System.Drawing.Point(12, 202)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(257, 18)
        Me.Lbl2.TabIndex = 124
        Me.Lbl2.Text = "Adjust the column settings:"
        '
        'UpDownColsScenario4
        '
        Me.UpDownColsScenario4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColsScenario4.Location = New System.Drawing.Point(15, 163)
        Me.UpDownColsScenario4.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario4.Name = "UpDownColsScenario4"
        Me.UpDownColsScenario4.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario4.TabIndex = 38
        '
        'PanelCategoryLabels
        '
        Me.PanelCategoryLabels.Controls.Add(Me.CheckCategoryLabels)
        Me.PanelCategoryLabels.Controls.Add(Me.RadioCategoryLabelsMiddle)
        Me.PanelCategoryLabels.Controls.Add(Me.RadioCategoryLabelsLeft)
        Me.PanelCategoryLabels.Controls.Add(Me.CheckCategoryColGap)
        Me.PanelCategoryLabels.Location = New System.Drawing.Point(394, 12)
        Me.PanelCategoryLabels.Name = "PanelCategoryLabels"
        Me.PanelCategoryLabels.Size = New System.Drawing.Size(300, 110)
        Me.PanelCategoryLabels.TabIndex = 96
        '
        'CheckCategoryLabels
        '
        Me.CheckCategoryLabels.AutoSize = True
        Me.CheckCategoryLabels.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckCategoryLabels.ForeColor = System.Drawing.Color.Black
        Me.CheckCategoryLabels.Location = New System.Drawing.Point(3, 3)
        Me.CheckCategoryLabels.Name = "CheckCategoryLabels"
        Me.CheckCategoryLabels.Size = New System.Drawing.Size(170, 21)
        Me.CheckCategoryLabels.TabIndex = 26
        Me.CheckCategoryLabels.Text = "Add a category column"
        Me.CheckCategoryLabels.UseVisualStyleBackColor = True
        '
        'RadioCategoryLabelsMiddle
        '
        Me.RadioCategoryLabelsMiddle.AutoSize = True
        Me.RadioCategoryLabelsMiddle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioCategoryLabelsMiddle.ForeColor = System.Drawing.Color.Black
        Me.RadioCategoryLabelsMiddle.Location = New System.Drawing.Point(27, 57)
        Me.RadioCategoryLabelsMiddle.Name = "RadioCategoryLabelsMiddle"
        Me.RadioCategoryLabelsMiddle.Size = New System.Drawing.Size(102, 21)
        Me.RadioCategoryLabelsMiddle.TabIndex = 23
        Me.RadioCategoryLabelsMiddle.TabStop = True
        Me.RadioCategoryLabelsMiddle.Text = "In the middle"
        Me.RadioCategoryLabelsMiddle.UseVisualStyleBackColor = True
        '
        'RadioCategoryLabelsLeft
        '
        Me.RadioCategoryLabelsLeft.AutoSize = True
        Me.RadioCategoryLabelsLeft.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioCategoryLabelsLeft.ForeColor = System.Drawing.Color.Black
        Me.RadioCategoryLabelsLeft.Location = New System.Drawing.Point(27, 30)
        Me.RadioCategoryLabelsLeft.Name = "RadioCategoryLabelsLeft"
        Me.RadioCategoryLabelsLeft.Size = New System.Drawing.Size(87, 21)
        Me.RadioCategoryLabelsLeft.TabIndex = 24
        Me.RadioCategoryLabelsLeft.TabStop = True
        Me.RadioCategoryLabelsLeft.Text = "On the left"
        Me.RadioCategoryLabelsLeft.UseVisualStyleBackColor = True
        '
        'CheckCategoryColGap
        '
        Me.CheckCategoryColGap.AutoSize = True
        Me.CheckCategoryColGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckCategoryColGap.ForeColor = System.Drawing.Color.Black
        Me.CheckCategoryColGap.Location = New System.Drawing.Point(27, 84)
        Me.CheckCategoryColGap.Name = "CheckCategoryColGap"
        Me.CheckCategoryColGap.Size = New System.Drawing.Size(253, 21)
        Me.CheckCategoryColGap.TabIndex = 50
        Me.CheckCategoryColGap.Text = "Add a gap between category and data"
        Me.CheckCategoryColGap.UseVisualStyleBackColor = True
        '
        'UpDownColsScenario1
        '
        Me.UpDownColsScenario1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColsScenario1.Location = New System.Drawing.Point(15, 74)
        Me.UpDownColsScenario1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario1.Name = "UpDownColsScenario1"
        Me.UpDownColsScenario1.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario1.TabIndex = 18
        '
        'UpDownColsScenario3
        '
        Me.UpDownColsScenario3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColsScenario3.Location = New System.Drawing.Point(15, 133)
        Me.UpDownColsScenario3.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario3.Name = "UpDownColsScenario3"
        Me.UpDownColsScenario3.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario3.TabIndex = 37
        '
        'PanelSecondDataset
        '
        Me.PanelSecondDataset.Controls.Add(Me.CheckSecondDataSet)
        Me.PanelSecondDataset.Controls.Add(Me.CheckSecondDataSetGap)
        Me.PanelSecondDataset.Location = New System.Drawing.Point(394, 130)
        Me.PanelSecondDataset.Name = "PanelSecondDataset"
        Me.PanelSecondDataset.Size = New System.Drawing.Size(300, 60)
        Me.PanelSecondDataset.TabIndex = 94
        '
        'CheckSecondDataSet
        '
        Me.CheckSecondDataSet.AutoSize = True
        Me.CheckSecondDataSet.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSecondDataSet.ForeColor = System.Drawing.Color.Black
        Me.CheckSecondDataSet.Location = New System.Drawing.Point(4, 3)
        Me.CheckSecondDataSet.Name = "CheckSecondDataSet"
        Me.CheckSecondDataSet.Size = New System.Drawing.Size(234, 21)
        Me.CheckSecondDataSet.TabIndex = 64
        Me.CheckSecondDataSet.Text = "Add a second set of data columns"
        Me.CheckSecondDataSet.UseVisualStyleBackColor = True
        '
        'CheckSecondDataSetGap
        '
        Me.CheckSecondDataSetGap.AutoSize = True
        Me.CheckSecondDataSetGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSecondDataSetGap.ForeColor = System.Drawing.Color.Black
        Me.CheckSecondDataSetGap.Location = New System.Drawing.Point(28, 31)
        Me.CheckSecondDataSetGap.Name = "CheckSecondDataSetGap"
        Me.CheckSecondDataSetGap.Size = New System.Drawing.Size(215, 21)
        Me.CheckSecondDataSetGap.TabIndex = 67
        Me.CheckSecondDataSetGap.Text = "Add a gap between sets of data"
        Me.CheckSecondDataSetGap.UseVisualStyleBackColor = True
        '
        'LBoxScenarios
        '
        Me.LBoxScenarios.AllowDrop = True
        Me.LBoxScenarios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBoxScenarios.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.LBoxScenarios.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBoxScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LBoxScenarios.FormattingEnabled = True
        Me.LBoxScenarios.ItemHeight = 29
        Me.LBoxScenarios.Location = New System.Drawing.Point(86, 74)
        Me.LBoxScenarios.Name = "LBoxScenarios"
        Me.LBoxScenarios.Size = New System.Drawing.Size(117, 118)
        Me.LBoxScenarios.TabIndex = 49
        '
        'CheckHeadersGap
        '
        Me.CheckHeadersGap.AutoSize = True
        Me.CheckHeadersGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckHeadersGap.ForeColor = System.Drawing.Color.Black
        Me.CheckHeadersGap.Location = New System.Drawing.Point(15, 227)
        Me.CheckHeadersGap.Name = "CheckHeadersGap"
        Me.CheckHeadersGap.Size = New System.Drawing.Size(249, 21)
        Me.CheckHeadersGap.TabIndex = 68
        Me.CheckHeadersGap.Text = "Add a gap between headers and data"
        Me.CheckHeadersGap.UseVisualStyleBackColor = True
        '
        'UpDownColsScenario2
        '
        Me.UpDownColsScenario2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColsScenario2.Location = New System.Drawing.Point(15, 103)
        Me.UpDownColsScenario2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario2.Name = "UpDownColsScenario2"
        Me.UpDownColsScenario2.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario2.TabIndex = 36
        '
        'CheckColsGap
        '
        Me.CheckColsGap.AutoSize = True
        Me.CheckColsGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckColsGap.ForeColor = System.Drawing.Color.Black
        Me.CheckColsGap.Location = New System.Drawing.Point(15, 254)
        Me.CheckColsGap.Name = "CheckColsGap"
        Me.CheckColsGap.Size = New System.Drawing.Size(247, 21)
        Me.CheckColsGap.TabIndex = 27
        Me.CheckColsGap.Text = "Add a gap between scenario columns"
        Me.CheckColsGap.UseVisualStyleBackColor = True
        '
        'PanelStep2
        '
        Me.PanelStep2.Controls.Add(Me.PanelSplitter3)
        Me.PanelStep2.Controls.Add(Me.Lbl8)
        Me.PanelStep2.Controls.Add(Me.CheckSectionTotals)
        Me.PanelStep2.Controls.Add(Me.PanelGrandTotal)
        Me.PanelStep2.Controls.Add(Me.PanelSections)
        Me.PanelStep2.Location = New System.Drawing.Point(996, 476)
        Me.PanelStep2.Name = "PanelStep2"
        Me.PanelStep2.Size = New System.Drawing.Size(740, 440)
        Me.PanelStep2.TabIndex = 113
        '
        'PanelSplitter3
        '
        Me.PanelSplitter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelSplitter3.Location = New System.Drawing.Point(370, 15)
        Me.PanelSplitter3.Name = "PanelSplitter3"
        Me.PanelSplitter3.Size = New System.Drawing.Size(1, 400)
        Me.PanelSplitter3.TabIndex = 117
        '
        'Lbl8
        '
        Me.Lbl8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl8.ForeColor = System.Drawing.Color.Black
        Me.Lbl8.Location = New System.Drawing.Point(12, 12)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(352, 26)
        Me.Lbl8.TabIndex = 99
        Me.Lbl8.Text = "Choose how many rows each row section should have:"
        '
        'CheckSectionTotals
        '
        Me.CheckSectionTotals.AutoSize = True
        Me.CheckSectionTotals.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSectionTotals.ForeColor = System.Drawing.Color.Black
        Me.CheckSectionTotals.Location = New System.Drawing.Point(390, 14)
        Me.CheckSectionTotals.Name = "CheckSectionTotals"
        Me.CheckSectionTotals.Size = New System.Drawing.Size(281, 21)
        Me.CheckSectionTotals.TabIndex = 22
        Me.CheckSectionTotals.Text = "Add sub total rows after each row section"
        Me.CheckSectionTotals.UseVisualStyleBackColor = True
        '
        'PanelGrandTotal
        '
        Me.PanelGrandTotal.Controls.Add(Me.CheckGrandTotal)
        Me.PanelGrandTotal.Controls.Add(Me.CheckGrandTotalGap)
        Me.PanelGrandTotal.Location = New System.Drawing.Point(387, 48)
        Me.PanelGrandTotal.Name = "PanelGrandTotal"
        Me.PanelGrandTotal.Size = New System.Drawing.Size(260, 60)
        Me.PanelGrandTotal.TabIndex = 95
        '
        'CheckGrandTotal
        '
        Me.CheckGrandTotal.AutoSize = True
        Me.CheckGrandTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotal.ForeColor = System.Drawing.Color.Black
        Me.CheckGrandTotal.Location = New System.Drawing.Point(3, 3)
        Me.CheckGrandTotal.Name = "CheckGrandTotal"
        Me.CheckGrandTotal.Size = New System.Drawing.Size(162, 21)
        Me.CheckGrandTotal.TabIndex = 62
        Me.CheckGrandTotal.Text = "Add a grand total row"
        Me.CheckGrandTotal.UseVisualStyleBackColor = True
        '
        'CheckGrandTotalGap
        '
        Me.CheckGrandTotalGap.AutoSize = True
        Me.CheckGrandTotalGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotalGap.ForeColor = System.Drawing.Color.Black
        Me.CheckGrandTotalGap.Location = New System.Drawing.Point(27, 30)
        Me.CheckGrandTotalGap.Name = "CheckGrandTotalGap"
        Me.CheckGrandTotalGap.Size = New System.Drawing.Size(227, 21)
        Me.CheckGrandTotalGap.TabIndex = 28
        Me.CheckGrandTotalGap.Text = "Add a gap before grand total row"
        Me.CheckGrandTotalGap.UseVisualStyleBackColor = True
        '
        'PanelSections
        '
        Me.PanelSections.Controls.Add(Me.LblSection1)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection1)
        Me.PanelSections.Controls.Add(Me.LblSection10)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection2)
        Me.PanelSections.Controls.Add(Me.CheckSectionGap)
        Me.PanelSections.Controls.Add(Me.LblSection9)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection3)
        Me.PanelSections.Controls.Add(Me.LblSection8)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection4)
        Me.PanelSections.Controls.Add(Me.LblSection7)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection5)
        Me.PanelSections.Controls.Add(Me.LblSection6)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection6)
        Me.PanelSections.Controls.Add(Me.LblSection5)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection7)
        Me.PanelSections.Controls.Add(Me.LblSection4)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection8)
        Me.PanelSections.Controls.Add(Me.LblSection3)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection9)
        Me.PanelSections.Controls.Add(Me.LblSection2)
        Me.PanelSections.Controls.Add(Me.UpDownRowsSection10)
        Me.PanelSections.ForeColor = System.Drawing.Color.Black
        Me.PanelSections.Location = New System.Drawing.Point(15, 41)
        Me.PanelSections.Name = "PanelSections"
        Me.PanelSections.Size = New System.Drawing.Size(263, 368)
        Me.PanelSections.TabIndex = 110
        '
        'LblSection1
        '
        Me.LblSection1.AutoSize = True
        Me.LblSection1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection1.ForeColor = System.Drawing.Color.Black
        Me.LblSection1.Location = New System.Drawing.Point(16, 11)
        Me.LblSection1.Name = "LblSection1"
        Me.LblSection1.Size = New System.Drawing.Size(64, 17)
        Me.LblSection1.TabIndex = 19
        Me.LblSection1.Text = "Section 1:"
        '
        'UpDownRowsSection1
        '
        Me.UpDownRowsSection1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection1.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection1.Location = New System.Drawing.Point(93, 9)
        Me.UpDownRowsSection1.Name = "UpDownRowsSection1"
        Me.UpDownRowsSection1.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection1.TabIndex = 21
        '
        'LblSection10
        '
        Me.LblSection10.AutoSize = True
        Me.LblSection10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection10.ForeColor = System.Drawing.Color.Black
        Me.LblSection10.Location = New System.Drawing.Point(16, 288)
        Me.LblSection10.Name = "LblSection10"
        Me.LblSection10.Size = New System.Drawing.Size(71, 17)
        Me.LblSection10.TabIndex = 108
        Me.LblSection10.Text = "Section 10:"
        '
        'UpDownRowsSection2
        '
        Me.UpDownRowsSection2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection2.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection2.Location = New System.Drawing.Point(93, 38)
        Me.UpDownRowsSection2.Name = "UpDownRowsSection2"
        Me.UpDownRowsSection2.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection2.TabIndex = 52
        '
        'CheckSectionGap
        '
        Me.CheckSectionGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSectionGap.ForeColor = System.Drawing.Color.Black
        Me.CheckSectionGap.Location = New System.Drawing.Point(19, 319)
        Me.CheckSectionGap.Name = "CheckSectionGap"
        Me.CheckSectionGap.Size = New System.Drawing.Size(241, 28)
        Me.CheckSectionGap.TabIndex = 61
        Me.CheckSectionGap.Text = "Add a gap after each row section"
        Me.CheckSectionGap.UseVisualStyleBackColor = True
        '
        'LblSection9
        '
        Me.LblSection9.AutoSize = True
        Me.LblSection9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection9.ForeColor = System.Drawing.Color.Black
        Me.LblSection9.Location = New System.Drawing.Point(16, 257)
        Me.LblSection9.Name = "LblSection9"
        Me.LblSection9.Size = New System.Drawing.Size(64, 17)
        Me.LblSection9.TabIndex = 107
        Me.LblSection9.Text = "Section 9:"
        '
        'UpDownRowsSection3
        '
        Me.UpDownRowsSection3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection3.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection3.Location = New System.Drawing.Point(93, 69)
        Me.UpDownRowsSection3.Name = "UpDownRowsSection3"
        Me.UpDownRowsSection3.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection3.TabIndex = 53
        '
        'LblSection8
        '
        Me.LblSection8.AutoSize = True
        Me.LblSection8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection8.ForeColor = System.Drawing.Color.Black
        Me.LblSection8.Location = New System.Drawing.Point(16, 226)
        Me.LblSection8.Name = "LblSection8"
        Me.LblSection8.Size = New System.Drawing.Size(64, 17)
        Me.LblSection8.TabIndex = 106
        Me.LblSection8.Text = "Section 8:"
        '
        'UpDownRowsSection4
        '
        Me.UpDownRowsSection4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection4.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection4.Location = New System.Drawing.Point(93, 100)
        Me.UpDownRowsSection4.Name = "UpDownRowsSection4"
        Me.UpDownRowsSection4.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection4.TabIndex = 54
        '
        'LblSection7
        '
        Me.LblSection7.AutoSize = True
        Me.LblSection7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection7.ForeColor = System.Drawing.Color.Black
        Me.LblSection7.Location = New System.Drawing.Point(16, 195)
        Me.LblSection7.Name = "LblSection7"
        Me.LblSection7.Size = New System.Drawing.Size(64, 17)
        Me.LblSection7.TabIndex = 105
        Me.LblSection7.Text = "Section 7:"
        '
        'UpDownRowsSection5
        '
        Me.UpDownRowsSection5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection5.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection5.Location = New System.Drawing.Point(93, 131)
        Me.UpDownRowsSection5.Name = "UpDownRowsSection5"
        Me.UpDownRowsSection5.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection5.TabIndex = 55
        '
        'LblSection6
        '
        Me.LblSection6.AutoSize = True
        Me.LblSection6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection6.ForeColor = System.Drawing.Color.Black
        Me.LblSection6.Location = New System.Drawing.Point(16, 164)
        Me.LblSection6.Name = "LblSection6"
        Me.LblSection6.Size = New System.Drawing.Size(64, 17)
        Me.LblSection6.TabIndex = 104
        Me.LblSection6.Text = "Section 6:"
        '
        'UpDownRowsSection6
        '
        Me.UpDownRowsSection6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection6.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection6.Location = New System.Drawing.Point(93, 162)
        Me.UpDownRowsSection6.Name = "UpDownRowsSection6"
        Me.UpDownRowsSection6.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection6.TabIndex = 56
        '
        'LblSection5
        '
        Me.LblSection5.AutoSize = True
        Me.LblSection5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection5.ForeColor = System.Drawing.Color.Black
        Me.LblSection5.Location = New System.Drawing.Point(16, 133)
        Me.LblSection5.Name = "LblSection5"
        Me.LblSection5.Size = New System.Drawing.Size(64, 17)
        Me.LblSection5.TabIndex = 103
        Me.LblSection5.Text = "Section 5:"
        '
        'UpDownRowsSection7
        '
        Me.UpDownRowsSection7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection7.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection7.Location = New System.Drawing.Point(93, 193)
        Me.UpDownRowsSection7.Name = "UpDownRowsSection7"
        Me.UpDownRowsSection7.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection7.TabIndex = 57
        '
        'LblSection4
        '
        Me.LblSection4.AutoSize = True
        Me.LblSection4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection4.ForeColor = System.Drawing.Color.Black
        Me.LblSection4.Location = New System.Drawing.Point(16, 102)
        Me.LblSection4.Name = "LblSection4"
        Me.LblSection4.Size = New System.Drawing.Size(64, 17)
        Me.LblSection4.TabIndex = 102
        Me.LblSection4.Text = "Section 4:"
        '
        'UpDownRowsSection8
        '
        Me.UpDownRowsSection8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection8.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection8.Location = New System.Drawing.Point(93, 224)
        Me.UpDownRowsSection8.Name = "UpDownRowsSection8"
        Me.UpDownRowsSection8.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection8.TabIndex = 58
        '
        'LblSection3
        '
        Me.LblSection3.AutoSize = True
        Me.LblSection3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection3.ForeColor = System.Drawing.Color.Black
        Me.LblSection3.Location = New System.Drawing.Point(16, 71)
        Me.LblSection3.Name = "LblSection3"
        Me.LblSection3.Size = New System.Drawing.Size(64, 17)
        Me.LblSection3.TabIndex = 101
        Me.LblSection3.Text = "Section 3:"
        '
        'UpDownRowsSection9
        '
        Me.UpDownRowsSection9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection9.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection9.Location = New System.Drawing.Point(93, 255)
        Me.UpDownRowsSection9.Name = "UpDownRowsSection9"
        Me.UpDownRowsSection9.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection9.TabIndex = 59
        '
        'LblSection2
        '
        Me.LblSection2.AutoSize = True
        Me.LblSection2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection2.ForeColor = System.Drawing.Color.Black
        Me.LblSection2.Location = New System.Drawing.Point(16, 40)
        Me.LblSection2.Name = "LblSection2"
        Me.LblSection2.Size = New System.Drawing.Size(64, 17)
        Me.LblSection2.TabIndex = 100
        Me.LblSection2.Text = "Section 2:"
        '
        'UpDownRowsSection10
        '
        Me.UpDownRowsSection10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection10.ForeColor = System.Drawing.Color.Black
        Me.UpDownRowsSection10.Location = New System.Drawing.Point(93, 286)
        Me.UpDownRowsSection10.Name = "UpDownRowsSection10"
        Me.UpDownRowsSection10.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection10.TabIndex = 60
        '
        'BtnCreate
        '
        Me.BtnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnCreate.FlatAppearance.BorderSize = 0
        Me.BtnCreate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCreate.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Image = My.Resources.Resources.Table_16
        Me.BtnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.Location = New System.Drawing.Point(1626, 986)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.BtnCreate.Size = New System.Drawing.Size(110, 30)
        Me.BtnCreate.TabIndex = 115
        Me.BtnCreate.Text = "Create"
        Me.BtnCreate.UseVisualStyleBackColor = False
        '
        'PanelStep4
        '
        Me.PanelStep4.Controls.Add(Me.PanelCreate)
        Me.PanelStep4.Controls.Add(Me.PanelSampleData)
        Me.PanelStep4.Location = New System.Drawing.Point(824, 935)
        Me.PanelStep4.Name = "PanelStep4"
        Me.PanelStep4.Size = New System.Drawing.Size(740, 314)
        Me.PanelStep4.TabIndex = 119
        '
        'PanelCreate
        '
        Me.PanelCreate.Controls.Add(Me.BtnDestAdd)
        Me.PanelCreate.Controls.Add(Me.Lbl12)
        Me.PanelCreate.Controls.Add(Me.BtnDestCancel)
        Me.PanelCreate.Controls.Add(Me.TxtDest)
        Me.PanelCreate.Location = New System.Drawing.Point(9, 150)
        Me.PanelCreate.Name = "PanelCreate"
        Me.PanelCreate.Size = New System.Drawing.Size(370, 80)
        Me.PanelCreate.TabIndex = 128
        '
        'Lbl12
        '
        Me.Lbl12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Lbl12.ForeColor = System.Drawing.Color.Black
        Me.Lbl12.Location = New System.Drawing.Point(18, 8)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(339, 18)
        Me.Lbl12.TabIndex = 127
        Me.Lbl12.Text = "Choose the destination cell and create the table:"
        '
        'PanelSampleData
        '
        Me.PanelSampleData.Controls.Add(Me.CheckSampleData)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleNumerical)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleCategory)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleHeader)
        Me.PanelSampleData.Controls.Add(Me.PanelSampleVar)
        Me.PanelSampleData.Location = New System.Drawing.Point(9, 9)
        Me.PanelSampleData.Name = "PanelSampleData"
        Me.PanelSampleData.Size = New System.Drawing.Size(290, 135)
        Me.PanelSampleData.TabIndex = 125
        '
        'CheckSampleData
        '
        Me.CheckSampleData.AutoSize = True
        Me.CheckSampleData.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleData.ForeColor = System.Drawing.Color.Black
        Me.CheckSampleData.Location = New System.Drawing.Point(3, 3)
        Me.CheckSampleData.Name = "CheckSampleData"
        Me.CheckSampleData.Size = New System.Drawing.Size(219, 21)
        Me.CheckSampleData.TabIndex = 26
        Me.CheckSampleData.Text = "Add a sample data to the table:"
        Me.CheckSampleData.UseVisualStyleBackColor = True
        '
        'CheckSampleNumerical
        '
        Me.CheckSampleNumerical.AutoSize = True
        Me.CheckSampleNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleNumerical.ForeColor = System.Drawing.Color.Black
        Me.CheckSampleNumerical.Location = New System.Drawing.Point(17, 110)
        Me.CheckSampleNumerical.Name = "CheckSampleNumerical"
        Me.CheckSampleNumerical.Size = New System.Drawing.Size(116, 21)
        Me.CheckSampleNumerical.TabIndex = 121
        Me.CheckSampleNumerical.Text = "Numerical data"
        Me.CheckSampleNumerical.UseVisualStyleBackColor = True
        '
        'CheckSampleCategory
        '
        Me.CheckSampleCategory.AutoSize = True
        Me.CheckSampleCategory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleCategory.ForeColor = System.Drawing.Color.Black
        Me.CheckSampleCategory.Location = New System.Drawing.Point(17, 30)
        Me.CheckSampleCategory.Name = "CheckSampleCategory"
        Me.CheckSampleCategory.Size = New System.Drawing.Size(118, 21)
        Me.CheckSampleCategory.TabIndex = 119
        Me.CheckSampleCategory.Text = "Category labels"
        Me.CheckSampleCategory.UseVisualStyleBackColor = True
        '
        'CheckSampleHeader
        '
        Me.CheckSampleHeader.AutoSize = True
        Me.CheckSampleHeader.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleHeader.ForeColor = System.Drawing.Color.Black
        Me.CheckSampleHeader.Location = New System.Drawing.Point(17, 57)
        Me.CheckSampleHeader.Name = "CheckSampleHeader"
        Me.CheckSampleHeader.Size = New System.Drawing.Size(108, 21)
        Me.CheckSampleHeader.TabIndex = 120
        Me.CheckSampleHeader.Text = "Header labels"
        Me.CheckSampleHeader.UseVisualStyleBackColor = True
        '
        'PanelSampleVar
        '
        Me.PanelSampleVar.Controls.Add(Me.CheckSampleHeaderVar)
        Me.PanelSampleVar.Location = New System.Drawing.Point(0, 56)
        Me.PanelSampleVar.Name = "PanelSampleVar"
        Me.PanelSampleVar.Size = New System.Drawing.Size(290, 50)
        Me.PanelSampleVar.TabIndex = 123
        '
        'CheckSampleHeaderVar
        '
        Me.CheckSampleHeaderVar.AutoSize = True
        Me.CheckSampleHeaderVar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleHeaderVar.ForeColor = System.Drawing.Color.Black
        Me.CheckSampleHeaderVar.Location = New System.Drawing.Point(39, 26)
        Me.CheckSampleHeaderVar.Name = "CheckSampleHeaderVar"
        Me.CheckSampleHeaderVar.Size = New System.Drawing.Size(236, 21)
        Me.CheckSampleHeaderVar.TabIndex = 122
        Me.CheckSampleHeaderVar.Text = "Scenario names in variance headers"
        Me.CheckSampleHeaderVar.UseVisualStyleBackColor = True
        '
        'PanelStep3
        '
        Me.PanelStep3.Controls.Add(Me.PanelSplitter2)
        Me.PanelStep3.Controls.Add(Me.PanelABS)
        Me.PanelStep3.Controls.Add(Me.PanelVarList)
        Me.PanelStep3.Controls.Add(Me.PanelREL)
        Me.PanelStep3.Controls.Add(Me.PanelVarGaps)
        Me.PanelStep3.Location = New System.Drawing.Point(25, 668)
        Me.PanelStep3.Name = "PanelStep3"
        Me.PanelStep3.Size = New System.Drawing.Size(740, 440)
        Me.PanelStep3.TabIndex = 114
        '
        'PanelSplitter2
        '
        Me.PanelSplitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelSplitter2.Location = New System.Drawing.Point(370, 15)
        Me.PanelSplitter2.Name = "PanelSplitter2"
        Me.PanelSplitter2.Size = New System.Drawing.Size(1, 400)
        Me.PanelSplitter2.TabIndex = 122
        '
        'PanelABS
        '
        Me.PanelABS.Controls.Add(Me.CheckAddVarianceAbsolute)
        Me.PanelABS.Controls.Add(Me.PanelABSsmall)
        Me.PanelABS.Location = New System.Drawing.Point(9, 9)
        Me.PanelABS.Name = "PanelABS"
        Me.PanelABS.Size = New System.Drawing.Size(240, 90)
        Me.PanelABS.TabIndex = 91
        '
        'CheckAddVarianceAbsolute
        '
        Me.CheckAddVarianceAbsolute.AutoSize = True
        Me.CheckAddVarianceAbsolute.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAddVarianceAbsolute.ForeColor = System.Drawing.Color.Black
        Me.CheckAddVarianceAbsolute.Location = New System.Drawing.Point(3, 3)
        Me.CheckAddVarianceAbsolute.Name = "CheckAddVarianceAbsolute"
        Me.CheckAddVarianceAbsolute.Size = New System.Drawing.Size(230, 21)
        Me.CheckAddVarianceAbsolute.TabIndex = 30
        Me.CheckAddVarianceAbsolute.Text = "Add an absolute variance column"
        Me.CheckAddVarianceAbsolute.UseVisualStyleBackColor = True
        '
        'PanelABSsmall
        '
        Me.PanelABSsmall.Controls.Add(Me.RadioVarianceAbsoluteNumerical)
        Me.PanelABSsmall.Controls.Add(Me.RadioVarianceAbsolutePlaceholder)
        Me.PanelABSsmall.Location = New System.Drawing.Point(24, 26)
        Me.PanelABSsmall.Name = "PanelABSsmall"
        Me.PanelABSsmall.Size = New System.Drawing.Size(185, 57)
        Me.PanelABSsmall.TabIndex = 70
        '
        'RadioVarianceAbsoluteNumerical
        '
        Me.RadioVarianceAbsoluteNumerical.AutoSize = True
        Me.RadioVarianceAbsoluteNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceAbsoluteNumerical.ForeColor = System.Drawing.Color.Black
        Me.RadioVarianceAbsoluteNumerical.Location = New System.Drawing.Point(3, 3)
        Me.RadioVarianceAbsoluteNumerical.Name = "RadioVarianceAbsoluteNumerical"
        Me.RadioVarianceAbsoluteNumerical.Size = New System.Drawing.Size(154, 21)
        Me.RadioVarianceAbsoluteNumerical.TabIndex = 43
        Me.RadioVarianceAbsoluteNumerical.TabStop = True
        Me.RadioVarianceAbsoluteNumerical.Text = "Calculated (numerical)"
        Me.RadioVarianceAbsoluteNumerical.UseVisualStyleBackColor = True
        '
        'RadioVarianceAbsolutePlaceholder
        '
        Me.RadioVarianceAbsolutePlaceholder.AutoSize = True
        Me.RadioVarianceAbsolutePlaceholder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceAbsolutePlaceholder.ForeColor = System.Drawing.Color.Black
        Me.RadioVarianceAbsolutePlaceholder.Location = New System.Drawing.Point(3, 30)
        Me.RadioVarianceAbsolutePlaceholder.Name = "RadioVarianceAbsolutePlaceholder"
        Me.RadioVarianceAbsolutePlaceholder.Size = New System.Drawing.Size(176, 21)
        Me.RadioVarianceAbsolutePlaceholder.TabIndex = 44
        Me.RadioVarianceAbsolutePlaceholder.TabStop = True
        Me.RadioVarianceAbsolutePlaceholder.Text = "Placeholder (for i.e. chart)"
        Me.RadioVarianceAbsolutePlaceholder.UseVisualStyleBackColor = True
        '
        'PanelVarList
        '
        Me.PanelVarList.Controls.Add(Me.LblListBox)
        Me.PanelVarList.Controls.Add(Me.CheckedListBoxVariances)
        Me.PanelVarList.Location = New System.Drawing.Point(417, 9)
        Me.PanelVarList.Name = "PanelVarList"
        Me.PanelVarList.Size = New System.Drawing.Size(252, 391)
        Me.PanelVarList.TabIndex = 121
        '
        'LblListBox
        '
        Me.LblListBox.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblListBox.ForeColor = System.Drawing.Color.Black
        Me.LblListBox.Location = New System.Drawing.Point(3, 4)
        Me.LblListBox.Name = "LblListBox"
        Me.LblListBox.Size = New System.Drawing.Size(246, 47)
        Me.LblListBox.TabIndex = 125
        Me.LblListBox.Text = "Choose which variances to calculate and set their order by drag and drop:"
        '
        'CheckedListBoxVariances
        '
        Me.CheckedListBoxVariances.AllowDrop = True
        Me.CheckedListBoxVariances.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CheckedListBoxVariances.ForeColor = System.Drawing.Color.Black
        Me.CheckedListBoxVariances.FormattingEnabled = True
        Me.CheckedListBoxVariances.Location = New System.Drawing.Point(3, 53)
        Me.CheckedListBoxVariances.Name = "CheckedListBoxVariances"
        Me.CheckedListBoxVariances.Size = New System.Drawing.Size(246, 324)
        Me.CheckedListBoxVariances.TabIndex = 65
        '
        'PanelREL
        '
        Me.PanelREL.Controls.Add(Me.CheckAddVarianceRelative)
        Me.PanelREL.Controls.Add(Me.PanelRELsmall)
        Me.PanelREL.Location = New System.Drawing.Point(9, 107)
        Me.PanelREL.Name = "PanelREL"
        Me.PanelREL.Size = New System.Drawing.Size(240, 90)
        Me.PanelREL.TabIndex = 92
        '
        'CheckAddVarianceRelative
        '
        Me.CheckAddVarianceRelative.AutoSize = True
        Me.CheckAddVarianceRelative.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAddVarianceRelative.ForeColor = System.Drawing.Color.Black
        Me.CheckAddVarianceRelative.Location = New System.Drawing.Point(3, 3)
        Me.CheckAddVarianceRelative.Name = "CheckAddVarianceRelative"
        Me.CheckAddVarianceRelative.Size = New System.Drawing.Size(214, 21)
        Me.CheckAddVarianceRelative.TabIndex = 31
        Me.CheckAddVarianceRelative.Text = "Add a relative variance column"
        Me.CheckAddVarianceRelative.UseVisualStyleBackColor = True
        '
        'PanelRELsmall
        '
        Me.PanelRELsmall.Controls.Add(Me.RadioVarianceRelativeNumerical)
        Me.PanelRELsmall.Controls.Add(Me.RadioVarianceRelativePlaceholder)
        Me.PanelRELsmall.Location = New System.Drawing.Point(24, 26)
        Me.PanelRELsmall.Name = "PanelRELsmall"
        Me.PanelRELsmall.Size = New System.Drawing.Size(185, 57)
        Me.PanelRELsmall.TabIndex = 71
        '
        'RadioVarianceRelativeNumerical
        '
        Me.RadioVarianceRelativeNumerical.AutoSize = True
        Me.RadioVarianceRelativeNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceRelativeNumerical.ForeColor = System.Drawing.Color.Black
        Me.RadioVarianceRelativeNumerical.Location = New System.Drawing.Point(3, 3)
        Me.RadioVarianceRelativeNumerical.Name = "RadioVarianceRelativeNumerical"
        Me.RadioVarianceRelativeNumerical.Size = New System.Drawing.Size(154, 21)
        Me.RadioVarianceRelativeNumerical.TabIndex = 45
        Me.RadioVarianceRelativeNumerical.TabStop = True
        Me.RadioVarianceRelativeNumerical.Text = "Calculated (numerical)"
        Me.RadioVarianceRelativeNumerical.UseVisualStyleBackColor = True
        '
        'RadioVarianceRelativePlaceholder
        '
        Me.RadioVarianceRelativePlaceholder.AutoSize = True
        Me.RadioVarianceRelativePlaceholder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceRelativePlaceholder.ForeColor = System.Drawing.Color.Black
        Me.RadioVarianceRelativePlaceholder.Location = New System.Drawing.Point(3, 30)
        Me.RadioVarianceRelativePlaceholder.Name = "RadioVarianceRelativePlaceholder"
        Me.RadioVarianceRelativePlaceholder.Size = New System.Drawing.Size(176, 21)
        Me.RadioVarianceRelativePlaceholder.TabIndex = 46
        Me.RadioVarianceRelativePlaceholder.TabStop = True
        Me.RadioVarianceRelativePlaceholder.Text = "Placeholder (for i.e. chart)"
        Me.RadioVarianceRelativePlaceholder.UseVisualStyleBackColor = True
        '
        'PanelVarGaps
        '
        Me.PanelVarGaps.Controls.Add(Me.Lbl7)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapData)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapInner)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapOuter)
        Me.PanelVarGaps.Location = New System.Drawing.Point(9, 204)
        Me.PanelVarGaps.Name = "PanelVarGaps"
        Me.PanelVarGaps.Size = New System.Drawing.Size(342, 196)
        Me.PanelVarGaps.TabIndex = 93
        '
        'Lbl7
        '
        Me.Lbl7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl7.ForeColor = System.Drawing.Color.Black
        Me.Lbl7.Location = New System.Drawing.Point(5, 7)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(192, 18)
        Me.Lbl7.TabIndex = 126
        Me.Lbl7.Text = "Adjust the variance settings"
        '
        'CheckVarianceGapData
        '
        Me.CheckVarianceGapData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapData.ForeColor = System.Drawing.Color.Black
        Me.CheckVarianceGapData.Location = New System.Drawing.Point(3, 26)
        Me.CheckVarianceGapData.Name = "CheckVarianceGapData"
        Me.CheckVarianceGapData.Size = New System.Drawing.Size(327, 37)
        Me.CheckVarianceGapData.TabIndex = 66
        Me.CheckVarianceGapData.Text = "Add a gap between variances and data"
        Me.CheckVarianceGapData.UseVisualStyleBackColor = True
        '
        'CheckVarianceGapInner
        '
        Me.CheckVarianceGapInner.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapInner.ForeColor = System.Drawing.Color.Black
        Me.CheckVarianceGapInner.Location = New System.Drawing.Point(3, 62)
        Me.CheckVarianceGapInner.Name = "CheckVarianceGapInner"
        Me.CheckVarianceGapInner.Size = New System.Drawing.Size(327, 23)
        Me.CheckVarianceGapInner.TabIndex = 63
        Me.CheckVarianceGapInner.Text = "Add a gap between absolute and relative variance"
        Me.CheckVarianceGapInner.UseVisualStyleBackColor = True
        '
        'CheckVarianceGapOuter
        '
        Me.CheckVarianceGapOuter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapOuter.ForeColor = System.Drawing.Color.Black
        Me.CheckVarianceGapOuter.Location = New System.Drawing.Point(3, 92)
        Me.CheckVarianceGapOuter.Name = "CheckVarianceGapOuter"
        Me.CheckVarianceGapOuter.Size = New System.Drawing.Size(328, 19)
        Me.CheckVarianceGapOuter.TabIndex = 51
        Me.CheckVarianceGapOuter.Text = "Add a gap between each variance section"
        Me.CheckVarianceGapOuter.UseVisualStyleBackColor = True
        '
        'FrmTableCreatorWIZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(2038, 1296)
        Me.Controls.Add(Me.PanelStep4)
        Me.Controls.Add(Me.BtnCreate)
        Me.Controls.Add(Me.PanelStep3)
        Me.Controls.Add(Me.PanelOutlineBottom)
        Me.Controls.Add(Me.PanelOutlineRight)
        Me.Controls.Add(Me.PanelOutlineTop)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.PanelStep1)
        Me.Controls.Add(Me.PanelStep2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTableCreatorWIZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Table wizard"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelCenter.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PboxArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStep1.ResumeLayout(False)
        Me.PanelStep1.PerformLayout()
        CType(Me.UpDownColsScenario4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCategoryLabels.ResumeLayout(False)
        Me.PanelCategoryLabels.PerformLayout()
        CType(Me.UpDownColsScenario1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColsScenario3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSecondDataset.ResumeLayout(False)
        Me.PanelSecondDataset.PerformLayout()
        CType(Me.UpDownColsScenario2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStep2.ResumeLayout(False)
        Me.PanelStep2.PerformLayout()
        Me.PanelGrandTotal.ResumeLayout(False)
        Me.PanelGrandTotal.PerformLayout()
        Me.PanelSections.ResumeLayout(False)
        Me.PanelSections.PerformLayout()
        CType(Me.UpDownRowsSection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStep4.ResumeLayout(False)
        Me.PanelCreate.ResumeLayout(False)
        Me.PanelCreate.PerformLayout()
        Me.PanelSampleData.ResumeLayout(False)
        Me.PanelSampleData.PerformLayout()
        Me.PanelSampleVar.ResumeLayout(False)
        Me.PanelSampleVar.PerformLayout()
        Me.PanelStep3.ResumeLayout(False)
        Me.PanelABS.ResumeLayout(False)
        Me.PanelABS.PerformLayout()
        Me.PanelABSsmall.ResumeLayout(False)
        Me.PanelABSsmall.PerformLayout()
        Me.PanelVarList.ResumeLayout(False)
        Me.PanelREL.ResumeLayout(False)
        Me.PanelREL.PerformLayout()
        Me.PanelRELsmall.ResumeLayout(False)
        Me.PanelRELsmall.PerformLayout()
        Me.PanelVarGaps.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
