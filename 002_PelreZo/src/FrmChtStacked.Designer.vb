Partial Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy tego modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtStacked))
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.ImageListPatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.BtnFillColor8 = New System.Windows.Forms.Button()
        Me.CbxFillPattern8 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnBorderColor8 = New System.Windows.Forms.Button()
        Me.CbxBorderPattern8 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderStyle8 = New System.Windows.Forms.ComboBox()
        Me.UpDownBorderWeight8 = New System.Windows.Forms.NumericUpDown()
        Me.CheckOutline8 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnBorderColor1 = New System.Windows.Forms.Button()
        Me.UpDownBorderWeight1 = New System.Windows.Forms.NumericUpDown()
        Me.BtnBorderColor2 = New System.Windows.Forms.Button()
        Me.CbxBorderStyle1 = New System.Windows.Forms.ComboBox()
        Me.UpDownBorderWeight2 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderPattern1 = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColor3 = New System.Windows.Forms.Button()
        Me.CbxBorderStyle2 = New System.Windows.Forms.ComboBox()
        Me.UpDownBorderWeight3 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderPattern2 = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColor4 = New System.Windows.Forms.Button()
        Me.CbxBorderStyle3 = New System.Windows.Forms.ComboBox()
        Me.UpDownBorderWeight4 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderPattern3 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderStyle4 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderPattern4 = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColor5 = New System.Windows.Forms.Button()
        Me.UpDownBorderWeight5 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderStyle5 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderPattern5 = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColor6 = New System.Windows.Forms.Button()
        Me.UpDownBorderWeight6 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderStyle6 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderPattern6 = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColor7 = New System.Windows.Forms.Button()
        Me.UpDownBorderWeight7 = New System.Windows.Forms.NumericUpDown()
        Me.CbxBorderStyle7 = New System.Windows.Forms.ComboBox()
        Me.CbxBorderPattern7 = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnFillColor1 = New System.Windows.Forms.Button()
        Me.CbxFillPattern1 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor2 = New System.Windows.Forms.Button()
        Me.CbxFillPattern2 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor3 = New System.Windows.Forms.Button()
        Me.CbxFillPattern3 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor4 = New System.Windows.Forms.Button()
        Me.CbxFillPattern4 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor5 = New System.Windows.Forms.Button()
        Me.CbxFillPattern5 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor6 = New System.Windows.Forms.Button()
        Me.CbxFillPattern6 = New System.Windows.Forms.ComboBox()
        Me.BtnFillColor7 = New System.Windows.Forms.Button()
        Me.CbxFillPattern7 = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnFontColor1 = New System.Windows.Forms.Button()
        Me.CheckOutline1 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor2 = New System.Windows.Forms.Button()
        Me.CheckOutline2 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor3 = New System.Windows.Forms.Button()
        Me.CheckOutline3 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor4 = New System.Windows.Forms.Button()
        Me.CheckOutline4 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor5 = New System.Windows.Forms.Button()
        Me.CheckOutline5 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor6 = New System.Windows.Forms.Button()
        Me.CheckOutline6 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor7 = New System.Windows.Forms.Button()
        Me.CheckOutline7 = New System.Windows.Forms.CheckBox()
        Me.BtnFontColor8 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.ImageListLinePatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListLineStyleScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnLayerName8 = New System.Windows.Forms.Button()
        Me.TxtLayerName8 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName7 = New System.Windows.Forms.Button()
        Me.TxtLayerName7 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName6 = New System.Windows.Forms.Button()
        Me.TxtLayerName6 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName5 = New System.Windows.Forms.Button()
        Me.TxtLayerName5 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName4 = New System.Windows.Forms.Button()
        Me.TxtLayerName4 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName3 = New System.Windows.Forms.Button()
        Me.TxtLayerName3 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName2 = New System.Windows.Forms.Button()
        Me.TxtLayerName2 = New System.Windows.Forms.TextBox()
        Me.BtnLayerName1 = New System.Windows.Forms.Button()
        Me.TxtLayerName1 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.UpDownBorderWeight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBorderWeight7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(12, 58)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 254
        '
        'ImageListPatternScenarios
        '
        Me.ImageListPatternScenarios.ImageStream = CType(resources.GetObject("ImageListPatternScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatternScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatternScenarios.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(2, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(3, "3_M_DarkHorizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(4, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(5, "5_M_DarkVertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(6, "6_M_DashedDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(7, "7_M_DashedHorizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(8, "8_M_DashedUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(9, "9_M_DashedVertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(10, "10_M_DiagonalBrick.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(11, "11_M_Divot.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(12, "12_M_DottedDiamond.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(13, "13_M_DottedGrid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(14, "14_M_Horizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(15, "15_M_HorizontalBrick.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(16, "16_M_LargeCheckerBoard.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(17, "17_M_LargeConfetti.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(18, "18_M_LargeGrid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(19, "19_M_LightDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(20, "20_M_LightUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(21, "21_M_NarrowHorizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(22, "22_M_NarrowVertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(23, "23_M_OutlinedDiamond.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(24, "24_M_Percent5.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(25, "25_M_Percent10.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(26, "26_M_Percent20.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(27, "27_M_Percent25.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(28, "28_M_Percent30.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(29, "29_M_Percent40.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(30, "30_M_Percent50.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(31, "31_M_Percent60.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(32, "32_M_Percent70.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(33, "33_M_Percent75.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(34, "34_M_Percent80.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(35, "35_M_Percent90.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(36, "36_M_Plaid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(37, "37_M_Shingle.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(38, "38_M_SmallCheckerBoard.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(39, "39_M_SmallConfetti.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(40, "40_M_SmallGrid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(41, "41_M_SolidDiamond.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(42, "42_M_Sphere.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(43, "43_M_Trellis.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(44, "44_M_Vertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(45, "45_M_Wave.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(46, "46_M_Weave.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(47, "47_M_WideDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(48, "48_M_WideUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(49, "49_M_ZigZag.png")
        '
        'BtnFillColor8
        '
        Me.BtnFillColor8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor8.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor8.Location = New System.Drawing.Point(6, 24)
        Me.BtnFillColor8.Name = "BtnFillColor8"
        Me.BtnFillColor8.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor8.TabIndex = 247
        Me.BtnFillColor8.UseVisualStyleBackColor = True
        '
        'CbxFillPattern8
        '
        Me.CbxFillPattern8.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern8.FormattingEnabled = True
        Me.CbxFillPattern8.Location = New System.Drawing.Point(35, 24)
        Me.CbxFillPattern8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern8.Name = "CbxFillPattern8"
        Me.CbxFillPattern8.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern8.TabIndex = 246
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(31, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(757, 273)
        Me.PictureBox1.TabIndex = 235
        Me.PictureBox1.TabStop = False
        '
        'BtnBorderColor8
        '
        Me.BtnBorderColor8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor8.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor8.Location = New System.Drawing.Point(6, 24)
        Me.BtnBorderColor8.Name = "BtnBorderColor8"
        Me.BtnBorderColor8.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor8.TabIndex = 298
        Me.BtnBorderColor8.TabStop = False
        Me.BtnBorderColor8.UseVisualStyleBackColor = True
        '
        'CbxBorderPattern8
        '
        Me.CbxBorderPattern8.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern8.FormattingEnabled = True
        Me.CbxBorderPattern8.Location = New System.Drawing.Point(37, 24)
        Me.CbxBorderPattern8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern8.Name = "CbxBorderPattern8"
        Me.CbxBorderPattern8.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern8.TabIndex = 297
        Me.CbxBorderPattern8.TabStop = False
        '
        'CbxBorderStyle8
        '
        Me.CbxBorderStyle8.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle8.FormattingEnabled = True
        Me.CbxBorderStyle8.Location = New System.Drawing.Point(87, 24)
        Me.CbxBorderStyle8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle8.Name = "CbxBorderStyle8"
        Me.CbxBorderStyle8.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle8.TabIndex = 299
        Me.CbxBorderStyle8.TabStop = False
        '
        'UpDownBorderWeight8
        '
        Me.UpDownBorderWeight8.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight8.DecimalPlaces = 2
        Me.UpDownBorderWeight8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight8.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight8.Location = New System.Drawing.Point(137, 24)
        Me.UpDownBorderWeight8.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight8.Name = "UpDownBorderWeight8"
        Me.UpDownBorderWeight8.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight8.TabIndex = 300
        Me.UpDownBorderWeight8.TabStop = False
        Me.UpDownBorderWeight8.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CheckOutline8
        '
        Me.CheckOutline8.AutoSize = True
        Me.CheckOutline8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline8.Location = New System.Drawing.Point(39, 26)
        Me.CheckOutline8.Name = "CheckOutline8"
        Me.CheckOutline8.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline8.TabIndex = 318
        Me.CheckOutline8.Text = "Outline switch"
        Me.CheckOutline8.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor1)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight1)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor2)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle1)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight2)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern1)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor3)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle2)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight3)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern2)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor4)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle3)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight4)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern3)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle4)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern4)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor5)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight5)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle5)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern5)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor6)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight6)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle6)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern6)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor7)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight7)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle7)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern7)
        Me.GroupBox2.Controls.Add(Me.BtnBorderColor8)
        Me.GroupBox2.Controls.Add(Me.UpDownBorderWeight8)
        Me.GroupBox2.Controls.Add(Me.CbxBorderStyle8)
        Me.GroupBox2.Controls.Add(Me.CbxBorderPattern8)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(30, 337)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(207, 283)
        Me.GroupBox2.TabIndex = 326
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Border:"
        '
        'BtnBorderColor1
        '
        Me.BtnBorderColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor1.Location = New System.Drawing.Point(6, 241)
        Me.BtnBorderColor1.Name = "BtnBorderColor1"
        Me.BtnBorderColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor1.TabIndex = 330
        Me.BtnBorderColor1.TabStop = False
        Me.BtnBorderColor1.UseVisualStyleBackColor = True
        '
        'UpDownBorderWeight1
        '
        Me.UpDownBorderWeight1.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight1.DecimalPlaces = 2
        Me.UpDownBorderWeight1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight1.Location = New System.Drawing.Point(137, 241)
        Me.UpDownBorderWeight1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight1.Name = "UpDownBorderWeight1"
        Me.UpDownBorderWeight1.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight1.TabIndex = 332
        Me.UpDownBorderWeight1.TabStop = False
        Me.UpDownBorderWeight1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'BtnBorderColor2
        '
        Me.BtnBorderColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor2.Location = New System.Drawing.Point(6, 210)
        Me.BtnBorderColor2.Name = "BtnBorderColor2"
        Me.BtnBorderColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor2.TabIndex = 330
        Me.BtnBorderColor2.TabStop = False
        Me.BtnBorderColor2.UseVisualStyleBackColor = True
        '
        'CbxBorderStyle1
        '
        Me.CbxBorderStyle1.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle1.FormattingEnabled = True
        Me.CbxBorderStyle1.Location = New System.Drawing.Point(87, 241)
        Me.CbxBorderStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle1.Name = "CbxBorderStyle1"
        Me.CbxBorderStyle1.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle1.TabIndex = 331
        Me.CbxBorderStyle1.TabStop = False
        '
        'UpDownBorderWeight2
        '
        Me.UpDownBorderWeight2.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight2.DecimalPlaces = 2
        Me.UpDownBorderWeight2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight2.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight2.Location = New System.Drawing.Point(137, 210)
        Me.UpDownBorderWeight2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight2.Name = "UpDownBorderWeight2"
        Me.UpDownBorderWeight2.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight2.TabIndex = 332
        Me.UpDownBorderWeight2.TabStop = False
        Me.UpDownBorderWeight2.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderPattern1
        '
        Me.CbxBorderPattern1.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern1.FormattingEnabled = True
        Me.CbxBorderPattern1.Location = New System.Drawing.Point(37, 241)
        Me.CbxBorderPattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern1.Name = "CbxBorderPattern1"
        Me.CbxBorderPattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern1.TabIndex = 329
        Me.CbxBorderPattern1.TabStop = False
        '
        'BtnBorderColor3
        '
        Me.BtnBorderColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor3.Location = New System.Drawing.Point(6, 179)
        Me.BtnBorderColor3.Name = "BtnBorderColor3"
        Me.BtnBorderColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor3.TabIndex = 330
        Me.BtnBorderColor3.TabStop = False
        Me.BtnBorderColor3.UseVisualStyleBackColor = True
        '
        'CbxBorderStyle2
        '
        Me.CbxBorderStyle2.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle2.FormattingEnabled = True
        Me.CbxBorderStyle2.Location = New System.Drawing.Point(87, 210)
        Me.CbxBorderStyle2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle2.Name = "CbxBorderStyle2"
        Me.CbxBorderStyle2.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle2.TabIndex = 331
        Me.CbxBorderStyle2.TabStop = False
        '
        'UpDownBorderWeight3
        '
        Me.UpDownBorderWeight3.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight3.DecimalPlaces = 2
        Me.UpDownBorderWeight3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight3.Location = New System.Drawing.Point(137, 179)
        Me.UpDownBorderWeight3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight3.Name = "UpDownBorderWeight3"
        Me.UpDownBorderWeight3.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight3.TabIndex = 332
        Me.UpDownBorderWeight3.TabStop = False
        Me.UpDownBorderWeight3.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderPattern2
        '
        Me.CbxBorderPattern2.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern2.FormattingEnabled = True
        Me.CbxBorderPattern2.Location = New System.Drawing.Point(37, 210)
        Me.CbxBorderPattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern2.Name = "CbxBorderPattern2"
        Me.CbxBorderPattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern2.TabIndex = 329
        Me.CbxBorderPattern2.TabStop = False
        '
        'BtnBorderColor4
        '
        Me.BtnBorderColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor4.Location = New System.Drawing.Point(6, 148)
        Me.BtnBorderColor4.Name = "BtnBorderColor4"
        Me.BtnBorderColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor4.TabIndex = 314
        Me.BtnBorderColor4.TabStop = False
        Me.BtnBorderColor4.UseVisualStyleBackColor = True
        '
        'CbxBorderStyle3
        '
        Me.CbxBorderStyle3.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle3.FormattingEnabled = True
        Me.CbxBorderStyle3.Location = New System.Drawing.Point(87, 179)
        Me.CbxBorderStyle3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle3.Name = "CbxBorderStyle3"
        Me.CbxBorderStyle3.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle3.TabIndex = 331
        Me.CbxBorderStyle3.TabStop = False
        '
        'UpDownBorderWeight4
        '
        Me.UpDownBorderWeight4.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight4.DecimalPlaces = 2
        Me.UpDownBorderWeight4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight4.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight4.Location = New System.Drawing.Point(137, 148)
        Me.UpDownBorderWeight4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight4.Name = "UpDownBorderWeight4"
        Me.UpDownBorderWeight4.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight4.TabIndex = 316
        Me.UpDownBorderWeight4.TabStop = False
        Me.UpDownBorderWeight4.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderPattern3
        '
        Me.CbxBorderPattern3.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern3.FormattingEnabled = True
        Me.CbxBorderPattern3.Location = New System.Drawing.Point(37, 179)
        Me.CbxBorderPattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern3.Name = "CbxBorderPattern3"
        Me.CbxBorderPattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern3.TabIndex = 329
        Me.CbxBorderPattern3.TabStop = False
        '
        'CbxBorderStyle4
        '
        Me.CbxBorderStyle4.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle4.FormattingEnabled = True
        Me.CbxBorderStyle4.Location = New System.Drawing.Point(87, 148)
        Me.CbxBorderStyle4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle4.Name = "CbxBorderStyle4"
        Me.CbxBorderStyle4.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle4.TabIndex = 315
        Me.CbxBorderStyle4.TabStop = False
        '
        'CbxBorderPattern4
        '
        Me.CbxBorderPattern4.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern4.FormattingEnabled = True
        Me.CbxBorderPattern4.Location = New System.Drawing.Point(37, 148)
        Me.CbxBorderPattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern4.Name = "CbxBorderPattern4"
        Me.CbxBorderPattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern4.TabIndex = 313
        Me.CbxBorderPattern4.TabStop = False
        '
        'BtnBorderColor5
        '
        Me.BtnBorderColor5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor5.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor5.Location = New System.Drawing.Point(6, 117)
        Me.BtnBorderColor5.Name = "BtnBorderColor5"
        Me.BtnBorderColor5.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor5.TabIndex = 310
        Me.BtnBorderColor5.TabStop = False
        Me.BtnBorderColor5.UseVisualStyleBackColor = True
        '
        'UpDownBorderWeight5
        '
        Me.UpDownBorderWeight5.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight5.DecimalPlaces = 2
        Me.UpDownBorderWeight5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight5.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight5.Location = New System.Drawing.Point(137, 117)
        Me.UpDownBorderWeight5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight5.Name = "UpDownBorderWeight5"
        Me.UpDownBorderWeight5.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight5.TabIndex = 312
        Me.UpDownBorderWeight5.TabStop = False
        Me.UpDownBorderWeight5.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderStyle5
        '
        Me.CbxBorderStyle5.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle5.FormattingEnabled = True
        Me.CbxBorderStyle5.Location = New System.Drawing.Point(87, 117)
        Me.CbxBorderStyle5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle5.Name = "CbxBorderStyle5"
        Me.CbxBorderStyle5.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle5.TabIndex = 311
        Me.CbxBorderStyle5.TabStop = False
        '
        'CbxBorderPattern5
        '
        Me.CbxBorderPattern5.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern5.FormattingEnabled = True
        Me.CbxBorderPattern5.Location = New System.Drawing.Point(37, 117)
        Me.CbxBorderPattern5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern5.Name = "CbxBorderPattern5"
        Me.CbxBorderPattern5.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern5.TabIndex = 309
        Me.CbxBorderPattern5.TabStop = False
        '
        'BtnBorderColor6
        '
        Me.BtnBorderColor6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor6.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor6.Location = New System.Drawing.Point(6, 86)
        Me.BtnBorderColor6.Name = "BtnBorderColor6"
        Me.BtnBorderColor6.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor6.TabIndex = 306
        Me.BtnBorderColor6.TabStop = False
        Me.BtnBorderColor6.UseVisualStyleBackColor = True
        '
        'UpDownBorderWeight6
        '
        Me.UpDownBorderWeight6.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight6.DecimalPlaces = 2
        Me.UpDownBorderWeight6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight6.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight6.Location = New System.Drawing.Point(137, 86)
        Me.UpDownBorderWeight6.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight6.Name = "UpDownBorderWeight6"
        Me.UpDownBorderWeight6.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight6.TabIndex = 308
        Me.UpDownBorderWeight6.TabStop = False
        Me.UpDownBorderWeight6.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderStyle6
        '
        Me.CbxBorderStyle6.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle6.FormattingEnabled = True
        Me.CbxBorderStyle6.Location = New System.Drawing.Point(87, 86)
        Me.CbxBorderStyle6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle6.Name = "CbxBorderStyle6"
        Me.CbxBorderStyle6.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle6.TabIndex = 307
        Me.CbxBorderStyle6.TabStop = False
        '
        'CbxBorderPattern6
        '
        Me.CbxBorderPattern6.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern6.FormattingEnabled = True
        Me.CbxBorderPattern6.Location = New System.Drawing.Point(37, 86)
        Me.CbxBorderPattern6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern6.Name = "CbxBorderPattern6"
        Me.CbxBorderPattern6.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern6.TabIndex = 305
        Me.CbxBorderPattern6.TabStop = False
        '
        'BtnBorderColor7
        '
        Me.BtnBorderColor7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColor7.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColor7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColor7.Location = New System.Drawing.Point(6, 55)
        Me.BtnBorderColor7.Name = "BtnBorderColor7"
        Me.BtnBorderColor7.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColor7.TabIndex = 302
        Me.BtnBorderColor7.TabStop = False
        Me.BtnBorderColor7.UseVisualStyleBackColor = True
        '
        'UpDownBorderWeight7
        '
        Me.UpDownBorderWeight7.BackColor = System.Drawing.Color.White
        Me.UpDownBorderWeight7.DecimalPlaces = 2
        Me.UpDownBorderWeight7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownBorderWeight7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownBorderWeight7.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownBorderWeight7.Location = New System.Drawing.Point(137, 55)
        Me.UpDownBorderWeight7.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownBorderWeight7.Name = "UpDownBorderWeight7"
        Me.UpDownBorderWeight7.Size = New System.Drawing.Size(60, 25)
        Me.UpDownBorderWeight7.TabIndex = 304
        Me.UpDownBorderWeight7.TabStop = False
        Me.UpDownBorderWeight7.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxBorderStyle7
        '
        Me.CbxBorderStyle7.BackColor = System.Drawing.Color.White
        Me.CbxBorderStyle7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderStyle7.FormattingEnabled = True
        Me.CbxBorderStyle7.Location = New System.Drawing.Point(87, 55)
        Me.CbxBorderStyle7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderStyle7.Name = "CbxBorderStyle7"
        Me.CbxBorderStyle7.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderStyle7.TabIndex = 303
        Me.CbxBorderStyle7.TabStop = False
        '
        'CbxBorderPattern7
        '
        Me.CbxBorderPattern7.BackColor = System.Drawing.Color.White
        Me.CbxBorderPattern7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBorderPattern7.FormattingEnabled = True
        Me.CbxBorderPattern7.Location = New System.Drawing.Point(37, 55)
        Me.CbxBorderPattern7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxBorderPattern7.Name = "CbxBorderPattern7"
        Me.CbxBorderPattern7.Size = New System.Drawing.Size(44, 25)
        Me.CbxBorderPattern7.TabIndex = 301
        Me.CbxBorderPattern7.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnFillColor1)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern1)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor2)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern2)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor3)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern3)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor4)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern4)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor5)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern5)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor6)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern6)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor7)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern7)
        Me.GroupBox3.Controls.Add(Me.BtnFillColor8)
        Me.GroupBox3.Controls.Add(Me.CbxFillPattern8)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(243, 337)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(87, 283)
        Me.GroupBox3.TabIndex = 327
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fill:"
        '
        'BtnFillColor1
        '
        Me.BtnFillColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor1.Location = New System.Drawing.Point(6, 241)
        Me.BtnFillColor1.Name = "BtnFillColor1"
        Me.BtnFillColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor1.TabIndex = 330
        Me.BtnFillColor1.UseVisualStyleBackColor = True
        '
        'CbxFillPattern1
        '
        Me.CbxFillPattern1.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern1.FormattingEnabled = True
        Me.CbxFillPattern1.Location = New System.Drawing.Point(35, 241)
        Me.CbxFillPattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern1.Name = "CbxFillPattern1"
        Me.CbxFillPattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern1.TabIndex = 329
        '
        'BtnFillColor2
        '
        Me.BtnFillColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor2.Location = New System.Drawing.Point(6, 210)
        Me.BtnFillColor2.Name = "BtnFillColor2"
        Me.BtnFillColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor2.TabIndex = 328
        Me.BtnFillColor2.UseVisualStyleBackColor = True
        '
        'CbxFillPattern2
        '
        Me.CbxFillPattern2.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern2.FormattingEnabled = True
        Me.CbxFillPattern2.Location = New System.Drawing.Point(35, 210)
        Me.CbxFillPattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern2.Name = "CbxFillPattern2"
        Me.CbxFillPattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern2.TabIndex = 327
        '
        'BtnFillColor3
        '
        Me.BtnFillColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor3.Location = New System.Drawing.Point(6, 179)
        Me.BtnFillColor3.Name = "BtnFillColor3"
        Me.BtnFillColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor3.TabIndex = 326
        Me.BtnFillColor3.UseVisualStyleBackColor = True
        '
        'CbxFillPattern3
        '
        Me.CbxFillPattern3.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern3.FormattingEnabled = True
        Me.CbxFillPattern3.Location = New System.Drawing.Point(35, 179)
        Me.CbxFillPattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern3.Name = "CbxFillPattern3"
        Me.CbxFillPattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern3.TabIndex = 325
        '
        'BtnFillColor4
        '
        Me.BtnFillColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor4.Location = New System.Drawing.Point(6, 148)
        Me.BtnFillColor4.Name = "BtnFillColor4"
        Me.BtnFillColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor4.TabIndex = 324
        Me.BtnFillColor4.UseVisualStyleBackColor = True
        '
        'CbxFillPattern4
        '
        Me.CbxFillPattern4.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern4.FormattingEnabled = True
        Me.CbxFillPattern4.Location = New System.Drawing.Point(35, 148)
        Me.CbxFillPattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern4.Name = "CbxFillPattern4"
        Me.CbxFillPattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern4.TabIndex = 323
        '
        'BtnFillColor5
        '
        Me.BtnFillColor5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor5.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor5.Location = New System.Drawing.Point(6, 117)
        Me.BtnFillColor5.Name = "BtnFillColor5"
        Me.BtnFillColor5.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor5.TabIndex = 322
        Me.BtnFillColor5.UseVisualStyleBackColor = True
        '
        'CbxFillPattern5
        '
        Me.CbxFillPattern5.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern5.FormattingEnabled = True
        Me.CbxFillPattern5.Location = New System.Drawing.Point(35, 117)
        Me.CbxFillPattern5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern5.Name = "CbxFillPattern5"
        Me.CbxFillPattern5.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern5.TabIndex = 321
        '
        'BtnFillColor6
        '
        Me.BtnFillColor6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor6.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor6.Location = New System.Drawing.Point(6, 86)
        Me.BtnFillColor6.Name = "BtnFillColor6"
        Me.BtnFillColor6.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor6.TabIndex = 320
        Me.BtnFillColor6.UseVisualStyleBackColor = True
        '
        'CbxFillPattern6
        '
        Me.CbxFillPattern6.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern6.FormattingEnabled = True
        Me.CbxFillPattern6.Location = New System.Drawing.Point(35, 86)
        Me.CbxFillPattern6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern6.Name = "CbxFillPattern6"
        Me.CbxFillPattern6.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern6.TabIndex = 319
        '
        'BtnFillColor7
        '
        Me.BtnFillColor7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor7.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor7.Location = New System.Drawing.Point(6, 55)
        Me.BtnFillColor7.Name = "BtnFillColor7"
        Me.BtnFillColor7.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor7.TabIndex = 249
        Me.BtnFillColor7.UseVisualStyleBackColor = True
        '
        'CbxFillPattern7
        '
        Me.CbxFillPattern7.BackColor = System.Drawing.Color.White
        Me.CbxFillPattern7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern7.FormattingEnabled = True
        Me.CbxFillPattern7.Location = New System.Drawing.Point(35, 55)
        Me.CbxFillPattern7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPattern7.Name = "CbxFillPattern7"
        Me.CbxFillPattern7.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern7.TabIndex = 248
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnFontColor1)
        Me.GroupBox4.Controls.Add(Me.CheckOutline1)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor2)
        Me.GroupBox4.Controls.Add(Me.CheckOutline2)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor3)
        Me.GroupBox4.Controls.Add(Me.CheckOutline3)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor4)
        Me.GroupBox4.Controls.Add(Me.CheckOutline4)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor5)
        Me.GroupBox4.Controls.Add(Me.CheckOutline5)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor6)
        Me.GroupBox4.Controls.Add(Me.CheckOutline6)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor7)
        Me.GroupBox4.Controls.Add(Me.CheckOutline7)
        Me.GroupBox4.Controls.Add(Me.BtnFontColor8)
        Me.GroupBox4.Controls.Add(Me.CheckOutline8)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(337, 337)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(170, 283)
        Me.GroupBox4.TabIndex = 328
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Font color and outline:"
        '
        'BtnFontColor1
        '
        Me.BtnFontColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor1.Location = New System.Drawing.Point(6, 241)
        Me.BtnFontColor1.Name = "BtnFontColor1"
        Me.BtnFontColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor1.TabIndex = 331
        Me.BtnFontColor1.UseVisualStyleBackColor = True
        '
        'CheckOutline1
        '
        Me.CheckOutline1.AutoSize = True
        Me.CheckOutline1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline1.Location = New System.Drawing.Point(39, 243)
        Me.CheckOutline1.Name = "CheckOutline1"
        Me.CheckOutline1.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline1.TabIndex = 332
        Me.CheckOutline1.Text = "Outline switch"
        Me.CheckOutline1.UseVisualStyleBackColor = True
        '
        'BtnFontColor2
        '
        Me.BtnFontColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor2.Location = New System.Drawing.Point(6, 210)
        Me.BtnFontColor2.Name = "BtnFontColor2"
        Me.BtnFontColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor2.TabIndex = 329
        Me.BtnFontColor2.UseVisualStyleBackColor = True
        '
        'CheckOutline2
        '
        Me.CheckOutline2.AutoSize = True
        Me.CheckOutline2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline2.Location = New System.Drawing.Point(39, 212)
        Me.CheckOutline2.Name = "CheckOutline2"
        Me.CheckOutline2.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline2.TabIndex = 330
        Me.CheckOutline2.Text = "Outline switch"
        Me.CheckOutline2.UseVisualStyleBackColor = True
        '
        'BtnFontColor3
        '
        Me.BtnFontColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor3.Location = New System.Drawing.Point(6, 179)
        Me.BtnFontColor3.Name = "BtnFontColor3"
        Me.BtnFontColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor3.TabIndex = 327
        Me.BtnFontColor3.UseVisualStyleBackColor = True
        '
        'CheckOutline3
        '
        Me.CheckOutline3.AutoSize = True
        Me.CheckOutline3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline3.Location = New System.Drawing.Point(39, 181)
        Me.CheckOutline3.Name = "CheckOutline3"
        Me.CheckOutline3.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline3.TabIndex = 328
        Me.CheckOutline3.Text = "Outline switch"
        Me.CheckOutline3.UseVisualStyleBackColor = True
        '
        'BtnFontColor4
        '
        Me.BtnFontColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor4.Location = New System.Drawing.Point(6, 148)
        Me.BtnFontColor4.Name = "BtnFontColor4"
        Me.BtnFontColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor4.TabIndex = 325
        Me.BtnFontColor4.UseVisualStyleBackColor = True
        '
        'CheckOutline4
        '
        Me.CheckOutline4.AutoSize = True
        Me.CheckOutline4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline4.Location = New System.Drawing.Point(39, 150)
        Me.CheckOutline4.Name = "CheckOutline4"
        Me.CheckOutline4.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline4.TabIndex = 326
        Me.CheckOutline4.Text = "Outline switch"
        Me.CheckOutline4.UseVisualStyleBackColor = True
        '
        'BtnFontColor5
        '
        Me.BtnFontColor5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor5.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor5.Location = New System.Drawing.Point(6, 117)
        Me.BtnFontColor5.Name = "BtnFontColor5"
        Me.BtnFontColor5.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor5.TabIndex = 323
        Me.BtnFontColor5.UseVisualStyleBackColor = True
        '
        'CheckOutline5
        '
        Me.CheckOutline5.AutoSize = True
        Me.CheckOutline5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline5.Location = New System.Drawing.Point(39, 119)
        Me.CheckOutline5.Name = "CheckOutline5"
        Me.CheckOutline5.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline5.TabIndex = 324
        Me.CheckOutline5.Text = "Outline switch"
        Me.CheckOutline5.UseVisualStyleBackColor = True
        '
        'BtnFontColor6
        '
        Me.BtnFontColor6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor6.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor6.Location = New System.Drawing.Point(6, 86)
        Me.BtnFontColor6.Name = "BtnFontColor6"
        Me.BtnFontColor6.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor6.TabIndex = 321
        Me.BtnFontColor6.UseVisualStyleBackColor = True
        '
        'CheckOutline6
        '
        Me.CheckOutline6.AutoSize = True
        Me.CheckOutline6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline6.Location = New System.Drawing.Point(39, 88)
        Me.CheckOutline6.Name = "CheckOutline6"
        Me.CheckOutline6.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline6.TabIndex = 322
        Me.CheckOutline6.Text = "Outline switch"
        Me.CheckOutline6.UseVisualStyleBackColor = True
        '
        'BtnFontColor7
        '
        Me.BtnFontColor7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor7.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor7.Location = New System.Drawing.Point(6, 55)
        Me.BtnFontColor7.Name = "BtnFontColor7"
        Me.BtnFontColor7.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor7.TabIndex = 319
        Me.BtnFontColor7.UseVisualStyleBackColor = True
        '
        'CheckOutline7
        '
        Me.CheckOutline7.AutoSize = True
        Me.CheckOutline7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline7.Location = New System.Drawing.Point(39, 57)
        Me.CheckOutline7.Name = "CheckOutline7"
        Me.CheckOutline7.Size = New System.Drawing.Size(107, 21)
        Me.CheckOutline7.TabIndex = 320
        Me.CheckOutline7.Text = "Outline switch"
        Me.CheckOutline7.UseVisualStyleBackColor = True
        '
        'BtnFontColor8
        '
        Me.BtnFontColor8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor8.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor8.Location = New System.Drawing.Point(6, 24)
        Me.BtnFontColor8.Name = "BtnFontColor8"
        Me.BtnFontColor8.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor8.TabIndex = 247
        Me.BtnFontColor8.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.BtnUndo)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(820, 50)
        Me.Panel1.TabIndex = 329
        '
        'BtnUndo
        '
        Me.BtnUndo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnUndo.FlatAppearance.BorderSize = 0
        Me.BtnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUndo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnUndo.Image = My.Resources.Resources.Undo_x64
        Me.BtnUndo.Location = New System.Drawing.Point(776, 10)
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.Size = New System.Drawing.Size(32, 32)
        Me.BtnUndo.TabIndex = 296
        Me.BtnUndo.TabStop = False
        Me.BtnUndo.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSave.FlatAppearance.BorderSize = 0
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSave.Image = My.Resources.Resources.Save_x64
        Me.BtnSave.Location = New System.Drawing.Point(738, 10)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(32, 32)
        Me.BtnSave.TabIndex = 295
        Me.BtnSave.TabStop = False
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Stacked_columnNew
        Me.PictureBox2.Location = New System.Drawing.Point(20, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 294
        Me.PictureBox2.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Location = New System.Drawing.Point(60, 10)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(198, 32)
        Me.LblTitle.TabIndex = 1
        Me.LblTitle.Text = "Stacked charts"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageListLinePatternScenarios
        '
        Me.ImageListLinePatternScenarios.ImageStream = CType(resources.GetObject("ImageListLinePatternScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLinePatternScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLinePatternScenarios.Images.SetKeyName(0, "0_Solid.png")
        Me.ImageListLinePatternScenarios.Images.SetKeyName(1, "1_Dot.png")
        Me.ImageListLinePatternScenarios.Images.SetKeyName(2, "2_Dash.png")
        Me.ImageListLinePatternScenarios.Images.SetKeyName(3, "3_Dash_dot.png")
        Me.ImageListLinePatternScenarios.Images.SetKeyName(4, "4_Dash_dot_dot.png")
        '
        'ImageListLineStyleScenarios
        '
        Me.ImageListLineStyleScenarios.ImageStream = CType(resources.GetObject("ImageListLineStyleScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLineStyleScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLineStyleScenarios.Images.SetKeyName(0, "0_Pojedyncza.png")
        Me.ImageListLineStyleScenarios.Images.SetKeyName(1, "1_Podwójna.png")
        Me.ImageListLineStyleScenarios.Images.SetKeyName(2, "2_GrubaCienka.png")
        Me.ImageListLineStyleScenarios.Images.SetKeyName(3, "3_CienkaGruba.png")
        Me.ImageListLineStyleScenarios.Images.SetKeyName(4, "4_CienkaGrubaCieka.png")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(820, 2)
        Me.Panel2.TabIndex = 330
        '
        'BtnLayerName8
        '
        Me.BtnLayerName8.FlatAppearance.BorderSize = 0
        Me.BtnLayerName8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName8.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName8.Location = New System.Drawing.Point(678, 361)
        Me.BtnLayerName8.Name = "BtnLayerName8"
        Me.BtnLayerName8.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName8.TabIndex = 334
        Me.BtnLayerName8.TabStop = False
        Me.BtnLayerName8.UseVisualStyleBackColor = True
        '
        'TxtLayerName8
        '
        Me.TxtLayerName8.BackColor = System.Drawing.Color.White
        Me.TxtLayerName8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName8.Location = New System.Drawing.Point(513, 360)
        Me.TxtLayerName8.Name = "TxtLayerName8"
        Me.TxtLayerName8.ReadOnly = True
        Me.TxtLayerName8.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName8.TabIndex = 333
        Me.TxtLayerName8.TabStop = False
        Me.TxtLayerName8.Text = "Sample layer name"
        '
        'BtnLayerName7
        '
        Me.BtnLayerName7.FlatAppearance.BorderSize = 0
        Me.BtnLayerName7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName7.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName7.Location = New System.Drawing.Point(678, 393)
        Me.BtnLayerName7.Name = "BtnLayerName7"
        Me.BtnLayerName7.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName7.TabIndex = 336
        Me.BtnLayerName7.TabStop = False
        Me.BtnLayerName7.UseVisualStyleBackColor = True
        '
        'TxtLayerName7
        '
        Me.TxtLayerName7.BackColor = System.Drawing.Color.White
        Me.TxtLayerName7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName7.Location = New System.Drawing.Point(513, 392)
        Me.TxtLayerName7.Name = "TxtLayerName7"
        Me.TxtLayerName7.ReadOnly = True
        Me.TxtLayerName7.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName7.TabIndex = 335
        Me.TxtLayerName7.TabStop = False
        Me.TxtLayerName7.Text = "Sample layer name"
        '
        'BtnLayerName6
        '
        Me.BtnLayerName6.FlatAppearance.BorderSize = 0
        Me.BtnLayerName6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName6.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName6.Location = New System.Drawing.Point(678, 425)
        Me.BtnLayerName6.Name = "BtnLayerName6"
        Me.BtnLayerName6.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName6.TabIndex = 338
        Me.BtnLayerName6.TabStop = False
        Me.BtnLayerName6.UseVisualStyleBackColor = True
        '
        'TxtLayerName6
        '
        Me.TxtLayerName6.BackColor = System.Drawing.Color.White
        Me.TxtLayerName6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName6.Location = New System.Drawing.Point(513, 424)
        Me.TxtLayerName6.Name = "TxtLayerName6"
        Me.TxtLayerName6.ReadOnly = True
        Me.TxtLayerName6.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName6.TabIndex = 337
        Me.TxtLayerName6.TabStop = False
        Me.TxtLayerName6.Text = "Sample layer name"
        '
        'BtnLayerName5
        '
        Me.BtnLayerName5.FlatAppearance.BorderSize = 0
        Me.BtnLayerName5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName5.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName5.Location = New System.Drawing.Point(678, 456)
        Me.BtnLayerName5.Name = "BtnLayerName5"
        Me.BtnLayerName5.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName5.TabIndex = 340
        Me.BtnLayerName5.TabStop = False
        Me.BtnLayerName5.UseVisualStyleBackColor = True
        '
        'TxtLayerName5
        '
        Me.TxtLayerName5.BackColor = System.Drawing.Color.White
        Me.TxtLayerName5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName5.Location = New System.Drawing.Point(513, 455)
        Me.TxtLayerName5.Name = "TxtLayerName5"
        Me.TxtLayerName5.ReadOnly = True
        Me.TxtLayerName5.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName5.TabIndex = 339
        Me.TxtLayerName5.TabStop = False
        Me.TxtLayerName5.Text = "Sample layer name"
        '
        'BtnLayerName4
        '
        Me.BtnLayerName4.FlatAppearance.BorderSize = 0
        Me.BtnLayerName4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName4.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName4.Location = New System.Drawing.Point(677, 486)
        Me.BtnLayerName4.Name = "BtnLayerName4"
        Me.BtnLayerName4.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName4.TabIndex = 342
        Me.BtnLayerName4.TabStop = False
        Me.BtnLayerName4.UseVisualStyleBackColor = True
        '
        'TxtLayerName4
        '
        Me.TxtLayerName4.BackColor = System.Drawing.Color.White
        Me.TxtLayerName4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName4.Location = New System.Drawing.Point(512, 485)
        Me.TxtLayerName4.Name = "TxtLayerName4"
        Me.TxtLayerName4.ReadOnly = True
        Me.TxtLayerName4.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName4.TabIndex = 341
        Me.TxtLayerName4.TabStop = False
        Me.TxtLayerName4.Text = "Sample layer name"
        '
        'BtnLayerName3
        '
        Me.BtnLayerName3.FlatAppearance.BorderSize = 0
        Me.BtnLayerName3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName3.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName3.Location = New System.Drawing.Point(678, 517)
        Me.BtnLayerName3.Name = "BtnLayerName3"
        Me.BtnLayerName3.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName3.TabIndex = 344
        Me.BtnLayerName3.TabStop = False
        Me.BtnLayerName3.UseVisualStyleBackColor = True
        '
        'TxtLayerName3
        '
        Me.TxtLayerName3.BackColor = System.Drawing.Color.White
        Me.TxtLayerName3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName3.Location = New System.Drawing.Point(513, 516)
        Me.TxtLayerName3.Name = "TxtLayerName3"
        Me.TxtLayerName3.ReadOnly = True
        Me.TxtLayerName3.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName3.TabIndex = 343
        Me.TxtLayerName3.TabStop = False
        Me.TxtLayerName3.Text = "Sample layer name"
        '
        'BtnLayerName2
        '
        Me.BtnLayerName2.FlatAppearance.BorderSize = 0
        Me.BtnLayerName2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName2.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName2.Location = New System.Drawing.Point(678, 548)
        Me.BtnLayerName2.Name = "BtnLayerName2"
        Me.BtnLayerName2.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName2.TabIndex = 346
        Me.BtnLayerName2.TabStop = False
        Me.BtnLayerName2.UseVisualStyleBackColor = True
        '
        'TxtLayerName2
        '
        Me.TxtLayerName2.BackColor = System.Drawing.Color.White
        Me.TxtLayerName2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName2.Location = New System.Drawing.Point(513, 547)
        Me.TxtLayerName2.Name = "TxtLayerName2"
        Me.TxtLayerName2.ReadOnly = True
        Me.TxtLayerName2.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName2.TabIndex = 345
        Me.TxtLayerName2.TabStop = False
        Me.TxtLayerName2.Text = "Sample layer name"
        '
        'BtnLayerName1
        '
        Me.BtnLayerName1.FlatAppearance.BorderSize = 0
        Me.BtnLayerName1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLayerName1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLayerName1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerName1.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnLayerName1.Location = New System.Drawing.Point(678, 579)
        Me.BtnLayerName1.Name = "BtnLayerName1"
        Me.BtnLayerName1.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerName1.TabIndex = 348
        Me.BtnLayerName1.TabStop = False
        Me.BtnLayerName1.UseVisualStyleBackColor = True
        '
        'TxtLayerName1
        '
        Me.TxtLayerName1.BackColor = System.Drawing.Color.White
        Me.TxtLayerName1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerName1.Location = New System.Drawing.Point(513, 578)
        Me.TxtLayerName1.Name = "TxtLayerName1"
        Me.TxtLayerName1.ReadOnly = True
        Me.TxtLayerName1.Size = New System.Drawing.Size(189, 25)
        Me.TxtLayerName1.TabIndex = 347
        Me.TxtLayerName1.TabStop = False
        Me.TxtLayerName1.Text = "Sample layer name"
        '
        'FrmChtStacked
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Controls.Add(Me.BtnLayerName1)
        Me.Controls.Add(Me.TxtLayerName1)
        Me.Controls.Add(Me.BtnLayerName2)
        Me.Controls.Add(Me.TxtLayerName2)
        Me.Controls.Add(Me.BtnLayerName3)
        Me.Controls.Add(Me.TxtLayerName3)
        Me.Controls.Add(Me.BtnLayerName4)
        Me.Controls.Add(Me.TxtLayerName4)
        Me.Controls.Add(Me.BtnLayerName5)
        Me.Controls.Add(Me.TxtLayerName5)
        Me.Controls.Add(Me.BtnLayerName6)
        Me.Controls.Add(Me.TxtLayerName6)
        Me.Controls.Add(Me.BtnLayerName7)
        Me.Controls.Add(Me.TxtLayerName7)
        Me.Controls.Add(Me.BtnLayerName8)
        Me.Controls.Add(Me.TxtLayerName8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtStacked"
        Me.Text = "FrmChtStacked"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.UpDownBorderWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownBorderWeight7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
