Partial Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtScenarios))
        Me.ImageListPatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.UpDownLineScenarios = New System.Windows.Forms.NumericUpDown()
        Me.CbxMarkerStyleScenarios = New System.Windows.Forms.ComboBox()
        Me.UpDownMarkerScenarios = New System.Windows.Forms.NumericUpDown()
        Me.BtnMarkerColorScenarios = New System.Windows.Forms.Button()
        Me.CbxMarkerPatternScenarios = New System.Windows.Forms.ComboBox()
        Me.CbxLineStyleScenarios = New System.Windows.Forms.ComboBox()
        Me.CbxLinePatternScenarios = New System.Windows.Forms.ComboBox()
        Me.LblMarkerScenarios = New System.Windows.Forms.Label()
        Me.ImageListLineStyleScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListLinePatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnLineColorScenarios = New System.Windows.Forms.Button()
        Me.LblLineScenarios = New System.Windows.Forms.Label()
        Me.ImageListMarkerStyleScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnFillColorScenarios = New System.Windows.Forms.Button()
        Me.CbxFillPatternScenarios = New System.Windows.Forms.ComboBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.LblFillScenarios = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.CbxScenarios = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblColumns = New System.Windows.Forms.GroupBox()
        Me.lblBorder = New System.Windows.Forms.Label()
        Me.BtnColumnLineColorScenarios = New System.Windows.Forms.Button()
        Me.CbxColumnLinePatternScenarios = New System.Windows.Forms.ComboBox()
        Me.CbxColumnLineStyleScenarios = New System.Windows.Forms.ComboBox()
        Me.UpDownColumnLineScenarios = New System.Windows.Forms.NumericUpDown()
        Me.PbChartColumnScenarios = New System.Windows.Forms.PictureBox()
        Me.LblLines = New System.Windows.Forms.GroupBox()
        Me.PbChartLineScenarios = New System.Windows.Forms.PictureBox()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.LblScenario = New System.Windows.Forms.Label()
        CType(Me.UpDownLineScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownMarkerScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblColumns.SuspendLayout()
        CType(Me.UpDownColumnLineScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbChartColumnScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblLines.SuspendLayout()
        CType(Me.PbChartLineScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(1, -2)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 210
        '
        'UpDownLineScenarios
        '
        Me.UpDownLineScenarios.BackColor = System.Drawing.Color.White
        Me.UpDownLineScenarios.DecimalPlaces = 2
        Me.UpDownLineScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLineScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownLineScenarios.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLineScenarios.Location = New System.Drawing.Point(195, 239)
        Me.UpDownLineScenarios.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLineScenarios.Name = "UpDownLineScenarios"
        Me.UpDownLineScenarios.Size = New System.Drawing.Size(60, 25)
        Me.UpDownLineScenarios.TabIndex = 209
        Me.UpDownLineScenarios.TabStop = False
        Me.UpDownLineScenarios.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxMarkerStyleScenarios
        '
        Me.CbxMarkerStyleScenarios.BackColor = System.Drawing.Color.White
        Me.CbxMarkerStyleScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerStyleScenarios.FormattingEnabled = True
        Me.CbxMarkerStyleScenarios.ItemHeight = 17
        Me.CbxMarkerStyleScenarios.Location = New System.Drawing.Point(145, 270)
        Me.CbxMarkerStyleScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerStyleScenarios.Name = "CbxMarkerStyleScenarios"
        Me.CbxMarkerStyleScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerStyleScenarios.TabIndex = 204
        Me.CbxMarkerStyleScenarios.TabStop = False
        '
        'UpDownMarkerScenarios
        '
        Me.UpDownMarkerScenarios.BackColor = System.Drawing.Color.White
        Me.UpDownMarkerScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownMarkerScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownMarkerScenarios.Location = New System.Drawing.Point(195, 270)
        Me.UpDownMarkerScenarios.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownMarkerScenarios.Name = "UpDownMarkerScenarios"
        Me.UpDownMarkerScenarios.Size = New System.Drawing.Size(60, 25)
        Me.UpDownMarkerScenarios.TabIndex = 203
        Me.UpDownMarkerScenarios.TabStop = False
        Me.UpDownMarkerScenarios.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BtnMarkerColorScenarios
        '
        Me.BtnMarkerColorScenarios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnMarkerColorScenarios.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnMarkerColorScenarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerColorScenarios.Location = New System.Drawing.Point(64, 270)
        Me.BtnMarkerColorScenarios.Name = "BtnMarkerColorScenarios"
        Me.BtnMarkerColorScenarios.Size = New System.Drawing.Size(25, 25)
        Me.BtnMarkerColorScenarios.TabIndex = 202
        Me.BtnMarkerColorScenarios.TabStop = False
        Me.BtnMarkerColorScenarios.UseVisualStyleBackColor = True
        '
        'CbxMarkerPatternScenarios
        '
        Me.CbxMarkerPatternScenarios.BackColor = System.Drawing.Color.White
        Me.CbxMarkerPatternScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerPatternScenarios.FormattingEnabled = True
        Me.CbxMarkerPatternScenarios.ItemHeight = 17
        Me.CbxMarkerPatternScenarios.Location = New System.Drawing.Point(95, 270)
        Me.CbxMarkerPatternScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerPatternScenarios.Name = "CbxMarkerPatternScenarios"
        Me.CbxMarkerPatternScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerPatternScenarios.TabIndex = 201
        Me.CbxMarkerPatternScenarios.TabStop = False
        '
        'CbxLineStyleScenarios
        '
        Me.CbxLineStyleScenarios.BackColor = System.Drawing.Color.White
        Me.CbxLineStyleScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyleScenarios.FormattingEnabled = True
        Me.CbxLineStyleScenarios.Location = New System.Drawing.Point(145, 239)
        Me.CbxLineStyleScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyleScenarios.Name = "CbxLineStyleScenarios"
        Me.CbxLineStyleScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxLineStyleScenarios.TabIndex = 200
        Me.CbxLineStyleScenarios.TabStop = False
        '
        'CbxLinePatternScenarios
        '
        Me.CbxLinePatternScenarios.BackColor = System.Drawing.Color.White
        Me.CbxLinePatternScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePatternScenarios.FormattingEnabled = True
        Me.CbxLinePatternScenarios.Location = New System.Drawing.Point(95, 239)
        Me.CbxLinePatternScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePatternScenarios.Name = "CbxLinePatternScenarios"
        Me.CbxLinePatternScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxLinePatternScenarios.TabIndex = 198
        Me.CbxLinePatternScenarios.TabStop = False
        '
        'LblMarkerScenarios
        '
        Me.LblMarkerScenarios.AutoSize = True
        Me.LblMarkerScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMarkerScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMarkerScenarios.Location = New System.Drawing.Point(9, 274)
        Me.LblMarkerScenarios.Name = "LblMarkerScenarios"
        Me.LblMarkerScenarios.Size = New System.Drawing.Size(53, 17)
        Me.LblMarkerScenarios.TabIndex = 197
        Me.LblMarkerScenarios.Text = "Marker:"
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
        'BtnLineColorScenarios
        '
        Me.BtnLineColorScenarios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnLineColorScenarios.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnLineColorScenarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineColorScenarios.Location = New System.Drawing.Point(64, 239)
        Me.BtnLineColorScenarios.Name = "BtnLineColorScenarios"
        Me.BtnLineColorScenarios.Size = New System.Drawing.Size(25, 25)
        Me.BtnLineColorScenarios.TabIndex = 199
        Me.BtnLineColorScenarios.TabStop = False
        Me.BtnLineColorScenarios.UseVisualStyleBackColor = True
        '
        'LblLineScenarios
        '
        Me.LblLineScenarios.AutoSize = True
        Me.LblLineScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLineScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblLineScenarios.Location = New System.Drawing.Point(9, 243)
        Me.LblLineScenarios.Name = "LblLineScenarios"
        Me.LblLineScenarios.Size = New System.Drawing.Size(34, 17)
        Me.LblLineScenarios.TabIndex = 196
        Me.LblLineScenarios.Text = "Line:"
        '
        'ImageListMarkerStyleScenarios
        '
        Me.ImageListMarkerStyleScenarios.ImageStream = CType(resources.GetObject("ImageListMarkerStyleScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMarkerStyleScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(0, "Kwadrat.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(1, "Koło.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(2, "Trójkąt.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(3, "Diament.png")
        '
        'BtnFillColorScenarios
        '
        Me.BtnFillColorScenarios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColorScenarios.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColorScenarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColorScenarios.Location = New System.Drawing.Point(62, 270)
        Me.BtnFillColorScenarios.Name = "BtnFillColorScenarios"
        Me.BtnFillColorScenarios.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColorScenarios.TabIndex = 194
        Me.BtnFillColorScenarios.TabStop = False
        Me.BtnFillColorScenarios.UseVisualStyleBackColor = True
        '
        'CbxFillPatternScenarios
        '
        Me.CbxFillPatternScenarios.BackColor = System.Drawing.Color.White
        Me.CbxFillPatternScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPatternScenarios.FormattingEnabled = True
        Me.CbxFillPatternScenarios.ItemHeight = 17
        Me.CbxFillPatternScenarios.Location = New System.Drawing.Point(93, 270)
        Me.CbxFillPatternScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxFillPatternScenarios.Name = "CbxFillPatternScenarios"
        Me.CbxFillPatternScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPatternScenarios.TabIndex = 193
        Me.CbxFillPatternScenarios.TabStop = False
        '
        'LblFillScenarios
        '
        Me.LblFillScenarios.AutoSize = True
        Me.LblFillScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFillScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFillScenarios.Location = New System.Drawing.Point(6, 274)
        Me.LblFillScenarios.Name = "LblFillScenarios"
        Me.LblFillScenarios.Size = New System.Drawing.Size(26, 17)
        Me.LblFillScenarios.TabIndex = 195
        Me.LblFillScenarios.Text = "Fill:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(820, 50)
        Me.Panel1.TabIndex = 293
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Visual32
        Me.PictureBox1.Location = New System.Drawing.Point(20, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 294
        Me.PictureBox1.TabStop = False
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
        Me.LblTitle.Text = "Standard charts"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbxScenarios
        '
        Me.CbxScenarios.BackColor = System.Drawing.Color.White
        Me.CbxScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxScenarios.FormattingEnabled = True
        Me.CbxScenarios.Location = New System.Drawing.Point(164, 61)
        Me.CbxScenarios.MaxDropDownItems = 5
        Me.CbxScenarios.Name = "CbxScenarios"
        Me.CbxScenarios.Size = New System.Drawing.Size(167, 25)
        Me.CbxScenarios.TabIndex = 302
        Me.CbxScenarios.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(820, 2)
        Me.Panel2.TabIndex = 294
        '
        'LblColumns
        '
        Me.LblColumns.Controls.Add(Me.lblBorder)
        Me.LblColumns.Controls.Add(Me.BtnColumnLineColorScenarios)
        Me.LblColumns.Controls.Add(Me.CbxColumnLinePatternScenarios)
        Me.LblColumns.Controls.Add(Me.CbxColumnLineStyleScenarios)
        Me.LblColumns.Controls.Add(Me.UpDownColumnLineScenarios)
        Me.LblColumns.Controls.Add(Me.PbChartColumnScenarios)
        Me.LblColumns.Controls.Add(Me.LblFillScenarios)
        Me.LblColumns.Controls.Add(Me.CbxFillPatternScenarios)
        Me.LblColumns.Controls.Add(Me.BtnFillColorScenarios)
        Me.LblColumns.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblColumns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblColumns.Location = New System.Drawing.Point(42, 110)
        Me.LblColumns.Name = "LblColumns"
        Me.LblColumns.Size = New System.Drawing.Size(320, 310)
        Me.LblColumns.TabIndex = 300
        Me.LblColumns.TabStop = False
        Me.LblColumns.Text = "Columns"
        '
        'lblBorder
        '
        Me.lblBorder.AutoSize = True
        Me.lblBorder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBorder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBorder.Location = New System.Drawing.Point(6, 243)
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Size = New System.Drawing.Size(51, 17)
        Me.lblBorder.TabIndex = 210
        Me.lblBorder.Text = "Border:"
        '
        'BtnColumnLineColorScenarios
        '
        Me.BtnColumnLineColorScenarios.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColumnLineColorScenarios.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColumnLineColorScenarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColumnLineColorScenarios.Location = New System.Drawing.Point(62, 238)
        Me.BtnColumnLineColorScenarios.Name = "BtnColumnLineColorScenarios"
        Me.BtnColumnLineColorScenarios.Size = New System.Drawing.Size(25, 25)
        Me.BtnColumnLineColorScenarios.TabIndex = 212
        Me.BtnColumnLineColorScenarios.TabStop = False
        Me.BtnColumnLineColorScenarios.UseVisualStyleBackColor = True
        '
        'CbxColumnLinePatternScenarios
        '
        Me.CbxColumnLinePatternScenarios.BackColor = System.Drawing.Color.White
        Me.CbxColumnLinePatternScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLinePatternScenarios.FormattingEnabled = True
        Me.CbxColumnLinePatternScenarios.Location = New System.Drawing.Point(93, 238)
        Me.CbxColumnLinePatternScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLinePatternScenarios.Name = "CbxColumnLinePatternScenarios"
        Me.CbxColumnLinePatternScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLinePatternScenarios.TabIndex = 211
        Me.CbxColumnLinePatternScenarios.TabStop = False
        '
        'CbxColumnLineStyleScenarios
        '
        Me.CbxColumnLineStyleScenarios.BackColor = System.Drawing.Color.White
        Me.CbxColumnLineStyleScenarios.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnLineStyleScenarios.FormattingEnabled = True
        Me.CbxColumnLineStyleScenarios.Location = New System.Drawing.Point(143, 238)
        Me.CbxColumnLineStyleScenarios.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxColumnLineStyleScenarios.Name = "CbxColumnLineStyleScenarios"
        Me.CbxColumnLineStyleScenarios.Size = New System.Drawing.Size(44, 25)
        Me.CbxColumnLineStyleScenarios.TabIndex = 213
        Me.CbxColumnLineStyleScenarios.TabStop = False
        '
        'UpDownColumnLineScenarios
        '
        Me.UpDownColumnLineScenarios.BackColor = System.Drawing.Color.White
        Me.UpDownColumnLineScenarios.DecimalPlaces = 2
        Me.UpDownColumnLineScenarios.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColumnLineScenarios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColumnLineScenarios.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColumnLineScenarios.Location = New System.Drawing.Point(193, 238)
        Me.UpDownColumnLineScenarios.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownColumnLineScenarios.Name = "UpDownColumnLineScenarios"
        Me.UpDownColumnLineScenarios.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColumnLineScenarios.TabIndex = 214
        Me.UpDownColumnLineScenarios.TabStop = False
        Me.UpDownColumnLineScenarios.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'PbChartColumnScenarios
        '
        Me.PbChartColumnScenarios.Location = New System.Drawing.Point(14, 22)
        Me.PbChartColumnScenarios.Name = "PbChartColumnScenarios"
        Me.PbChartColumnScenarios.Size = New System.Drawing.Size(240, 210)
        Me.PbChartColumnScenarios.TabIndex = 205
        Me.PbChartColumnScenarios.TabStop = False
        '
        'LblLines
        '
        Me.LblLines.Controls.Add(Me.PbChartLineScenarios)
        Me.LblLines.Controls.Add(Me.LblLineScenarios)
        Me.LblLines.Controls.Add(Me.BtnLineColorScenarios)
        Me.LblLines.Controls.Add(Me.LblMarkerScenarios)
        Me.LblLines.Controls.Add(Me.CbxLinePatternScenarios)
        Me.LblLines.Controls.Add(Me.CbxLineStyleScenarios)
        Me.LblLines.Controls.Add(Me.CbxMarkerPatternScenarios)
        Me.LblLines.Controls.Add(Me.BtnMarkerColorScenarios)
        Me.LblLines.Controls.Add(Me.UpDownMarkerScenarios)
        Me.LblLines.Controls.Add(Me.CbxMarkerStyleScenarios)
        Me.LblLines.Controls.Add(Me.UpDownLineScenarios)
        Me.LblLines.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLines.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblLines.Location = New System.Drawing.Point(378, 110)
        Me.LblLines.Name = "LblLines"
        Me.LblLines.Size = New System.Drawing.Size(320, 310)
        Me.LblLines.TabIndex = 301
        Me.LblLines.TabStop = False
        Me.LblLines.Text = "Lines"
        '
        'PbChartLineScenarios
        '
        Me.PbChartLineScenarios.Location = New System.Drawing.Point(12, 22)
        Me.PbChartLineScenarios.Name = "PbChartLineScenarios"
        Me.PbChartLineScenarios.Size = New System.Drawing.Size(240, 210)
        Me.PbChartLineScenarios.TabIndex = 206
        Me.PbChartLineScenarios.TabStop = False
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
        Me.BtnUndo.TabIndex = 292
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
        Me.BtnSave.TabIndex = 291
        Me.BtnSave.TabStop = False
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'LblScenario
        '
        Me.LblScenario.AutoSize = True
        Me.LblScenario.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario.Location = New System.Drawing.Point(39, 64)
        Me.LblScenario.Name = "LblScenario"
        Me.LblScenario.Size = New System.Drawing.Size(103, 17)
        Me.LblScenario.TabIndex = 307
        Me.LblScenario.Text = "Select scenario:"
        '
        'FrmChtScenarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Controls.Add(Me.LblScenario)
        Me.Controls.Add(Me.CbxScenarios)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.LblLines)
        Me.Controls.Add(Me.LblColumns)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtScenarios"
        Me.Text = "FrmChtScenarios"
        CType(Me.UpDownLineScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownMarkerScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblColumns.ResumeLayout(False)
        Me.LblColumns.PerformLayout()
        CType(Me.UpDownColumnLineScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbChartColumnScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblLines.ResumeLayout(False)
        Me.LblLines.PerformLayout()
        CType(Me.PbChartLineScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
