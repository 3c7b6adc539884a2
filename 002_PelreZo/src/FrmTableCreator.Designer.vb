Partial Class FrmTableCreator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTableCreator))
        Me.UpDownColsScenario1 = New System.Windows.Forms.NumericUpDown()
        Me.LblSection1 = New System.Windows.Forms.Label()
        Me.UpDownRowsSection1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckSectionTotals = New System.Windows.Forms.CheckBox()
        Me.RadioCategoryLabelsMiddle = New System.Windows.Forms.RadioButton()
        Me.RadioCategoryLabelsLeft = New System.Windows.Forms.RadioButton()
        Me.CheckCategoryLabels = New System.Windows.Forms.CheckBox()
        Me.CheckColsGap = New System.Windows.Forms.CheckBox()
        Me.CheckGrandTotalGap = New System.Windows.Forms.CheckBox()
        Me.CheckAddVarianceAbsolute = New System.Windows.Forms.CheckBox()
        Me.CheckAddVarianceRelative = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UpDownColsScenario2 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColsScenario3 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColsScenario4 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.RadioVarianceAbsoluteNumerical = New System.Windows.Forms.RadioButton()
        Me.RadioVarianceAbsolutePlaceholder = New System.Windows.Forms.RadioButton()
        Me.RadioVarianceRelativePlaceholder = New System.Windows.Forms.RadioButton()
        Me.RadioVarianceRelativeNumerical = New System.Windows.Forms.RadioButton()
        Me.LBoxScenarios = New System.Windows.Forms.ListBox()
        Me.CheckCategoryColGap = New System.Windows.Forms.CheckBox()
        Me.CheckVarianceGapOuter = New System.Windows.Forms.CheckBox()
        Me.UpDownRowsSection2 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection3 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection4 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection5 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection6 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection7 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection8 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection9 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowsSection10 = New System.Windows.Forms.NumericUpDown()
        Me.CheckSectionGap = New System.Windows.Forms.CheckBox()
        Me.CheckGrandTotal = New System.Windows.Forms.CheckBox()
        Me.CheckVarianceGapInner = New System.Windows.Forms.CheckBox()
        Me.CheckSecondDataSet = New System.Windows.Forms.CheckBox()
        Me.CheckedListBoxVariances = New System.Windows.Forms.CheckedListBox()
        Me.CheckVarianceGapData = New System.Windows.Forms.CheckBox()
        Me.CheckSecondDataSetGap = New System.Windows.Forms.CheckBox()
        Me.CheckHeadersGap = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PanelABSsmall = New System.Windows.Forms.Panel()
        Me.PanelRELsmall = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.PanelABS = New System.Windows.Forms.Panel()
        Me.PanelREL = New System.Windows.Forms.Panel()
        Me.PanelVarGaps = New System.Windows.Forms.Panel()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.PanelSecondDataset = New System.Windows.Forms.Panel()
        Me.PanelGrandTotal = New System.Windows.Forms.Panel()
        Me.PanelCategoryLabels = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.LblSection2 = New System.Windows.Forms.Label()
        Me.LblSection3 = New System.Windows.Forms.Label()
        Me.LblSection4 = New System.Windows.Forms.Label()
        Me.LblSection5 = New System.Windows.Forms.Label()
        Me.LblSection6 = New System.Windows.Forms.Label()
        Me.LblSection7 = New System.Windows.Forms.Label()
        Me.LblSection8 = New System.Windows.Forms.Label()
        Me.LblSection9 = New System.Windows.Forms.Label()
        Me.LblSection10 = New System.Windows.Forms.Label()
        Me.PanelSections = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabColumns = New System.Windows.Forms.TabPage()
        Me.TabRows = New System.Windows.Forms.TabPage()
        Me.TabVariance = New System.Windows.Forms.TabPage()
        Me.TabFinalization = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnDestAdd = New System.Windows.Forms.Button()
        Me.BtnDestRemove = New System.Windows.Forms.Button()
        Me.TxtDest = New System.Windows.Forms.TextBox()
        Me.PanelTab1 = New System.Windows.Forms.Panel()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.BtnPrevious1 = New System.Windows.Forms.Button()
        Me.BtnNext1 = New System.Windows.Forms.Button()
        Me.PanelSampleData = New System.Windows.Forms.Panel()
        Me.CheckSampleData = New System.Windows.Forms.CheckBox()
        Me.CheckSampleNumerical = New System.Windows.Forms.CheckBox()
        Me.CheckSampleCategory = New System.Windows.Forms.CheckBox()
        Me.CheckSampleHeader = New System.Windows.Forms.CheckBox()
        Me.PanelSampleVar = New System.Windows.Forms.Panel()
        Me.CheckSampleHeaderVar = New System.Windows.Forms.CheckBox()
        Me.PanelTab3 = New System.Windows.Forms.Panel()
        Me.BtnPrevious3 = New System.Windows.Forms.Button()
        Me.BtnNext3 = New System.Windows.Forms.Button()
        Me.PanelTab2 = New System.Windows.Forms.Panel()
        Me.PanelVarList = New System.Windows.Forms.Panel()
        Me.LblListBox = New System.Windows.Forms.Label()
        Me.BtnPrevious2 = New System.Windows.Forms.Button()
        Me.BtnNext2 = New System.Windows.Forms.Button()
        Me.PanelTab4 = New System.Windows.Forms.Panel()
        Me.PanelCreate = New System.Windows.Forms.Panel()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.BtnPrevious4 = New System.Windows.Forms.Button()
        Me.BtnNext4 = New System.Windows.Forms.Button()
        CType(Me.UpDownColsScenario1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColsScenario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColsScenario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColsScenario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowsSection10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelABSsmall.SuspendLayout()
        Me.PanelRELsmall.SuspendLayout()
        Me.PanelABS.SuspendLayout()
        Me.PanelREL.SuspendLayout()
        Me.PanelVarGaps.SuspendLayout()
        Me.PanelSecondDataset.SuspendLayout()
        Me.PanelGrandTotal.SuspendLayout()
        Me.PanelCategoryLabels.SuspendLayout()
        Me.PanelSections.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelTab1.SuspendLayout()
        Me.PanelSampleData.SuspendLayout()
        Me.PanelSampleVar.SuspendLayout()
        Me.PanelTab3.SuspendLayout()
        Me.PanelTab2.SuspendLayout()
        Me.PanelVarList.SuspendLayout()
        Me.PanelTab4.SuspendLayout()
        Me.PanelCreate.SuspendLayout()
        Me.SuspendLayout()
        '
        'UpDownColsScenario1
        '
        Me.UpDownColsScenario1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario1.Location = New System.Drawing.Point(21, 60)
        Me.UpDownColsScenario1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario1.Name = "UpDownColsScenario1"
        Me.UpDownColsScenario1.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario1.TabIndex = 18
        '
        'LblSection1
        '
        Me.LblSection1.AutoSize = True
        Me.LblSection1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection1.Location = New System.Drawing.Point(16, 11)
        Me.LblSection1.Name = "LblSection1"
        Me.LblSection1.Size = New System.Drawing.Size(64, 17)
        Me.LblSection1.TabIndex = 19
        Me.LblSection1.Text = "Section 1:"
        '
        'UpDownRowsSection1
        '
        Me.UpDownRowsSection1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection1.Location = New System.Drawing.Point(93, 9)
        Me.UpDownRowsSection1.Name = "UpDownRowsSection1"
        Me.UpDownRowsSection1.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection1.TabIndex = 21
        '
        'CheckSectionTotals
        '
        Me.CheckSectionTotals.AutoSize = True
        Me.CheckSectionTotals.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSectionTotals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckSectionTotals.Location = New System.Drawing.Point(21, 249)
        Me.CheckSectionTotals.Name = "CheckSectionTotals"
        Me.CheckSectionTotals.Size = New System.Drawing.Size(300, 21)
        Me.CheckSectionTotals.TabIndex = 22
        Me.CheckSectionTotals.Text = "9) Add sub total rows after each row section"
        Me.CheckSectionTotals.UseVisualStyleBackColor = True
        '
        'RadioCategoryLabelsMiddle
        '
        Me.RadioCategoryLabelsMiddle.AutoSize = True
        Me.RadioCategoryLabelsMiddle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        Me.RadioCategoryLabelsLeft.Location = New System.Drawing.Point(27, 30)
        Me.RadioCategoryLabelsLeft.Name = "RadioCategoryLabelsLeft"
        Me.RadioCategoryLabelsLeft.Size = New System.Drawing.Size(87, 21)
        Me.RadioCategoryLabelsLeft.TabIndex = 24
        Me.RadioCategoryLabelsLeft.TabStop = True
        Me.RadioCategoryLabelsLeft.Text = "On the left"
        Me.RadioCategoryLabelsLeft.UseVisualStyleBackColor = True
        '
        'CheckCategoryLabels
        '
        Me.CheckCategoryLabels.AutoSize = True
        Me.CheckCategoryLabels.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckCategoryLabels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckCategoryLabels.Location = New System.Drawing.Point(3, 3)
        Me.CheckCategoryLabels.Name = "CheckCategoryLabels"
        Me.CheckCategoryLabels.Size = New System.Drawing.Size(187, 21)
        Me.CheckCategoryLabels.TabIndex = 26
        Me.CheckCategoryLabels.Text = "3) Add a category column"
        Me.CheckCategoryLabels.UseVisualStyleBackColor = True
        '
        'CheckColsGap
        '
        Me.CheckColsGap.AutoSize = True
        Me.CheckColsGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckColsGap.Location = New System.Drawing.Point(21, 238)
        Me.CheckColsGap.Name = "CheckColsGap"
        Me.CheckColsGap.Size = New System.Drawing.Size(247, 21)
        Me.CheckColsGap.TabIndex = 27
        Me.CheckColsGap.Text = "Add a gap between scenario columns"
        Me.CheckColsGap.UseVisualStyleBackColor = True
        '
        'CheckGrandTotalGap
        '
        Me.CheckGrandTotalGap.AutoSize = True
        Me.CheckGrandTotalGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotalGap.Location = New System.Drawing.Point(27, 30)
        Me.CheckGrandTotalGap.Name = "CheckGrandTotalGap"
        Me.CheckGrandTotalGap.Size = New System.Drawing.Size(227, 21)
        Me.CheckGrandTotalGap.TabIndex = 28
        Me.CheckGrandTotalGap.Text = "Add a gap before grand total row"
        Me.CheckGrandTotalGap.UseVisualStyleBackColor = True
        '
        'CheckAddVarianceAbsolute
        '
        Me.CheckAddVarianceAbsolute.AutoSize = True
        Me.CheckAddVarianceAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAddVarianceAbsolute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckAddVarianceAbsolute.Location = New System.Drawing.Point(3, 3)
        Me.CheckAddVarianceAbsolute.Name = "CheckAddVarianceAbsolute"
        Me.CheckAddVarianceAbsolute.Size = New System.Drawing.Size(230, 21)
        Me.CheckAddVarianceAbsolute.TabIndex = 30
        Me.CheckAddVarianceAbsolute.Text = "5) Add absolute variance column"
        Me.CheckAddVarianceAbsolute.UseVisualStyleBackColor = True
        '
        'CheckAddVarianceRelative
        '
        Me.CheckAddVarianceRelative.AutoSize = True
        Me.CheckAddVarianceRelative.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAddVarianceRelative.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckAddVarianceRelative.Location = New System.Drawing.Point(3, 3)
        Me.CheckAddVarianceRelative.Name = "CheckAddVarianceRelative"
        Me.CheckAddVarianceRelative.Size = New System.Drawing.Size(223, 21)
        Me.CheckAddVarianceRelative.TabIndex = 31
        Me.CheckAddVarianceRelative.Text = "6) Add relative variance column"
        Me.CheckAddVarianceRelative.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(134, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(241, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Positive/negative var formatting (color?)"
        '
        'UpDownColsScenario2
        '
        Me.UpDownColsScenario2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario2.Location = New System.Drawing.Point(21, 87)
        Me.UpDownColsScenario2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario2.Name = "UpDownColsScenario2"
        Me.UpDownColsScenario2.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario2.TabIndex = 36
        '
        'UpDownColsScenario3
        '
        Me.UpDownColsScenario3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario3.Location = New System.Drawing.Point(21, 115)
        Me.UpDownColsScenario3.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario3.Name = "UpDownColsScenario3"
        Me.UpDownColsScenario3.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario3.TabIndex = 37
        '
        'UpDownColsScenario4
        '
        Me.UpDownColsScenario4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColsScenario4.Location = New System.Drawing.Point(21, 143)
        Me.UpDownColsScenario4.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownColsScenario4.Name = "UpDownColsScenario4"
        Me.UpDownColsScenario4.Size = New System.Drawing.Size(65, 25)
        Me.UpDownColsScenario4.TabIndex = 38
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(33, 18)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(187, 21)
        Me.CheckBox8.TabIndex = 39
        Me.CheckBox8.Text = "Add header scenario labels"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(33, 72)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(141, 21)
        Me.CheckBox9.TabIndex = 40
        Me.CheckBox9.Text = "Add variance labels"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(33, 45)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(161, 21)
        Me.CheckBox10.TabIndex = 41
        Me.CheckBox10.Text = "Add header formatting"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(46, 194)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(128, 21)
        Me.CheckBox11.TabIndex = 42
        Me.CheckBox11.Text = "Add dummy data"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'RadioVarianceAbsoluteNumerical
        '
        Me.RadioVarianceAbsoluteNumerical.AutoSize = True
        Me.RadioVarianceAbsoluteNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        Me.RadioVarianceAbsolutePlaceholder.Location = New System.Drawing.Point(3, 30)
        Me.RadioVarianceAbsolutePlaceholder.Name = "RadioVarianceAbsolutePlaceholder"
        Me.RadioVarianceAbsolutePlaceholder.Size = New System.Drawing.Size(176, 21)
        Me.RadioVarianceAbsolutePlaceholder.TabIndex = 44
        Me.RadioVarianceAbsolutePlaceholder.TabStop = True
        Me.RadioVarianceAbsolutePlaceholder.Text = "Placeholder (for i.e. chart)"
        Me.RadioVarianceAbsolutePlaceholder.UseVisualStyleBackColor = True
        '
        'RadioVarianceRelativePlaceholder
        '
        Me.RadioVarianceRelativePlaceholder.AutoSize = True
        Me.RadioVarianceRelativePlaceholder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceRelativePlaceholder.Location = New System.Drawing.Point(3, 30)
        Me.RadioVarianceRelativePlaceholder.Name = "RadioVarianceRelativePlaceholder"
        Me.RadioVarianceRelativePlaceholder.Size = New System.Drawing.Size(176, 21)
        Me.RadioVarianceRelativePlaceholder.TabIndex = 46
        Me.RadioVarianceRelativePlaceholder.TabStop = True
        Me.RadioVarianceRelativePlaceholder.Text = "Placeholder (for i.e. chart)"
        Me.RadioVarianceRelativePlaceholder.UseVisualStyleBackColor = True
        '
        'RadioVarianceRelativeNumerical
        '
        Me.RadioVarianceRelativeNumerical.AutoSize = True
        Me.RadioVarianceRelativeNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioVarianceRelativeNumerical.Location = New System.Drawing.Point(3, 3)
        Me.RadioVarianceRelativeNumerical.Name = "RadioVarianceRelativeNumerical"
        Me.RadioVarianceRelativeNumerical.Size = New System.Drawing.Size(154, 21)
        Me.RadioVarianceRelativeNumerical.TabIndex = 45
        Me.RadioVarianceRelativeNumerical.TabStop = True
        Me.RadioVarianceRelativeNumerical.Text = "Calculated (numerical)"
        Me.RadioVarianceRelativeNumerical.UseVisualStyleBackColor = True
        '
        'LBoxScenarios
        '
        Me.LBoxScenarios.AllowDrop = True
        Me.LBoxScenarios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBoxScenarios.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.LBoxScenarios.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBoxScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LBoxScenarios.FormattingEnabled = True
        Me.LBoxScenarios.ItemHeight = 29
        Me.LBoxScenarios.Location = New System.Drawing.Point(92, 58)
        Me.LBoxScenarios.Name = "LBoxScenarios"
        Me.LBoxScenarios.Size = New System.Drawing.Size(117, 118)
        Me.LBoxScenarios.TabIndex = 49
        '
        'CheckCategoryColGap
        '
        Me.CheckCategoryColGap.AutoSize = True
        Me.CheckCategoryColGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckCategoryColGap.Location = New System.Drawing.Point(27, 84)
        Me.CheckCategoryColGap.Name = "CheckCategoryColGap"
        Me.CheckCategoryColGap.Size = New System.Drawing.Size(253, 21)
        Me.CheckCategoryColGap.TabIndex = 50
        Me.CheckCategoryColGap.Text = "Add a gap between category and data"
        Me.CheckCategoryColGap.UseVisualStyleBackColor = True
        '
        'CheckVarianceGapOuter
        '
        Me.CheckVarianceGapOuter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapOuter.Location = New System.Drawing.Point(26, 116)
        Me.CheckVarianceGapOuter.Name = "CheckVarianceGapOuter"
        Me.CheckVarianceGapOuter.Size = New System.Drawing.Size(200, 43)
        Me.CheckVarianceGapOuter.TabIndex = 51
        Me.CheckVarianceGapOuter.Text = "Add a gap between each variance section"
        Me.CheckVarianceGapOuter.UseVisualStyleBackColor = True
        '
        'UpDownRowsSection2
        '
        Me.UpDownRowsSection2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection2.Location = New System.Drawing.Point(93, 38)
        Me.UpDownRowsSection2.Name = "UpDownRowsSection2"
        Me.UpDownRowsSection2.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection2.TabIndex = 52
        '
        'UpDownRowsSection3
        '
        Me.UpDownRowsSection3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection3.Location = New System.Drawing.Point(93, 69)
        Me.UpDownRowsSection3.Name = "UpDownRowsSection3"
        Me.UpDownRowsSection3.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection3.TabIndex = 53
        '
        'UpDownRowsSection4
        '
        Me.UpDownRowsSection4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection4.Location = New System.Drawing.Point(93, 100)
        Me.UpDownRowsSection4.Name = "UpDownRowsSection4"
        Me.UpDownRowsSection4.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection4.TabIndex = 54
        '
        'UpDownRowsSection5
        '
        Me.UpDownRowsSection5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection5.Location = New System.Drawing.Point(93, 131)
        Me.UpDownRowsSection5.Name = "UpDownRowsSection5"
        Me.UpDownRowsSection5.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection5.TabIndex = 55
        '
        'UpDownRowsSection6
        '
        Me.UpDownRowsSection6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection6.Location = New System.Drawing.Point(284, 9)
        Me.UpDownRowsSection6.Name = "UpDownRowsSection6"
        Me.UpDownRowsSection6.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection6.TabIndex = 56
        '
        'UpDownRowsSection7
        '
        Me.UpDownRowsSection7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection7.Location = New System.Drawing.Point(284, 40)
        Me.UpDownRowsSection7.Name = "UpDownRowsSection7"
        Me.UpDownRowsSection7.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection7.TabIndex = 57
        '
        'UpDownRowsSection8
        '
        Me.UpDownRowsSection8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection8.Location = New System.Drawing.Point(284, 71)
        Me.UpDownRowsSection8.Name = "UpDownRowsSection8"
        Me.UpDownRowsSection8.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection8.TabIndex = 58
        '
        'UpDownRowsSection9
        '
        Me.UpDownRowsSection9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection9.Location = New System.Drawing.Point(284, 102)
        Me.UpDownRowsSection9.Name = "UpDownRowsSection9"
        Me.UpDownRowsSection9.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection9.TabIndex = 59
        '
        'UpDownRowsSection10
        '
        Me.UpDownRowsSection10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowsSection10.Location = New System.Drawing.Point(284, 133)
        Me.UpDownRowsSection10.Name = "UpDownRowsSection10"
        Me.UpDownRowsSection10.Size = New System.Drawing.Size(65, 25)
        Me.UpDownRowsSection10.TabIndex = 60
        '
        'CheckSectionGap
        '
        Me.CheckSectionGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSectionGap.Location = New System.Drawing.Point(6, 165)
        Me.CheckSectionGap.Name = "CheckSectionGap"
        Me.CheckSectionGap.Size = New System.Drawing.Size(252, 28)
        Me.CheckSectionGap.TabIndex = 61
        Me.CheckSectionGap.Text = "Add a gap after each row section"
        Me.CheckSectionGap.UseVisualStyleBackColor = True
        '
        'CheckGrandTotal
        '
        Me.CheckGrandTotal.AutoSize = True
        Me.CheckGrandTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckGrandTotal.Location = New System.Drawing.Point(3, 3)
        Me.CheckGrandTotal.Name = "CheckGrandTotal"
        Me.CheckGrandTotal.Size = New System.Drawing.Size(186, 21)
        Me.CheckGrandTotal.TabIndex = 62
        Me.CheckGrandTotal.Text = "10) Add a grand total row"
        Me.CheckGrandTotal.UseVisualStyleBackColor = True
        '
        'CheckVarianceGapInner
        '
        Me.CheckVarianceGapInner.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapInner.Location = New System.Drawing.Point(26, 72)
        Me.CheckVarianceGapInner.Name = "CheckVarianceGapInner"
        Me.CheckVarianceGapInner.Size = New System.Drawing.Size(207, 44)
        Me.CheckVarianceGapInner.TabIndex = 63
        Me.CheckVarianceGapInner.Text = "Add a gap between absolute and relative variance"
        Me.CheckVarianceGapInner.UseVisualStyleBackColor = True
        '
        'CheckSecondDataSet
        '
        Me.CheckSecondDataSet.AutoSize = True
        Me.CheckSecondDataSet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSecondDataSet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckSecondDataSet.Location = New System.Drawing.Point(4, 3)
        Me.CheckSecondDataSet.Name = "CheckSecondDataSet"
        Me.CheckSecondDataSet.Size = New System.Drawing.Size(252, 21)
        Me.CheckSecondDataSet.TabIndex = 64
        Me.CheckSecondDataSet.Text = "4) Add a second set of data columns"
        Me.CheckSecondDataSet.UseVisualStyleBackColor = True
        '
        'CheckedListBoxVariances
        '
        Me.CheckedListBoxVariances.AllowDrop = True
        Me.CheckedListBoxVariances.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CheckedListBoxVariances.FormattingEnabled = True
        Me.CheckedListBoxVariances.Location = New System.Drawing.Point(3, 61)
        Me.CheckedListBoxVariances.Name = "CheckedListBoxVariances"
        Me.CheckedListBoxVariances.Size = New System.Drawing.Size(192, 304)
        Me.CheckedListBoxVariances.TabIndex = 65
        '
        'CheckVarianceGapData
        '
        Me.CheckVarianceGapData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckVarianceGapData.Location = New System.Drawing.Point(27, 29)
        Me.CheckVarianceGapData.Name = "CheckVarianceGapData"
        Me.CheckVarianceGapData.Size = New System.Drawing.Size(206, 44)
        Me.CheckVarianceGapData.TabIndex = 66
        Me.CheckVarianceGapData.Text = "Add a gap between variances and data"
        Me.CheckVarianceGapData.UseVisualStyleBackColor = True
        '
        'CheckSecondDataSetGap
        '
        Me.CheckSecondDataSetGap.AutoSize = True
        Me.CheckSecondDataSetGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSecondDataSetGap.Location = New System.Drawing.Point(28, 31)
        Me.CheckSecondDataSetGap.Name = "CheckSecondDataSetGap"
        Me.CheckSecondDataSetGap.Size = New System.Drawing.Size(215, 21)
        Me.CheckSecondDataSetGap.TabIndex = 67
        Me.CheckSecondDataSetGap.Text = "Add a gap between sets of data"
        Me.CheckSecondDataSetGap.UseVisualStyleBackColor = True
        '
        'CheckHeadersGap
        '
        Me.CheckHeadersGap.AutoSize = True
        Me.CheckHeadersGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckHeadersGap.Location = New System.Drawing.Point(21, 211)
        Me.CheckHeadersGap.Name = "CheckHeadersGap"
        Me.CheckHeadersGap.Size = New System.Drawing.Size(249, 21)
        Me.CheckHeadersGap.TabIndex = 68
        Me.CheckHeadersGap.Text = "Add a gap between headers and data"
        Me.CheckHeadersGap.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(33, 167)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(206, 21)
        Me.CheckBox1.TabIndex = 69
        Me.CheckBox1.Text = "Add column/row groupings???"
        Me.CheckBox1.UseVisualStyleBackColor = True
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
        'PanelRELsmall
        '
        Me.PanelRELsmall.Controls.Add(Me.RadioVarianceRelativeNumerical)
        Me.PanelRELsmall.Controls.Add(Me.RadioVarianceRelativePlaceholder)
        Me.PanelRELsmall.Location = New System.Drawing.Point(24, 26)
        Me.PanelRELsmall.Name = "PanelRELsmall"
        Me.PanelRELsmall.Size = New System.Drawing.Size(185, 57)
        Me.PanelRELsmall.TabIndex = 71
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(33, 140)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(217, 21)
        Me.CheckBox2.TabIndex = 72
        Me.CheckBox2.Text = "Column/row absolute reference?"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(33, 113)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(321, 21)
        Me.CheckBox3.TabIndex = 73
        Me.CheckBox3.Text = "Add 'share in grand total' row under section totals"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'PanelABS
        '
        Me.PanelABS.Controls.Add(Me.CheckAddVarianceAbsolute)
        Me.PanelABS.Controls.Add(Me.PanelABSsmall)
        Me.PanelABS.Location = New System.Drawing.Point(6, 15)
        Me.PanelABS.Name = "PanelABS"
        Me.PanelABS.Size = New System.Drawing.Size(240, 90)
        Me.PanelABS.TabIndex = 91
        '
        'PanelREL
        '
        Me.PanelREL.Controls.Add(Me.CheckAddVarianceRelative)
        Me.PanelREL.Controls.Add(Me.PanelRELsmall)
        Me.PanelREL.Location = New System.Drawing.Point(6, 113)
        Me.PanelREL.Name = "PanelREL"
        Me.PanelREL.Size = New System.Drawing.Size(240, 90)
        Me.PanelREL.TabIndex = 92
        '
        'PanelVarGaps
        '
        Me.PanelVarGaps.Controls.Add(Me.Lbl7)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapData)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapInner)
        Me.PanelVarGaps.Controls.Add(Me.CheckVarianceGapOuter)
        Me.PanelVarGaps.Location = New System.Drawing.Point(6, 210)
        Me.PanelVarGaps.Name = "PanelVarGaps"
        Me.PanelVarGaps.Size = New System.Drawing.Size(240, 173)
        Me.PanelVarGaps.TabIndex = 93
        '
        'Lbl7
        '
        Me.Lbl7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Lbl7.Location = New System.Drawing.Point(19, 7)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(192, 18)
        Me.Lbl7.TabIndex = 126
        Me.Lbl7.Text = "7) Adjust the settings"
        '
        'PanelSecondDataset
        '
        Me.PanelSecondDataset.Controls.Add(Me.CheckSecondDataSet)
        Me.PanelSecondDataset.Controls.Add(Me.CheckSecondDataSetGap)
        Me.PanelSecondDataset.Location = New System.Drawing.Point(17, 391)
        Me.PanelSecondDataset.Name = "PanelSecondDataset"
        Me.PanelSecondDataset.Size = New System.Drawing.Size(300, 60)
        Me.PanelSecondDataset.TabIndex = 94
        '
        'PanelGrandTotal
        '
        Me.PanelGrandTotal.Controls.Add(Me.CheckGrandTotal)
        Me.PanelGrandTotal.Controls.Add(Me.CheckGrandTotalGap)
        Me.PanelGrandTotal.Location = New System.Drawing.Point(18, 283)
        Me.PanelGrandTotal.Name = "PanelGrandTotal"
        Me.PanelGrandTotal.Size = New System.Drawing.Size(260, 60)
        Me.PanelGrandTotal.TabIndex = 95
        '
        'PanelCategoryLabels
        '
        Me.PanelCategoryLabels.Controls.Add(Me.CheckCategoryLabels)
        Me.PanelCategoryLabels.Controls.Add(Me.RadioCategoryLabelsMiddle)
        Me.PanelCategoryLabels.Controls.Add(Me.RadioCategoryLabelsLeft)
        Me.PanelCategoryLabels.Controls.Add(Me.CheckCategoryColGap)
        Me.PanelCategoryLabels.Location = New System.Drawing.Point(17, 273)
        Me.PanelCategoryLabels.Name = "PanelCategoryLabels"
        Me.PanelCategoryLabels.Size = New System.Drawing.Size(300, 110)
        Me.PanelCategoryLabels.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(212, 17)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Scenario order and columns count:"
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Lbl1.Location = New System.Drawing.Point(18, 12)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(419, 37)
        Me.Lbl1.TabIndex = 98
        Me.Lbl1.Text = "1) Select scenario order (drag and drop the scenario name) and choose how many col" &
    "umns for each one should be plotted:"
        '
        'Lbl8
        '
        Me.Lbl8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Lbl8.Location = New System.Drawing.Point(18, 13)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(368, 26)
        Me.Lbl8.TabIndex = 99
        Me.Lbl8.Text = "8) Choose how many rows each row section should have:"
        '
        'LblSection2
        '
        Me.LblSection2.AutoSize = True
        Me.LblSection2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection2.Location = New System.Drawing.Point(16, 40)
        Me.LblSection2.Name = "LblSection2"
        Me.LblSection2.Size = New System.Drawing.Size(64, 17)
        Me.LblSection2.TabIndex = 100
        Me.LblSection2.Text = "Section 2:"
        '
        'LblSection3
        '
        Me.LblSection3.AutoSize = True
        Me.LblSection3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection3.Location = New System.Drawing.Point(16, 71)
        Me.LblSection3.Name = "LblSection3"
        Me.LblSection3.Size = New System.Drawing.Size(64, 17)
        Me.LblSection3.TabIndex = 101
        Me.LblSection3.Text = "Section 3:"
        '
        'LblSection4
        '
        Me.LblSection4.AutoSize = True
        Me.LblSection4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection4.Location = New System.Drawing.Point(16, 102)
        Me.LblSection4.Name = "LblSection4"
        Me.LblSection4.Size = New System.Drawing.Size(64, 17)
        Me.LblSection4.TabIndex = 102
        Me.LblSection4.Text = "Section 4:"
        '
        'LblSection5
        '
        Me.LblSection5.AutoSize = True
        Me.LblSection5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection5.Location = New System.Drawing.Point(16, 133)
        Me.LblSection5.Name = "LblSection5"
        Me.LblSection5.Size = New System.Drawing.Size(64, 17)
        Me.LblSection5.TabIndex = 103
        Me.LblSection5.Text = "Section 5:"
        '
        'LblSection6
        '
        Me.LblSection6.AutoSize = True
        Me.LblSection6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection6.Location = New System.Drawing.Point(207, 11)
        Me.LblSection6.Name = "LblSection6"
        Me.LblSection6.Size = New System.Drawing.Size(64, 17)
        Me.LblSection6.TabIndex = 104
        Me.LblSection6.Text = "Section 6:"
        '
        'LblSection7
        '
        Me.LblSection7.AutoSize = True
        Me.LblSection7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection7.Location = New System.Drawing.Point(207, 42)
        Me.LblSection7.Name = "LblSection7"
        Me.LblSection7.Size = New System.Drawing.Size(64, 17)
        Me.LblSection7.TabIndex = 105
        Me.LblSection7.Text = "Section 7:"
        '
        'LblSection8
        '
        Me.LblSection8.AutoSize = True
        Me.LblSection8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection8.Location = New System.Drawing.Point(207, 73)
        Me.LblSection8.Name = "LblSection8"
        Me.LblSection8.Size = New System.Drawing.Size(64, 17)
        Me.LblSection8.TabIndex = 106
        Me.LblSection8.Text = "Section 8:"
        '
        'LblSection9
        '
        Me.LblSection9.AutoSize = True
        Me.LblSection9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection9.Location = New System.Drawing.Point(207, 104)
        Me.LblSection9.Name = "LblSection9"
        Me.LblSection9.Size = New System.Drawing.Size(64, 17)
        Me.LblSection9.TabIndex = 107
        Me.LblSection9.Text = "Section 9:"
        '
        'LblSection10
        '
        Me.LblSection10.AutoSize = True
        Me.LblSection10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSection10.Location = New System.Drawing.Point(207, 135)
        Me.LblSection10.Name = "LblSection10"
        Me.LblSection10.Size = New System.Drawing.Size(71, 17)
        Me.LblSection10.TabIndex = 108
        Me.LblSection10.Text = "Section 10:"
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
        Me.PanelSections.Location = New System.Drawing.Point(15, 42)
        Me.PanelSections.Name = "PanelSections"
        Me.PanelSections.Size = New System.Drawing.Size(400, 195)
        Me.PanelSections.TabIndex = 110
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabColumns)
        Me.TabControl1.Controls.Add(Me.TabRows)
        Me.TabControl1.Controls.Add(Me.TabVariance)
        Me.TabControl1.Controls.Add(Me.TabFinalization)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(77, 30)
        Me.TabControl1.Location = New System.Drawing.Point(1545, 323)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(438, 358)
        Me.TabControl1.TabIndex = 112
        '
        'TabColumns
        '
        Me.TabColumns.BackColor = System.Drawing.Color.White
        Me.TabColumns.Location = New System.Drawing.Point(4, 34)
        Me.TabColumns.Name = "TabColumns"
        Me.TabColumns.Padding = New System.Windows.Forms.Padding(3)
        Me.TabColumns.Size = New System.Drawing.Size(430, 320)
        Me.TabColumns.TabIndex = 0
        Me.TabColumns.Text = "1) Columns"
        '
        'TabRows
        '
        Me.TabRows.Location = New System.Drawing.Point(4, 34)
        Me.TabRows.Name = "TabRows"
        Me.TabRows.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRows.Size = New System.Drawing.Size(430, 320)
        Me.TabRows.TabIndex = 1
        Me.TabRows.Text = "2) Rows"
        Me.TabRows.UseVisualStyleBackColor = True
        '
        'TabVariance
        '
        Me.TabVariance.Location = New System.Drawing.Point(4, 34)
        Me.TabVariance.Name = "TabVariance"
        Me.TabVariance.Size = New System.Drawing.Size(430, 320)
        Me.TabVariance.TabIndex = 2
        Me.TabVariance.Text = "3) Variances"
        Me.TabVariance.UseVisualStyleBackColor = True
        '
        'TabFinalization
        '
        Me.TabFinalization.Location = New System.Drawing.Point(4, 34)
        Me.TabFinalization.Name = "TabFinalization"
        Me.TabFinalization.Size = New System.Drawing.Size(430, 320)
        Me.TabFinalization.TabIndex = 3
        Me.TabFinalization.Text = "4) Finalization"
        Me.TabFinalization.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(430, 320)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnDestAdd
        '
        Me.BtnDestAdd.FlatAppearance.BorderSize = 0
        Me.BtnDestAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDestAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDestAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestAdd.Image = Global.PelreZo.My.Resources.Resources.InterfejsPlusGruby
        Me.BtnDestAdd.Location = New System.Drawing.Point(115, 41)
        Me.BtnDestAdd.Name = "BtnDestAdd"
        Me.BtnDestAdd.Size = New System.Drawing.Size(23, 23)
        Me.BtnDestAdd.TabIndex = 113
        Me.BtnDestAdd.TabStop = False
        Me.BtnDestAdd.UseVisualStyleBackColor = True
        '
        'BtnDestRemove
        '
        Me.BtnDestRemove.FlatAppearance.BorderSize = 0
        Me.BtnDestRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDestRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDestRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestRemove.Image = Global.PelreZo.My.Resources.Resources.InterfejsTrash
        Me.BtnDestRemove.Location = New System.Drawing.Point(140, 41)
        Me.BtnDestRemove.Name = "BtnDestRemove"
        Me.BtnDestRemove.Size = New System.Drawing.Size(23, 23)
        Me.BtnDestRemove.TabIndex = 112
        Me.BtnDestRemove.TabStop = False
        Me.BtnDestRemove.UseVisualStyleBackColor = True
        '
        'TxtDest
        '
        Me.TxtDest.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDest.Location = New System.Drawing.Point(21, 40)
        Me.TxtDest.Name = "TxtDest"
        Me.TxtDest.ReadOnly = True
        Me.TxtDest.Size = New System.Drawing.Size(118, 25)
        Me.TxtDest.TabIndex = 111
        Me.TxtDest.TabStop = False
        '
        'PanelTab1
        '
        Me.PanelTab1.Controls.Add(Me.Lbl2)
        Me.PanelTab1.Controls.Add(Me.BtnPrevious1)
        Me.PanelTab1.Controls.Add(Me.Lbl1)
        Me.PanelTab1.Controls.Add(Me.BtnNext1)
        Me.PanelTab1.Controls.Add(Me.UpDownColsScenario1)
        Me.PanelTab1.Controls.Add(Me.PanelSecondDataset)
        Me.PanelTab1.Controls.Add(Me.CheckHeadersGap)
        Me.PanelTab1.Controls.Add(Me.CheckColsGap)
        Me.PanelTab1.Controls.Add(Me.UpDownColsScenario2)
        Me.PanelTab1.Controls.Add(Me.LBoxScenarios)
        Me.PanelTab1.Controls.Add(Me.UpDownColsScenario3)
        Me.PanelTab1.Controls.Add(Me.PanelCategoryLabels)
        Me.PanelTab1.Controls.Add(Me.UpDownColsScenario4)
        Me.PanelTab1.Location = New System.Drawing.Point(5, 5)
        Me.PanelTab1.Name = "PanelTab1"
        Me.PanelTab1.Size = New System.Drawing.Size(450, 510)
        Me.PanelTab1.TabIndex = 113
        '
        'Lbl2
        '
        Me.Lbl2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Lbl2.Location = New System.Drawing.Point(18, 186)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(300, 18)
        Me.Lbl2.TabIndex = 124
        Me.Lbl2.Text = "2) Adjust the settings:"
        '
        'BtnPrevious1
        '
        Me.BtnPrevious1.BackColor = System.Drawing.Color.Silver
        Me.BtnPrevious1.Enabled = False
        Me.BtnPrevious1.FlatAppearance.BorderSize = 0
        Me.BtnPrevious1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnPrevious1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrevious1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnPrevious1.ForeColor = System.Drawing.Color.White
        Me.BtnPrevious1.Location = New System.Drawing.Point(281, 473)
        Me.BtnPrevious1.Name = "BtnPrevious1"
        Me.BtnPrevious1.Size = New System.Drawing.Size(75, 27)
        Me.BtnPrevious1.TabIndex = 118
        Me.BtnPrevious1.Text = "Previous"
        Me.BtnPrevious1.UseVisualStyleBackColor = False
        '
        'BtnNext1
        '
        Me.BtnNext1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnNext1.FlatAppearance.BorderSize = 0
        Me.BtnNext1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnNext1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext1.ForeColor = System.Drawing.Color.White
        Me.BtnNext1.Location = New System.Drawing.Point(362, 473)
        Me.BtnNext1.Name = "BtnNext1"
        Me.BtnNext1.Size = New System.Drawing.Size(75, 27)
        Me.BtnNext1.TabIndex = 117
        Me.BtnNext1.Text = "Next"
        Me.BtnNext1.UseVisualStyleBackColor = False
        '
        'PanelSampleData
        '
        Me.PanelSampleData.Controls.Add(Me.CheckSampleData)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleNumerical)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleCategory)
        Me.PanelSampleData.Controls.Add(Me.CheckSampleHeader)
        Me.PanelSampleData.Controls.Add(Me.PanelSampleVar)
        Me.PanelSampleData.Location = New System.Drawing.Point(18, 14)
        Me.PanelSampleData.Name = "PanelSampleData"
        Me.PanelSampleData.Size = New System.Drawing.Size(290, 135)
        Me.PanelSampleData.TabIndex = 125
        '
        'CheckSampleData
        '
        Me.CheckSampleData.AutoSize = True
        Me.CheckSampleData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSampleData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CheckSampleData.Location = New System.Drawing.Point(3, 3)
        Me.CheckSampleData.Name = "CheckSampleData"
        Me.CheckSampleData.Size = New System.Drawing.Size(234, 21)
        Me.CheckSampleData.TabIndex = 26
        Me.CheckSampleData.Text = "11) Add sample data to the table:"
        Me.CheckSampleData.UseVisualStyleBackColor = True
        '
        'CheckSampleNumerical
        '
        Me.CheckSampleNumerical.AutoSize = True
        Me.CheckSampleNumerical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        Me.CheckSampleHeaderVar.Location = New System.Drawing.Point(39, 26)
        Me.CheckSampleHeaderVar.Name = "CheckSampleHeaderVar"
        Me.CheckSampleHeaderVar.Size = New System.Drawing.Size(236, 21)
        Me.CheckSampleHeaderVar.TabIndex = 122
        Me.CheckSampleHeaderVar.Text = "Scenario names in variance headers"
        Me.CheckSampleHeaderVar.UseVisualStyleBackColor = True
        '
        'PanelTab3
        '
        Me.PanelTab3.Controls.Add(Me.BtnPrevious3)
        Me.PanelTab3.Controls.Add(Me.Lbl8)
        Me.PanelTab3.Controls.Add(Me.BtnNext3)
        Me.PanelTab3.Controls.Add(Me.PanelGrandTotal)
        Me.PanelTab3.Controls.Add(Me.PanelSections)
        Me.PanelTab3.Controls.Add(Me.CheckSectionTotals)
        Me.PanelTab3.Location = New System.Drawing.Point(1042, 5)
        Me.PanelTab3.Name = "PanelTab3"
        Me.PanelTab3.Size = New System.Drawing.Size(450, 510)
        Me.PanelTab3.TabIndex = 114
        '
        'BtnPrevious3
        '
        Me.BtnPrevious3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnPrevious3.FlatAppearance.BorderSize = 0
        Me.BtnPrevious3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnPrevious3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrevious3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnPrevious3.ForeColor = System.Drawing.Color.White
        Me.BtnPrevious3.Location = New System.Drawing.Point(281, 473)
        Me.BtnPrevious3.Name = "BtnPrevious3"
        Me.BtnPrevious3.Size = New System.Drawing.Size(75, 27)
        Me.BtnPrevious3.TabIndex = 120
        Me.BtnPrevious3.Text = "Previous"
        Me.BtnPrevious3.UseVisualStyleBackColor = False
        '
        'BtnNext3
        '
        Me.BtnNext3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnNext3.FlatAppearance.BorderSize = 0
        Me.BtnNext3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnNext3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext3.ForeColor = System.Drawing.Color.White
        Me.BtnNext3.Location = New System.Drawing.Point(362, 473)
        Me.BtnNext3.Name = "BtnNext3"
        Me.BtnNext3.Size = New System.Drawing.Size(75, 27)
        Me.BtnNext3.TabIndex = 119
        Me.BtnNext3.Text = "Next"
        Me.BtnNext3.UseVisualStyleBackColor = False
        '
        'PanelTab2
        '
        Me.PanelTab2.Controls.Add(Me.PanelVarList)
        Me.PanelTab2.Controls.Add(Me.BtnPrevious2)
        Me.PanelTab2.Controls.Add(Me.BtnNext2)
        Me.PanelTab2.Controls.Add(Me.PanelVarGaps)
        Me.PanelTab2.Controls.Add(Me.PanelABS)
        Me.PanelTab2.Controls.Add(Me.PanelREL)
        Me.PanelTab2.Location = New System.Drawing.Point(586, 5)
        Me.PanelTab2.Name = "PanelTab2"
        Me.PanelTab2.Size = New System.Drawing.Size(450, 510)
        Me.PanelTab2.TabIndex = 115
        '
        'PanelVarList
        '
        Me.PanelVarList.Controls.Add(Me.LblListBox)
        Me.PanelVarList.Controls.Add(Me.CheckedListBoxVariances)
        Me.PanelVarList.Location = New System.Drawing.Point(249, 15)
        Me.PanelVarList.Name = "PanelVarList"
        Me.PanelVarList.Size = New System.Drawing.Size(198, 368)
        Me.PanelVarList.TabIndex = 121
        '
        'LblListBox
        '
        Me.LblListBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblListBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblListBox.Location = New System.Drawing.Point(3, 3)
        Me.LblListBox.Name = "LblListBox"
        Me.LblListBox.Size = New System.Drawing.Size(192, 52)
        Me.LblListBox.TabIndex = 125
        Me.LblListBox.Text = "Choose which variances to calculate and set their order by drag and drop:"
        '
        'BtnPrevious2
        '
        Me.BtnPrevious2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnPrevious2.FlatAppearance.BorderSize = 0
        Me.BtnPrevious2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnPrevious2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrevious2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnPrevious2.ForeColor = System.Drawing.Color.White
        Me.BtnPrevious2.Location = New System.Drawing.Point(281, 473)
        Me.BtnPrevious2.Name = "BtnPrevious2"
        Me.BtnPrevious2.Size = New System.Drawing.Size(75, 27)
        Me.BtnPrevious2.TabIndex = 120
        Me.BtnPrevious2.Text = "Previous"
        Me.BtnPrevious2.UseVisualStyleBackColor = False
        '
        'BtnNext2
        '
        Me.BtnNext2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnNext2.FlatAppearance.BorderSize = 0
        Me.BtnNext2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnNext2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext2.ForeColor = System.Drawing.Color.White
        Me.BtnNext2.Location = New System.Drawing.Point(362, 473)
        Me.BtnNext2.Name = "BtnNext2"
        Me.BtnNext2.Size = New System.Drawing.Size(75, 27)
        Me.BtnNext2.TabIndex = 119
        Me.BtnNext2.Text = "Next"
        Me.BtnNext2.UseVisualStyleBackColor = False
        '
        'PanelTab4
        '
        Me.PanelTab4.Controls.Add(Me.PanelCreate)
        Me.PanelTab4.Controls.Add(Me.PanelSampleData)
        Me.PanelTab4.Controls.Add(Me.BtnPrevious4)
        Me.PanelTab4.Controls.Add(Me.BtnNext4)
        Me.PanelTab4.Location = New System.Drawing.Point(714, 564)
        Me.PanelTab4.Name = "PanelTab4"
        Me.PanelTab4.Size = New System.Drawing.Size(450, 510)
        Me.PanelTab4.TabIndex = 116
        '
        'PanelCreate
        '
        Me.PanelCreate.Controls.Add(Me.BtnCreate)
        Me.PanelCreate.Controls.Add(Me.Lbl12)
        Me.PanelCreate.Controls.Add(Me.BtnDestRemove)
        Me.PanelCreate.Controls.Add(Me.BtnDestAdd)
        Me.PanelCreate.Controls.Add(Me.TxtDest)
        Me.PanelCreate.Location = New System.Drawing.Point(18, 155)
        Me.PanelCreate.Name = "PanelCreate"
        Me.PanelCreate.Size = New System.Drawing.Size(370, 80)
        Me.PanelCreate.TabIndex = 128
        '
        'BtnCreate
        '
        Me.BtnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnCreate.FlatAppearance.BorderSize = 0
        Me.BtnCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCreate.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Image = Global.PelreZo.My.Resources.Resources.Table_16
        Me.BtnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.Location = New System.Drawing.Point(199, 38)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(120, 27)
        Me.BtnCreate.TabIndex = 128
        Me.BtnCreate.Text = "      Create table"
        Me.BtnCreate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.UseVisualStyleBackColor = False
        '
        'Lbl12
        '
        Me.Lbl12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lbl12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Lbl12.Location = New System.Drawing.Point(18, 8)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.Size = New System.Drawing.Size(339, 18)
        Me.Lbl12.TabIndex = 127
        Me.Lbl12.Text = "12) Choose the destination cell and create the table:"
        '
        'BtnPrevious4
        '
        Me.BtnPrevious4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnPrevious4.FlatAppearance.BorderSize = 0
        Me.BtnPrevious4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnPrevious4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrevious4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnPrevious4.ForeColor = System.Drawing.Color.White
        Me.BtnPrevious4.Location = New System.Drawing.Point(281, 473)
        Me.BtnPrevious4.Name = "BtnPrevious4"
        Me.BtnPrevious4.Size = New System.Drawing.Size(75, 27)
        Me.BtnPrevious4.TabIndex = 120
        Me.BtnPrevious4.Text = "Previous"
        Me.BtnPrevious4.UseVisualStyleBackColor = False
        '
        'BtnNext4
        '
        Me.BtnNext4.BackColor = System.Drawing.Color.Silver
        Me.BtnNext4.Enabled = False
        Me.BtnNext4.FlatAppearance.BorderSize = 0
        Me.BtnNext4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnNext4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext4.ForeColor = System.Drawing.Color.White
        Me.BtnNext4.Location = New System.Drawing.Point(362, 473)
        Me.BtnNext4.Name = "BtnNext4"
        Me.BtnNext4.Size = New System.Drawing.Size(75, 27)
        Me.BtnNext4.TabIndex = 119
        Me.BtnNext4.Text = "Next"
        Me.BtnNext4.UseVisualStyleBackColor = False
        '
        'FrmTableCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1705, 1164)
        Me.Controls.Add(Me.PanelTab4)
        Me.Controls.Add(Me.PanelTab2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelTab3)
        Me.Controls.Add(Me.PanelTab1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTableCreator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Table creator"
        CType(Me.UpDownColsScenario1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColsScenario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColsScenario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColsScenario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowsSection10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelABSsmall.ResumeLayout(False)
        Me.PanelABSsmall.PerformLayout()
        Me.PanelRELsmall.ResumeLayout(False)
        Me.PanelRELsmall.PerformLayout()
        Me.PanelABS.ResumeLayout(False)
        Me.PanelABS.PerformLayout()
        Me.PanelREL.ResumeLayout(False)
        Me.PanelREL.PerformLayout()
        Me.PanelVarGaps.ResumeLayout(False)
        Me.PanelSecondDataset.ResumeLayout(False)
        Me.PanelSecondDataset.PerformLayout()
        Me.PanelGrandTotal.ResumeLayout(False)
        Me.PanelGrandTotal.PerformLayout()
        Me.PanelCategoryLabels.ResumeLayout(False)
        Me.PanelCategoryLabels.PerformLayout()
        Me.PanelSections.ResumeLayout(False)
        Me.PanelSections.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.PanelTab1.ResumeLayout(False)
        Me.PanelTab1.PerformLayout()
        Me.PanelSampleData.ResumeLayout(False)
        Me.PanelSampleData.PerformLayout()
        Me.PanelSampleVar.ResumeLayout(False)
        Me.PanelSampleVar.PerformLayout()
        Me.PanelTab3.ResumeLayout(False)
        Me.PanelTab3.PerformLayout()
        Me.PanelTab2.ResumeLayout(False)
        Me.PanelVarList.ResumeLayout(False)
        Me.PanelTab4.ResumeLayout(False)
        Me.PanelCreate.ResumeLayout(False)
        Me.PanelCreate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
