Partial Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtVariancesAbsolute))
        Me.ImageListPatterns = New System.Windows.Forms.ImageList(components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.CbxFillPattern1 = New System.Windows.Forms.ComboBox()
        Me.UpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.CbxLineStyle4 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor4 = New System.Windows.Forms.Button()
        Me.CbxLinePattern4 = New System.Windows.Forms.ComboBox()
        Me.CbxFillPattern4 = New System.Windows.Forms.ComboBox()
        Me.UpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.CbxLineStyle2 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor2 = New System.Windows.Forms.Button()
        Me.CbxLinePattern2 = New System.Windows.Forms.ComboBox()
        Me.CbxFillPattern2 = New System.Windows.Forms.ComboBox()
        Me.UpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.CbxLineStyle1 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor1 = New System.Windows.Forms.Button()
        Me.CbxLinePattern1 = New System.Windows.Forms.ComboBox()
        Me.LblNegative = New System.Windows.Forms.Label()
        Me.LblPositive = New System.Windows.Forms.Label()
        Me.BtnFillNegative = New System.Windows.Forms.Button()
        Me.BtnFillPositive = New System.Windows.Forms.Button()
        Me.UpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.CbxLineStyle3 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor3 = New System.Windows.Forms.Button()
        Me.CbxLinePattern3 = New System.Windows.Forms.ComboBox()
        Me.CbxFillPattern3 = New System.Windows.Forms.ComboBox()
        Me.LblColumns = New System.Windows.Forms.Label()
        Me.LblAxis = New System.Windows.Forms.Label()
        Me.ImageListLinePattern = New System.Windows.Forms.ImageList(components)
        Me.ImageListLineStyle = New System.Windows.Forms.ImageList(components)
        Me.LblScenario1 = New System.Windows.Forms.GroupBox()
        Me.PbScenario1 = New System.Windows.Forms.PictureBox()
        Me.CbxColumnLineStyle1 = New System.Windows.Forms.ComboBox()
        Me.CbxColumnLinePattern1 = New System.Windows.Forms.ComboBox()
        Me.UpDownColumn1 = New System.Windows.Forms.NumericUpDown()
        Me.LblScenario2 = New System.Windows.Forms.GroupBox()
        Me.CbxColumnLineStyle2 = New System.Windows.Forms.ComboBox()
        Me.PbScenario2 = New System.Windows.Forms.PictureBox()
        Me.CbxColumnLinePattern2 = New System.Windows.Forms.ComboBox()
        Me.UpDownColumn2 = New System.Windows.Forms.NumericUpDown()
        Me.LblScenario3 = New System.Windows.Forms.GroupBox()
        Me.CbxColumnLineStyle3 = New System.Windows.Forms.ComboBox()
        Me.PbScenario3 = New System.Windows.Forms.PictureBox()
        Me.CbxColumnLinePattern3 = New System.Windows.Forms.ComboBox()
        Me.UpDownColumn3 = New System.Windows.Forms.NumericUpDown()
        Me.LblScenario4 = New System.Windows.Forms.GroupBox()
        Me.CbxColumnLineStyle4 = New System.Windows.Forms.ComboBox()
        Me.PbScenario4 = New System.Windows.Forms.PictureBox()
        Me.CbxColumnLinePattern4 = New System.Windows.Forms.ComboBox()
        Me.UpDownColumn4 = New System.Windows.Forms.NumericUpDown()
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.LblNeutral = New System.Windows.Forms.Label()
        Me.BtnFillNeutral = New System.Windows.Forms.Button()
        Me.LblArea = New System.Windows.Forms.Label()
        Me.BtnFillArea = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario1.SuspendLayout()
        CType(Me.PbScenario1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario2.SuspendLayout()
        CType(Me.PbScenario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario3.SuspendLayout()
        CType(Me.PbScenario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario4.SuspendLayout()
        CType(Me.PbScenario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListPatterns
        '
        Me.ImageListPatterns.ImageStream = CType(resources.GetObject("ImageListPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatterns.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListPatterns.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListPatterns.Images.SetKeyName(2, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(3, "3_M_DarkHorizontal.png")
        Me.ImageListPatterns.Images.SetKeyName(4, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(5, "5_M_DarkVertical.png")
        Me.ImageListPatterns.Images.SetKeyName(6, "6_M_DashedDownwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(7, "7_M_DashedHorizontal.png")
        Me.ImageListPatterns.Images.SetKeyName(8, "8_M_DashedUpwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(9, "9_M_DashedVertical.png")
        Me.ImageListPatterns.Images.SetKeyName(10, "10_M_DiagonalBrick.png")
        Me.ImageListPatterns.Images.SetKeyName(11, "11_M_Divot.png")
        Me.ImageListPatterns.Images.SetKeyName(12, "12_M_DottedDiamond.png")
        Me.ImageListPatterns.Images.SetKeyName(13, "13_M_DottedGrid.png")
        Me.ImageListPatterns.Images.SetKeyName(14, "14_M_Horizontal.png")
        Me.ImageListPatterns.Images.SetKeyName(15, "15_M_HorizontalBrick.png")
        Me.ImageListPatterns.Images.SetKeyName(16, "16_M_LargeCheckerBoard.png")
        Me.ImageListPatterns.Images.SetKeyName(17, "17_M_LargeConfetti.png")
        Me.ImageListPatterns.Images.SetKeyName(18, "18_M_LargeGrid.png")
        Me.ImageListPatterns.Images.SetKeyName(19, "19_M_LightDownwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(20, "20_M_LightUpwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(21, "21_M_NarrowHorizontal.png")
        Me.ImageListPatterns.Images.SetKeyName(22, "22_M_NarrowVertical.png")
        Me.ImageListPatterns.Images.SetKeyName(23, "23_M_OutlinedDiamond.png")
        Me.ImageListPatterns.Images.SetKeyName(24, "24_M_Percent5.png")
        Me.ImageListPatterns.Images.SetKeyName(25, "25_M_Percent10.png")
        Me.ImageListPatterns.Images.SetKeyName(26, "26_M_Percent20.png")
        Me.ImageListPatterns.Images.SetKeyName(27, "27_M_Percent25.png")
        Me.ImageListPatterns.Images.SetKeyName(28, "28_M_Percent30.png")
        Me.ImageListPatterns.Images.SetKeyName(29, "29_M_Percent40.png")
        Me.ImageListPatterns.Images.SetKeyName(30, "30_M_Percent50.png")
        Me.ImageListPatterns.Images.SetKeyName(31, "31_M_Percent60.png")
        Me.ImageListPatterns.Images.SetKeyName(32, "32_M_Percent70.png")
        Me.ImageListPatterns.Images.SetKeyName(33, "33_M_Percent75.png")
        Me.ImageListPatterns.Images.SetKeyName(34, "34_M_Percent80.png")
        Me.ImageListPatterns.Images.SetKeyName(35, "35_M_Percent90.png")
        Me.ImageListPatterns.Images.SetKeyName(36, "36_M_Plaid.png")
        Me.ImageListPatterns.Images.SetKeyName(37, "37_M_Shingle.png")
        Me.ImageListPatterns.Images.SetKeyName(38, "38_M_SmallCheckerBoard.png")
        Me.ImageListPatterns.Images.SetKeyName(39, "39_M_SmallConfetti.png")
        Me.ImageListPatterns.Images.SetKeyName(40, "40_M_SmallGrid.png")
        Me.ImageListPatterns.Images.SetKeyName(41, "41_M_SolidDiamond.png")
        Me.ImageListPatterns.Images.SetKeyName(42, "42_M_Sphere.png")
        Me.ImageListPatterns.Images.SetKeyName(43, "43_M_Trellis.png")
        Me.ImageListPatterns.Images.SetKeyName(44, "44_M_Vertical.png")
        Me.ImageListPatterns.Images.SetKeyName(45, "45_M_Wave.png")
        Me.ImageListPatterns.Images.SetKeyName(46, "46_M_Weave.png")
        Me.ImageListPatterns.Images.SetKeyName(47, "47_M_WideDownwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(48, "48_M_WideUpwardDiagonal.png")
        Me.ImageListPatterns.Images.SetKeyName(49, "49_M_ZigZag.png")
        '
        'CbxFillPattern1
        '
        Me.CbxFillPattern1.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern1.FormattingEnabled = True
        Me.CbxFillPattern1.Location = New System.Drawing.Point(29, 178)
        Me.CbxFillPattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern1.Name = "CbxFillPattern1"
        Me.CbxFillPattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern1.TabIndex = 120
        Me.CbxFillPattern1.TabStop = False
        '
        'UpDown4
        '
        Me.UpDown4.BackColor = System.Drawing.Color.White
        Me.UpDown4.DecimalPlaces = 2
        Me.UpDown4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDown4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDown4.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDown4.Location = New System.Drawing.Point(119, 236)
        Me.UpDown4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDown4.Name = "UpDown4"
        Me.UpDown4.Size = New System.Drawing.Size(48, 25)
        Me.UpDown4.TabIndex = 224
        Me.UpDown4.TabStop = False
        Me.UpDown4.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxLineStyle4
        '
        Me.CbxLineStyle4.BackColor = System.Drawing.Color.White
        Me.CbxLineStyle4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyle4.FormattingEnabled = True
        Me.CbxLineStyle4.Location = New System.Drawing.Point(74, 236)
        Me.CbxLineStyle4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyle4.Name = "CbxLineStyle4"
        Me.CbxLineStyle4.Size = New System.Drawing.Size(44, 25)
        Me.CbxLineStyle4.TabIndex = 125
        Me.CbxLineStyle4.TabStop = False
        '
        'BtnAxisColor4
        '
        Me.BtnAxisColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor4.Location = New System.Drawing.Point(3, 236)
        Me.BtnAxisColor4.Name = "BtnAxisColor4"
        Me.BtnAxisColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor4.TabIndex = 124
        Me.BtnAxisColor4.TabStop = False
        Me.BtnAxisColor4.UseVisualStyleBackColor = True
        '
        'CbxLinePattern4
        '
        Me.CbxLinePattern4.BackColor = System.Drawing.Color.White
        Me.CbxLinePattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePattern4.FormattingEnabled = True
        Me.CbxLinePattern4.Location = New System.Drawing.Point(29, 236)
        Me.CbxLinePattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePattern4.Name = "CbxLinePattern4"
        Me.CbxLinePattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxLinePattern4.TabIndex = 123
        Me.CbxLinePattern4.TabStop = False
        '
        'CbxFillPattern4
        '
        Me.CbxFillPattern4.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern4.FormattingEnabled = True
        Me.CbxFillPattern4.Location = New System.Drawing.Point(29, 178)
        Me.CbxFillPattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern4.Name = "CbxFillPattern4"
        Me.CbxFillPattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern4.TabIndex = 120
        Me.CbxFillPattern4.TabStop = False
        '
        'UpDown2
        '
        Me.UpDown2.BackColor = System.Drawing.Color.White
        Me.UpDown2.DecimalPlaces = 2
        Me.UpDown2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDown2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDown2.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDown2.Location = New System.Drawing.Point(118, 237)
        Me.UpDown2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDown2.Name = "UpDown2"
        Me.UpDown2.Size = New System.Drawing.Size(48, 25)
        Me.UpDown2.TabIndex = 223
        Me.UpDown2.TabStop = False
        Me.UpDown2.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxLineStyle2
        '
        Me.CbxLineStyle2.BackColor = System.Drawing.Color.White
        Me.CbxLineStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyle2.FormattingEnabled = True
        Me.CbxLineStyle2.Location = New System.Drawing.Point(73, 237)
        Me.CbxLineStyle2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyle2.Name = "CbxLineStyle2"
        Me.CbxLineStyle2.Size = New System.Drawing.Size(44, 25)
        Me.CbxLineStyle2.TabIndex = 125
        Me.CbxLineStyle2.TabStop = False
        '
        'BtnAxisColor2
        '
        Me.BtnAxisColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor2.Location = New System.Drawing.Point(2, 237)
        Me.BtnAxisColor2.Name = "BtnAxisColor2"
        Me.BtnAxisColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor2.TabIndex = 124
        Me.BtnAxisColor2.TabStop = False
        Me.BtnAxisColor2.UseVisualStyleBackColor = True
        '
        'CbxLinePattern2
        '
        Me.CbxLinePattern2.BackColor = System.Drawing.Color.White
        Me.CbxLinePattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePattern2.FormattingEnabled = True
        Me.CbxLinePattern2.Location = New System.Drawing.Point(28, 237)
        Me.CbxLinePattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePattern2.Name = "CbxLinePattern2"
        Me.CbxLinePattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxLinePattern2.TabIndex = 123
        Me.CbxLinePattern2.TabStop = False
        '
        'CbxFillPattern2
        '
        Me.CbxFillPattern2.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern2.FormattingEnabled = True
        Me.CbxFillPattern2.Location = New System.Drawing.Point(28, 178)
        Me.CbxFillPattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern2.Name = "CbxFillPattern2"
        Me.CbxFillPattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern2.TabIndex = 120
        Me.CbxFillPattern2.TabStop = False
        '
        'UpDown1
        '
        Me.UpDown1.BackColor = System.Drawing.Color.White
        Me.UpDown1.DecimalPlaces = 2
        Me.UpDown1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDown1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDown1.Location = New System.Drawing.Point(119, 237)
        Me.UpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDown1.Name = "UpDown1"
        Me.UpDown1.Size = New System.Drawing.Size(48, 25)
        Me.UpDown1.TabIndex = 224
        Me.UpDown1.TabStop = False
        Me.UpDown1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxLineStyle1
        '
        Me.CbxLineStyle1.BackColor = System.Drawing.Color.White
        Me.CbxLineStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyle1.FormattingEnabled = True
        Me.CbxLineStyle1.Location = New System.Drawing.Point(74, 237)
        Me.CbxLineStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyle1.Name = "CbxLineStyle1"
        Me.CbxLineStyle1.Size = New System.Drawing.Size(44, 25)
        Me.CbxLineStyle1.TabIndex = 125
        Me.CbxLineStyle1.TabStop = False
        '
        'BtnAxisColor1
        '
        Me.BtnAxisColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor1.Location = New System.Drawing.Point(3, 237)
        Me.BtnAxisColor1.Name = "BtnAxisColor1"
        Me.BtnAxisColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor1.TabIndex = 124
        Me.BtnAxisColor1.TabStop = False
        Me.BtnAxisColor1.UseVisualStyleBackColor = True
        '
        'CbxLinePattern1
        '
        Me.CbxLinePattern1.BackColor = System.Drawing.Color.White
        Me.CbxLinePattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePattern1.FormattingEnabled = True
        Me.CbxLinePattern1.Location = New System.Drawing.Point(29, 237)
        Me.CbxLinePattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePattern1.Name = "CbxLinePattern1"
        Me.CbxLinePattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxLinePattern1.TabIndex = 123
        Me.CbxLinePattern1.TabStop = False
        '
        'LblNegative
        '
        Me.LblNegative.AutoSize = True
        Me.LblNegative.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNegative.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNegative.Location = New System.Drawing.Point(17, 63)
        Me.LblNegative.Name = "LblNegative"
        Me.LblNegative.Size = New System.Drawing.Size(33, 17)
        Me.LblNegative.TabIndex = 204
        Me.LblNegative.Text = "Bad:"
        '
        'LblPositive
        '
        Me.LblPositive.AutoSize = True
        Me.LblPositive.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPositive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPositive.Location = New System.Drawing.Point(17, 34)
        Me.LblPositive.Name = "LblPositive"
        Me.LblPositive.Size = New System.Drawing.Size(44, 17)
        Me.LblPositive.TabIndex = 203
        Me.LblPositive.Text = "Good:"
        '
        'BtnFillNegative
        '
        Me.BtnFillNegative.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillNegative.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillNegative.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillNegative.Location = New System.Drawing.Point(75, 60)
        Me.BtnFillNegative.Name = "BtnFillNegative"
        Me.BtnFillNegative.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillNegative.TabIndex = 202
        Me.BtnFillNegative.TabStop = False
        Me.BtnFillNegative.UseVisualStyleBackColor = True
        '
        'BtnFillPositive
        '
        Me.BtnFillPositive.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillPositive.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillPositive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillPositive.Location = New System.Drawing.Point(75, 29)
        Me.BtnFillPositive.Name = "BtnFillPositive"
        Me.BtnFillPositive.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillPositive.TabIndex = 201
        Me.BtnFillPositive.TabStop = False
        Me.BtnFillPositive.UseVisualStyleBackColor = True
        '
        'UpDown3
        '
        Me.UpDown3.BackColor = System.Drawing.Color.White
        Me.UpDown3.DecimalPlaces = 2
        Me.UpDown3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDown3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDown3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDown3.Location = New System.Drawing.Point(118, 236)
        Me.UpDown3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDown3.Name = "UpDown3"
        Me.UpDown3.Size = New System.Drawing.Size(48, 25)
        Me.UpDown3.TabIndex = 224
        Me.UpDown3.TabStop = False
        Me.UpDown3.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxLineStyle3
        '
        Me.CbxLineStyle3.BackColor = System.Drawing.Color.White
        Me.CbxLineStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyle3.FormattingEnabled = True
        Me.CbxLineStyle3.Location = New System.Drawing.Point(73, 236)
        Me.CbxLineStyle3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyle3.Name = "CbxLineStyle3"
        Me.CbxLineStyle3.Size = New System.Drawing.Size(44, 25)
        Me.CbxLineStyle3.TabIndex = 125
        Me.CbxLineStyle3.TabStop = False
        '
        'BtnAxisColor3
        '
        Me.BtnAxisColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor3.Location = New System.Drawing.Point(2, 236)
        Me.BtnAxisColor3.Name = "BtnAxisColor3"
        Me.BtnAxisColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor3.TabIndex = 124
        Me.BtnAxisColor3.TabStop = False
        Me.BtnAxisColor3.UseVisualStyleBackColor = True
        '
        'CbxLinePattern3
        '
        Me.CbxLinePattern3.BackColor = System.Drawing.Color.White
        Me.CbxLinePattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePattern3.FormattingEnabled = True
        Me.CbxLinePattern3.Location = New System.Drawing.Point(28, 236)
        Me.CbxLinePattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePattern3.Name = "CbxLinePattern3"
        Me.CbxLinePattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxLinePattern3.TabIndex = 123
        Me.CbxLinePattern3.TabStop = False
        '
        'CbxFillPattern3
        '
        Me.CbxFillPattern3.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern3.FormattingEnabled = True
        Me.CbxFillPattern3.Location = New System.Drawing.Point(28, 178)
        Me.CbxFillPattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern3.Name = "CbxFillPattern3"
        Me.CbxFillPattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern3.TabIndex = 120
        Me.CbxFillPattern3.TabStop = False
        '
        'LblColumns
        '
        Me.LblColumns.AutoSize = True
        Me.LblColumns.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblColumns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblColumns.Location = New System.Drawing.Point(54, 201)
        Me.LblColumns.Name = "LblColumns"
        Me.LblColumns.Size = New System.Drawing.Size(26, 17)
        Me.LblColumns.TabIndex = 221
        Me.LblColumns.Text = "Fill:"
        '
        'LblAxis
        '
        Me.LblAxis.AutoSize = True
        Me.LblAxis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblAxis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblAxis.Location = New System.Drawing.Point(54, 259)
        Me.LblAxis.Name = "LblAxis"
        Me.LblAxis.Size = New System.Drawing.Size(38, 17)
        Me.LblAxis.TabIndex = 222
        Me.LblAxis.Text = "Axes:"
        '
        'ImageListLinePattern
        '
        Me.ImageListLinePattern.ImageStream = CType(resources.GetObject("ImageListLinePattern.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLinePattern.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLinePattern.Images.SetKeyName(0, "0_Solid.png")
        Me.ImageListLinePattern.Images.SetKeyName(1, "1_Dot.png")
        Me.ImageListLinePattern.Images.SetKeyName(2, "2_Dash.png")
        Me.ImageListLinePattern.Images.SetKeyName(3, "3_Dash_dot.png")
        Me.ImageListLinePattern.Images.SetKeyName(4, "4_Dash_dot_dot.png")
        '
        'ImageListLineStyle
        '
        Me.ImageListLineStyle.ImageStream = CType(resources.GetObject("ImageListLineStyle.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLineStyle.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLineStyle.Images.SetKeyName(0, "0_Pojedyncza.png")
        Me.ImageListLineStyle.Images.SetKeyName(1, "1_Podwójna.png")
        Me.ImageListLineStyle.Images.SetKeyName(2, "2_GrubaCienka.png")
        Me.ImageListLineStyle.Images.SetKeyName(3, "3_CienkaGruba.png")
        Me.ImageListLineStyle.Images.SetKeyName(4, "4_CienkaGrubaCieka.png")
        '
        'LblScenario1
        '
        Me.LblScenario1.BackColor = System.Drawing.Color.White
        Me.LblScenario1.Controls.Add(Me.PbScenario1)
        Me.LblScenario1.Controls.Add(Me.CbxColumnLineStyle1)
        Me.LblScenario1.Controls.Add(Me.CbxLineStyle1)
        Me.LblScenario1.Controls.Add(Me.CbxColumnLinePattern1)
        Me.LblScenario1.Controls.Add(Me.CbxFillPattern1)
        Me.LblScenario1.Controls.Add(Me.UpDownColumn1)
        Me.LblScenario1.Controls.Add(Me.CbxLinePattern1)
        Me.LblScenario1.Controls.Add(Me.BtnAxisColor1)
        Me.LblScenario1.Controls.Add(Me.UpDown1)
        Me.LblScenario1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario1.Location = New System.Drawing.Point(112, 19)
        Me.LblScenario1.Name = "LblScenario1"
        Me.LblScenario1.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario1.Size = New System.Drawing.Size(170, 282)
        Me.LblScenario1.TabIndex = 226
        Me.LblScenario1.TabStop = False
        Me.LblScenario1.Text = "Scenario 1"
        '
        'PbScenario1
        '
        Me.PbScenario1.Location = New System.Drawing.Point(2, 24)
        Me.PbScenario1.Name = "PbScenario1"
        Me.PbScenario1.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario1.TabIndex = 193
        Me.PbScenario1.TabStop = False
        '
        'CbxColumnLineStyle1
        '
        Me.CbxColumnLineStyle1.BackColor = System.Drawing.Color.White
        Me.CbxColumnLineStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLineStyle1.FormattingEnabled = True
        Me.CbxColumnLineStyle1.Location = New System.Drawing.Point(74, 207)
        Me.CbxColumnLineStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLineStyle1.Name = "CbxColumnLineStyle1"
        Me.CbxColumnLineStyle1.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLineStyle1.TabIndex = 302
        Me.CbxColumnLineStyle1.TabStop = False
        '
        'CbxColumnLinePattern1
        '
        Me.CbxColumnLinePattern1.BackColor = System.Drawing.Color.White
        Me.CbxColumnLinePattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLinePattern1.FormattingEnabled = True
        Me.CbxColumnLinePattern1.Location = New System.Drawing.Point(29, 207)
        Me.CbxColumnLinePattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLinePattern1.Name = "CbxColumnLinePattern1"
        Me.CbxColumnLinePattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLinePattern1.TabIndex = 300
        Me.CbxColumnLinePattern1.TabStop = False
        '
        'UpDownColumn1
        '
        Me.UpDownColumn1.BackColor = System.Drawing.Color.White
        Me.UpDownColumn1.DecimalPlaces = 2
        Me.UpDownColumn1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColumn1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColumn1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColumn1.Location = New System.Drawing.Point(119, 207)
        Me.UpDownColumn1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownColumn1.Name = "UpDownColumn1"
        Me.UpDownColumn1.Size = New System.Drawing.Size(48, 25)
        Me.UpDownColumn1.TabIndex = 303
        Me.UpDownColumn1.TabStop = False
        Me.UpDownColumn1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'LblScenario2
        '
        Me.LblScenario2.BackColor = System.Drawing.Color.White
        Me.LblScenario2.Controls.Add(Me.CbxColumnLineStyle2)
        Me.LblScenario2.Controls.Add(Me.PbScenario2)
        Me.LblScenario2.Controls.Add(Me.CbxColumnLinePattern2)
        Me.LblScenario2.Controls.Add(Me.CbxFillPattern2)
        Me.LblScenario2.Controls.Add(Me.UpDownColumn2)
        Me.LblScenario2.Controls.Add(Me.CbxLinePattern2)
        Me.LblScenario2.Controls.Add(Me.BtnAxisColor2)
        Me.LblScenario2.Controls.Add(Me.CbxLineStyle2)
        Me.LblScenario2.Controls.Add(Me.UpDown2)
        Me.LblScenario2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario2.Location = New System.Drawing.Point(287, 19)
        Me.LblScenario2.Name = "LblScenario2"
        Me.LblScenario2.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario2.Size = New System.Drawing.Size(170, 282)
        Me.LblScenario2.TabIndex = 227
        Me.LblScenario2.TabStop = False
        Me.LblScenario2.Text = "Scenario 2"
        '
        'CbxColumnLineStyle2
        '
        Me.CbxColumnLineStyle2.BackColor = System.Drawing.Color.White
        Me.CbxColumnLineStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLineStyle2.FormattingEnabled = True
        Me.CbxColumnLineStyle2.Location = New System.Drawing.Point(73, 207)
        Me.CbxColumnLineStyle2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLineStyle2.Name = "CbxColumnLineStyle2"
        Me.CbxColumnLineStyle2.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLineStyle2.TabIndex = 307
        Me.CbxColumnLineStyle2.TabStop = False
        '
        'PbScenario2
        '
        Me.PbScenario2.Location = New System.Drawing.Point(2, 24)
        Me.PbScenario2.Name = "PbScenario2"
        Me.PbScenario2.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario2.TabIndex = 194
        Me.PbScenario2.TabStop = False
        '
        'CbxColumnLinePattern2
        '
        Me.CbxColumnLinePattern2.BackColor = System.Drawing.Color.White
        Me.CbxColumnLinePattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLinePattern2.FormattingEnabled = True
        Me.CbxColumnLinePattern2.Location = New System.Drawing.Point(28, 207)
        Me.CbxColumnLinePattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLinePattern2.Name = "CbxColumnLinePattern2"
        Me.CbxColumnLinePattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLinePattern2.TabIndex = 305
        Me.CbxColumnLinePattern2.TabStop = False
        '
        'UpDownColumn2
        '
        Me.UpDownColumn2.BackColor = System.Drawing.Color.White
        Me.UpDownColumn2.DecimalPlaces = 2
        Me.UpDownColumn2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColumn2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColumn2.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColumn2.Location = New System.Drawing.Point(118, 207)
        Me.UpDownColumn2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownColumn2.Name = "UpDownColumn2"
        Me.UpDownColumn2.Size = New System.Drawing.Size(48, 25)
        Me.UpDownColumn2.TabIndex = 308
        Me.UpDownColumn2.TabStop = False
        Me.UpDownColumn2.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'LblScenario3
        '
        Me.LblScenario3.BackColor = System.Drawing.Color.White
        Me.LblScenario3.Controls.Add(Me.CbxColumnLineStyle3)
        Me.LblScenario3.Controls.Add(Me.PbScenario3)
        Me.LblScenario3.Controls.Add(Me.CbxColumnLinePattern3)
        Me.LblScenario3.Controls.Add(Me.CbxFillPattern3)
        Me.LblScenario3.Controls.Add(Me.UpDownColumn3)
        Me.LblScenario3.Controls.Add(Me.CbxLinePattern3)
        Me.LblScenario3.Controls.Add(Me.BtnAxisColor3)
        Me.LblScenario3.Controls.Add(Me.CbxLineStyle3)
        Me.LblScenario3.Controls.Add(Me.UpDown3)
        Me.LblScenario3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario3.Location = New System.Drawing.Point(461, 19)
        Me.LblScenario3.Name = "LblScenario3"
        Me.LblScenario3.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario3.Size = New System.Drawing.Size(170, 282)
        Me.LblScenario3.TabIndex = 228
        Me.LblScenario3.TabStop = False
        Me.LblScenario3.Text = "Scenario 3"
        '
        'CbxColumnLineStyle3
        '
        Me.CbxColumnLineStyle3.BackColor = System.Drawing.Color.White
        Me.CbxColumnLineStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLineStyle3.FormattingEnabled = True
        Me.CbxColumnLineStyle3.Location = New System.Drawing.Point(73, 207)
        Me.CbxColumnLineStyle3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLineStyle3.Name = "CbxColumnLineStyle3"
        Me.CbxColumnLineStyle3.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLineStyle3.TabIndex = 311
        Me.CbxColumnLineStyle3.TabStop = False
        '
        'PbScenario3
        '
        Me.PbScenario3.Location = New System.Drawing.Point(2, 24)
        Me.PbScenario3.Name = "PbScenario3"
        Me.PbScenario3.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario3.TabIndex = 195
        Me.PbScenario3.TabStop = False
        '
        'CbxColumnLinePattern3
        '
        Me.CbxColumnLinePattern3.BackColor = System.Drawing.Color.White
        Me.CbxColumnLinePattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLinePattern3.FormattingEnabled = True
        Me.CbxColumnLinePattern3.Location = New System.Drawing.Point(28, 207)
        Me.CbxColumnLinePattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLinePattern3.Name = "CbxColumnLinePattern3"
        Me.CbxColumnLinePattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLinePattern3.TabIndex = 309
        Me.CbxColumnLinePattern3.TabStop = False
        '
        'UpDownColumn3
        '
        Me.UpDownColumn3.BackColor = System.Drawing.Color.White
        Me.UpDownColumn3.DecimalPlaces = 2
        Me.UpDownColumn3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColumn3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColumn3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColumn3.Location = New System.Drawing.Point(118, 207)
        Me.UpDownColumn3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownColumn3.Name = "UpDownColumn3"
        Me.UpDownColumn3.Size = New System.Drawing.Size(48, 25)
        Me.UpDownColumn3.TabIndex = 312
        Me.UpDownColumn3.TabStop = False
        Me.UpDownColumn3.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'LblScenario4
        '
        Me.LblScenario4.BackColor = System.Drawing.Color.White
        Me.LblScenario4.Controls.Add(Me.CbxColumnLineStyle4)
        Me.LblScenario4.Controls.Add(Me.PbScenario4)
        Me.LblScenario4.Controls.Add(Me.CbxColumnLinePattern4)
        Me.LblScenario4.Controls.Add(Me.CbxFillPattern4)
        Me.LblScenario4.Controls.Add(Me.UpDownColumn4)
        Me.LblScenario4.Controls.Add(Me.CbxLinePattern4)
        Me.LblScenario4.Controls.Add(Me.BtnAxisColor4)
        Me.LblScenario4.Controls.Add(Me.CbxLineStyle4)
        Me.LblScenario4.Controls.Add(Me.UpDown4)
        Me.LblScenario4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario4.Location = New System.Drawing.Point(635, 19)
        Me.LblScenario4.Name = "LblScenario4"
        Me.LblScenario4.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario4.Size = New System.Drawing.Size(170, 282)
        Me.LblScenario4.TabIndex = 229
        Me.LblScenario4.TabStop = False
        Me.LblScenario4.Text = "Scenario 4"
        '
        'CbxColumnLineStyle4
        '
        Me.CbxColumnLineStyle4.BackColor = System.Drawing.Color.White
        Me.CbxColumnLineStyle4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLineStyle4.FormattingEnabled = True
        Me.CbxColumnLineStyle4.Location = New System.Drawing.Point(74, 207)
        Me.CbxColumnLineStyle4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLineStyle4.Name = "CbxColumnLineStyle4"
        Me.CbxColumnLineStyle4.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLineStyle4.TabIndex = 307
        Me.CbxColumnLineStyle4.TabStop = False
        '
        'PbScenario4
        '
        Me.PbScenario4.Location = New System.Drawing.Point(3, 24)
        Me.PbScenario4.Name = "PbScenario4"
        Me.PbScenario4.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario4.TabIndex = 196
        Me.PbScenario4.TabStop = False
        '
        'CbxColumnLinePattern4
        '
        Me.CbxColumnLinePattern4.BackColor = System.Drawing.Color.White
        Me.CbxColumnLinePattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLinePattern4.FormattingEnabled = True
        Me.CbxColumnLinePattern4.Location = New System.Drawing.Point(29, 207)
        Me.CbxColumnLinePattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLinePattern4.Name = "CbxColumnLinePattern4"
        Me.CbxColumnLinePattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLinePattern4.TabIndex = 305
        Me.CbxColumnLinePattern4.TabStop = False
        '
        'UpDownColumn4
        '
        Me.UpDownColumn4.BackColor = System.Drawing.Color.White
        Me.UpDownColumn4.DecimalPlaces = 2
        Me.UpDownColumn4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColumn4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColumn4.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColumn4.Location = New System.Drawing.Point(119, 207)
        Me.UpDownColumn4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownColumn4.Name = "UpDownColumn4"
        Me.UpDownColumn4.Size = New System.Drawing.Size(48, 25)
        Me.UpDownColumn4.TabIndex = 308
        Me.UpDownColumn4.TabStop = False
        Me.UpDownColumn4.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(12, 6)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(30, 32)
        Me.PanelLoading.TabIndex = 230
        '
        'LblNeutral
        '
        Me.LblNeutral.AutoSize = True
        Me.LblNeutral.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNeutral.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNeutral.Location = New System.Drawing.Point(17, 94)
        Me.LblNeutral.Name = "LblNeutral"
        Me.LblNeutral.Size = New System.Drawing.Size(54, 17)
        Me.LblNeutral.TabIndex = 297
        Me.LblNeutral.Text = "Neutral:"
        '
        'BtnFillNeutral
        '
        Me.BtnFillNeutral.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillNeutral.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillNeutral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillNeutral.Location = New System.Drawing.Point(75, 91)
        Me.BtnFillNeutral.Name = "BtnFillNeutral"
        Me.BtnFillNeutral.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillNeutral.TabIndex = 296
        Me.BtnFillNeutral.TabStop = False
        Me.BtnFillNeutral.UseVisualStyleBackColor = True
        '
        'LblArea
        '
        Me.LblArea.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblArea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblArea.Location = New System.Drawing.Point(2, 135)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(71, 59)
        Me.LblArea.TabIndex = 298
        Me.LblArea.Text = "Blank area (area chart only)"
        '
        'BtnFillArea
        '
        Me.BtnFillArea.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillArea.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillArea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillArea.Location = New System.Drawing.Point(75, 146)
        Me.BtnFillArea.Name = "BtnFillArea"
        Me.BtnFillArea.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillArea.TabIndex = 299
        Me.BtnFillArea.TabStop = False
        Me.BtnFillArea.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(54, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 17)
        Me.Label1.TabIndex = 304
        Me.Label1.Text = "Border:"
        '
        'FrmChtVariancesAbsolute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnFillArea)
        Me.Controls.Add(Me.LblArea)
        Me.Controls.Add(Me.LblNeutral)
        Me.Controls.Add(Me.BtnFillNeutral)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.LblScenario4)
        Me.Controls.Add(Me.LblScenario3)
        Me.Controls.Add(Me.LblScenario2)
        Me.Controls.Add(Me.LblScenario1)
        Me.Controls.Add(Me.LblAxis)
        Me.Controls.Add(Me.LblColumns)
        Me.Controls.Add(Me.LblNegative)
        Me.Controls.Add(Me.LblPositive)
        Me.Controls.Add(Me.BtnFillNegative)
        Me.Controls.Add(Me.BtnFillPositive)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtVariancesAbsolute"
        Me.Text = "FrmChtVariancesAbsolute"
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario1.ResumeLayout(False)
        CType(Me.PbScenario1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario2.ResumeLayout(False)
        CType(Me.PbScenario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario3.ResumeLayout(False)
        CType(Me.PbScenario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario4.ResumeLayout(False)
        CType(Me.PbScenario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
