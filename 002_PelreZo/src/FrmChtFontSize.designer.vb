Partial Class FrmChtFontSize
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtFontSize))
        Me.ImageListPatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.ImageListLineStyleScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListLinePatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMarkerStyleScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PbChartColumnScenarios = New System.Windows.Forms.PictureBox()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GBoxFonts = New System.Windows.Forms.GroupBox()
        Me.BtnFontEditCAT = New System.Windows.Forms.Button()
        Me.BtnFontEditDL = New System.Windows.Forms.Button()
        Me.LblCAT = New System.Windows.Forms.Label()
        Me.LblDL = New System.Windows.Forms.Label()
        Me.TxtCATFontName = New System.Windows.Forms.TextBox()
        Me.BtnCATFontColor = New System.Windows.Forms.Button()
        Me.TxtDLFontName = New System.Windows.Forms.TextBox()
        Me.BtnDLFontColor = New System.Windows.Forms.Button()
        Me.CbxCATFontBold = New System.Windows.Forms.CheckBox()
        Me.CbxDLFontBold = New System.Windows.Forms.CheckBox()
        Me.CbxCATFontItalic = New System.Windows.Forms.CheckBox()
        Me.CbxDLFontItalic = New System.Windows.Forms.CheckBox()
        Me.CbxDLFontUnderline = New System.Windows.Forms.CheckBox()
        Me.CbxCATFontUnderline = New System.Windows.Forms.CheckBox()
        Me.CbxDLFontStrike = New System.Windows.Forms.CheckBox()
        Me.TxtDLFontSize = New System.Windows.Forms.TextBox()
        Me.CbxCATFontStrike = New System.Windows.Forms.CheckBox()
        Me.TxtCATFontSize = New System.Windows.Forms.TextBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.GBoxSize = New System.Windows.Forms.GroupBox()
        Me.LblDesc = New System.Windows.Forms.Label()
        Me.LblSize = New System.Windows.Forms.Label()
        Me.LblHeight = New System.Windows.Forms.Label()
        Me.UpDownChartSize = New System.Windows.Forms.NumericUpDown()
        Me.UpDownChartHeightWidth = New System.Windows.Forms.NumericUpDown()
        Me.CheckOutline = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnOutlineColor = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UpDownOutlineRadius = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbChartColumnScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxFonts.SuspendLayout()
        Me.GBoxSize.SuspendLayout()
        CType(Me.UpDownChartSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownChartHeightWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.UpDownOutlineRadius, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ImageListMarkerStyleScenarios
        '
        Me.ImageListMarkerStyleScenarios.ImageStream = CType(resources.GetObject("ImageListMarkerStyleScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMarkerStyleScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(0, "Kwadrat.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(1, "Koło.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(2, "Trójkąt.png")
        Me.ImageListMarkerStyleScenarios.Images.SetKeyName(3, "Diament.png")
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
        Me.PictureBox1.Image = Global.PelreZo.My.Resources.Resources.FontSizing32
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
        Me.LblTitle.Text = "Fonts and sizing"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'PbChartColumnScenarios
        '
        Me.PbChartColumnScenarios.Location = New System.Drawing.Point(276, 101)
        Me.PbChartColumnScenarios.Name = "PbChartColumnScenarios"
        Me.PbChartColumnScenarios.Size = New System.Drawing.Size(240, 210)
        Me.PbChartColumnScenarios.TabIndex = 205
        Me.PbChartColumnScenarios.TabStop = False
        '
        'BtnUndo
        '
        Me.BtnUndo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnUndo.FlatAppearance.BorderSize = 0
        Me.BtnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUndo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnUndo.Image = Global.PelreZo.My.Resources.Resources.Undo_x64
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
        Me.BtnSave.Image = Global.PelreZo.My.Resources.Resources.Save_x64
        Me.BtnSave.Location = New System.Drawing.Point(738, 10)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(32, 32)
        Me.BtnSave.TabIndex = 291
        Me.BtnSave.TabStop = False
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GBoxFonts
        '
        Me.GBoxFonts.Controls.Add(Me.BtnFontEditCAT)
        Me.GBoxFonts.Controls.Add(Me.BtnFontEditDL)
        Me.GBoxFonts.Controls.Add(Me.LblCAT)
        Me.GBoxFonts.Controls.Add(Me.LblDL)
        Me.GBoxFonts.Controls.Add(Me.TxtCATFontName)
        Me.GBoxFonts.Controls.Add(Me.BtnCATFontColor)
        Me.GBoxFonts.Controls.Add(Me.TxtDLFontName)
        Me.GBoxFonts.Controls.Add(Me.BtnDLFontColor)
        Me.GBoxFonts.Controls.Add(Me.CbxCATFontBold)
        Me.GBoxFonts.Controls.Add(Me.CbxDLFontBold)
        Me.GBoxFonts.Controls.Add(Me.CbxCATFontItalic)
        Me.GBoxFonts.Controls.Add(Me.CbxDLFontItalic)
        Me.GBoxFonts.Controls.Add(Me.CbxDLFontUnderline)
        Me.GBoxFonts.Controls.Add(Me.CbxCATFontUnderline)
        Me.GBoxFonts.Controls.Add(Me.CbxDLFontStrike)
        Me.GBoxFonts.Controls.Add(Me.TxtDLFontSize)
        Me.GBoxFonts.Controls.Add(Me.CbxCATFontStrike)
        Me.GBoxFonts.Controls.Add(Me.TxtCATFontSize)
        Me.GBoxFonts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxFonts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxFonts.Location = New System.Drawing.Point(42, 334)
        Me.GBoxFonts.Name = "GBoxFonts"
        Me.GBoxFonts.Size = New System.Drawing.Size(510, 102)
        Me.GBoxFonts.TabIndex = 305
        Me.GBoxFonts.TabStop = False
        Me.GBoxFonts.Text = "Labels fonts"
        '
        'BtnFontEditCAT
        '
        Me.BtnFontEditCAT.FlatAppearance.BorderSize = 0
        Me.BtnFontEditCAT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEditCAT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEditCAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEditCAT.Image = Global.PelreZo.My.Resources.Resources.EditPencil_16px
        Me.BtnFontEditCAT.Location = New System.Drawing.Point(305, 62)
        Me.BtnFontEditCAT.Name = "BtnFontEditCAT"
        Me.BtnFontEditCAT.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEditCAT.TabIndex = 317
        Me.BtnFontEditCAT.TabStop = False
        Me.BtnFontEditCAT.UseVisualStyleBackColor = True
        '
        'BtnFontEditDL
        '
        Me.BtnFontEditDL.FlatAppearance.BorderSize = 0
        Me.BtnFontEditDL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEditDL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEditDL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEditDL.Image = Global.PelreZo.My.Resources.Resources.EditPencil_16px
        Me.BtnFontEditDL.Location = New System.Drawing.Point(305, 32)
        Me.BtnFontEditDL.Name = "BtnFontEditDL"
        Me.BtnFontEditDL.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEditDL.TabIndex = 316
        Me.BtnFontEditDL.TabStop = False
        Me.BtnFontEditDL.UseVisualStyleBackColor = True
        '
        'LblCAT
        '
        Me.LblCAT.AutoSize = True
        Me.LblCAT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCAT.Location = New System.Drawing.Point(6, 64)
        Me.LblCAT.Name = "LblCAT"
        Me.LblCAT.Size = New System.Drawing.Size(102, 17)
        Me.LblCAT.TabIndex = 238
        Me.LblCAT.Text = "Category labels:"
        '
        'LblDL
        '
        Me.LblDL.AutoSize = True
        Me.LblDL.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDL.Location = New System.Drawing.Point(6, 35)
        Me.LblDL.Name = "LblDL"
        Me.LblDL.Size = New System.Drawing.Size(76, 17)
        Me.LblDL.TabIndex = 237
        Me.LblDL.Text = "Data labels:"
        '
        'TxtCATFontName
        '
        Me.TxtCATFontName.BackColor = System.Drawing.Color.White
        Me.TxtCATFontName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCATFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCATFontName.Location = New System.Drawing.Point(140, 61)
        Me.TxtCATFontName.Name = "TxtCATFontName"
        Me.TxtCATFontName.ReadOnly = True
        Me.TxtCATFontName.Size = New System.Drawing.Size(189, 25)
        Me.TxtCATFontName.TabIndex = 216
        Me.TxtCATFontName.TabStop = False
        Me.TxtCATFontName.Text = "Arial"
        '
        'BtnCATFontColor
        '
        Me.BtnCATFontColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnCATFontColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnCATFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCATFontColor.Location = New System.Drawing.Point(111, 61)
        Me.BtnCATFontColor.Name = "BtnCATFontColor"
        Me.BtnCATFontColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnCATFontColor.TabIndex = 217
        Me.BtnCATFontColor.TabStop = False
        Me.BtnCATFontColor.UseVisualStyleBackColor = True
        '
        'TxtDLFontName
        '
        Me.TxtDLFontName.BackColor = System.Drawing.Color.White
        Me.TxtDLFontName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDLFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtDLFontName.Location = New System.Drawing.Point(140, 31)
        Me.TxtDLFontName.Name = "TxtDLFontName"
        Me.TxtDLFontName.ReadOnly = True
        Me.TxtDLFontName.Size = New System.Drawing.Size(189, 25)
        Me.TxtDLFontName.TabIndex = 216
        Me.TxtDLFontName.TabStop = False
        Me.TxtDLFontName.Text = "Arial"
        '
        'BtnDLFontColor
        '
        Me.BtnDLFontColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnDLFontColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnDLFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDLFontColor.Location = New System.Drawing.Point(111, 31)
        Me.BtnDLFontColor.Name = "BtnDLFontColor"
        Me.BtnDLFontColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnDLFontColor.TabIndex = 217
        Me.BtnDLFontColor.TabStop = False
        Me.BtnDLFontColor.UseVisualStyleBackColor = True
        '
        'CbxCATFontBold
        '
        Me.CbxCATFontBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCATFontBold.AutoCheck = False
        Me.CbxCATFontBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontBold.FlatAppearance.BorderSize = 0
        Me.CbxCATFontBold.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCATFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCATFontBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCATFontBold.ForeColor = System.Drawing.Color.White
        Me.CbxCATFontBold.Location = New System.Drawing.Point(393, 61)
        Me.CbxCATFontBold.Name = "CbxCATFontBold"
        Me.CbxCATFontBold.Size = New System.Drawing.Size(25, 25)
        Me.CbxCATFontBold.TabIndex = 218
        Me.CbxCATFontBold.TabStop = False
        Me.CbxCATFontBold.Text = "B"
        Me.CbxCATFontBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCATFontBold.UseVisualStyleBackColor = False
        '
        'CbxDLFontBold
        '
        Me.CbxDLFontBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxDLFontBold.AutoCheck = False
        Me.CbxDLFontBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontBold.FlatAppearance.BorderSize = 0
        Me.CbxDLFontBold.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxDLFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxDLFontBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDLFontBold.ForeColor = System.Drawing.Color.White
        Me.CbxDLFontBold.Location = New System.Drawing.Point(393, 31)
        Me.CbxDLFontBold.Name = "CbxDLFontBold"
        Me.CbxDLFontBold.Size = New System.Drawing.Size(25, 25)
        Me.CbxDLFontBold.TabIndex = 218
        Me.CbxDLFontBold.TabStop = False
        Me.CbxDLFontBold.Text = "B"
        Me.CbxDLFontBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxDLFontBold.UseVisualStyleBackColor = False
        '
        'CbxCATFontItalic
        '
        Me.CbxCATFontItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCATFontItalic.AutoCheck = False
        Me.CbxCATFontItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontItalic.FlatAppearance.BorderSize = 0
        Me.CbxCATFontItalic.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCATFontItalic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontItalic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCATFontItalic.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCATFontItalic.ForeColor = System.Drawing.Color.White
        Me.CbxCATFontItalic.Location = New System.Drawing.Point(421, 61)
        Me.CbxCATFontItalic.Name = "CbxCATFontItalic"
        Me.CbxCATFontItalic.Size = New System.Drawing.Size(25, 25)
        Me.CbxCATFontItalic.TabIndex = 219
        Me.CbxCATFontItalic.TabStop = False
        Me.CbxCATFontItalic.Text = "I"
        Me.CbxCATFontItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCATFontItalic.UseVisualStyleBackColor = False
        '
        'CbxDLFontItalic
        '
        Me.CbxDLFontItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxDLFontItalic.AutoCheck = False
        Me.CbxDLFontItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontItalic.FlatAppearance.BorderSize = 0
        Me.CbxDLFontItalic.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxDLFontItalic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontItalic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxDLFontItalic.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDLFontItalic.ForeColor = System.Drawing.Color.White
        Me.CbxDLFontItalic.Location = New System.Drawing.Point(421, 31)
        Me.CbxDLFontItalic.Name = "CbxDLFontItalic"
        Me.CbxDLFontItalic.Size = New System.Drawing.Size(25, 25)
        Me.CbxDLFontItalic.TabIndex = 219
        Me.CbxDLFontItalic.TabStop = False
        Me.CbxDLFontItalic.Text = "I"
        Me.CbxDLFontItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxDLFontItalic.UseVisualStyleBackColor = False
        '
        'CbxDLFontUnderline
        '
        Me.CbxDLFontUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxDLFontUnderline.AutoCheck = False
        Me.CbxDLFontUnderline.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontUnderline.FlatAppearance.BorderSize = 0
        Me.CbxDLFontUnderline.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxDLFontUnderline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontUnderline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxDLFontUnderline.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDLFontUnderline.ForeColor = System.Drawing.Color.White
        Me.CbxDLFontUnderline.Location = New System.Drawing.Point(449, 31)
        Me.CbxDLFontUnderline.Name = "CbxDLFontUnderline"
        Me.CbxDLFontUnderline.Size = New System.Drawing.Size(25, 25)
        Me.CbxDLFontUnderline.TabIndex = 220
        Me.CbxDLFontUnderline.TabStop = False
        Me.CbxDLFontUnderline.Text = "U"
        Me.CbxDLFontUnderline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxDLFontUnderline.UseVisualStyleBackColor = False
        '
        'CbxCATFontUnderline
        '
        Me.CbxCATFontUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCATFontUnderline.AutoCheck = False
        Me.CbxCATFontUnderline.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontUnderline.FlatAppearance.BorderSize = 0
        Me.CbxCATFontUnderline.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCATFontUnderline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontUnderline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCATFontUnderline.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCATFontUnderline.ForeColor = System.Drawing.Color.White
        Me.CbxCATFontUnderline.Location = New System.Drawing.Point(449, 61)
        Me.CbxCATFontUnderline.Name = "CbxCATFontUnderline"
        Me.CbxCATFontUnderline.Size = New System.Drawing.Size(25, 25)
        Me.CbxCATFontUnderline.TabIndex = 220
        Me.CbxCATFontUnderline.TabStop = False
        Me.CbxCATFontUnderline.Text = "U"
        Me.CbxCATFontUnderline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCATFontUnderline.UseVisualStyleBackColor = False
        '
        'CbxDLFontStrike
        '
        Me.CbxDLFontStrike.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxDLFontStrike.AutoCheck = False
        Me.CbxDLFontStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontStrike.FlatAppearance.BorderSize = 0
        Me.CbxDLFontStrike.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxDLFontStrike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontStrike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxDLFontStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxDLFontStrike.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDLFontStrike.ForeColor = System.Drawing.Color.White
        Me.CbxDLFontStrike.Location = New System.Drawing.Point(477, 31)
        Me.CbxDLFontStrike.Name = "CbxDLFontStrike"
        Me.CbxDLFontStrike.Size = New System.Drawing.Size(25, 25)
        Me.CbxDLFontStrike.TabIndex = 221
        Me.CbxDLFontStrike.TabStop = False
        Me.CbxDLFontStrike.Text = "S"
        Me.CbxDLFontStrike.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxDLFontStrike.UseVisualStyleBackColor = False
        '
        'TxtDLFontSize
        '
        Me.TxtDLFontSize.BackColor = System.Drawing.Color.White
        Me.TxtDLFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDLFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtDLFontSize.Location = New System.Drawing.Point(335, 31)
        Me.TxtDLFontSize.Name = "TxtDLFontSize"
        Me.TxtDLFontSize.ReadOnly = True
        Me.TxtDLFontSize.Size = New System.Drawing.Size(52, 25)
        Me.TxtDLFontSize.TabIndex = 236
        Me.TxtDLFontSize.TabStop = False
        Me.TxtDLFontSize.Text = "10"
        '
        'CbxCATFontStrike
        '
        Me.CbxCATFontStrike.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCATFontStrike.AutoCheck = False
        Me.CbxCATFontStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontStrike.FlatAppearance.BorderSize = 0
        Me.CbxCATFontStrike.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCATFontStrike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontStrike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCATFontStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCATFontStrike.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCATFontStrike.ForeColor = System.Drawing.Color.White
        Me.CbxCATFontStrike.Location = New System.Drawing.Point(477, 61)
        Me.CbxCATFontStrike.Name = "CbxCATFontStrike"
        Me.CbxCATFontStrike.Size = New System.Drawing.Size(25, 25)
        Me.CbxCATFontStrike.TabIndex = 221
        Me.CbxCATFontStrike.TabStop = False
        Me.CbxCATFontStrike.Text = "S"
        Me.CbxCATFontStrike.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCATFontStrike.UseVisualStyleBackColor = False
        '
        'TxtCATFontSize
        '
        Me.TxtCATFontSize.BackColor = System.Drawing.Color.White
        Me.TxtCATFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCATFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCATFontSize.Location = New System.Drawing.Point(335, 61)
        Me.TxtCATFontSize.Name = "TxtCATFontSize"
        Me.TxtCATFontSize.ReadOnly = True
        Me.TxtCATFontSize.Size = New System.Drawing.Size(52, 25)
        Me.TxtCATFontSize.TabIndex = 236
        Me.TxtCATFontSize.TabStop = False
        Me.TxtCATFontSize.Text = "10"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'GBoxSize
        '
        Me.GBoxSize.Controls.Add(Me.LblDesc)
        Me.GBoxSize.Controls.Add(Me.LblSize)
        Me.GBoxSize.Controls.Add(Me.LblHeight)
        Me.GBoxSize.Controls.Add(Me.UpDownChartSize)
        Me.GBoxSize.Controls.Add(Me.UpDownChartHeightWidth)
        Me.GBoxSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxSize.Location = New System.Drawing.Point(42, 442)
        Me.GBoxSize.Name = "GBoxSize"
        Me.GBoxSize.Size = New System.Drawing.Size(510, 102)
        Me.GBoxSize.TabIndex = 306
        Me.GBoxSize.TabStop = False
        Me.GBoxSize.Text = "Charts sizing"
        '
        'LblDesc
        '
        Me.LblDesc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDesc.Location = New System.Drawing.Point(214, 23)
        Me.LblDesc.Name = "LblDesc"
        Me.LblDesc.Size = New System.Drawing.Size(290, 40)
        Me.LblDesc.TabIndex = 310
        Me.LblDesc.Text = "*Height for timeline charts (i.e. Column chart)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*Width for structure charts (i.e. B" &
    "ar chart)."
        '
        'LblSize
        '
        Me.LblSize.AutoSize = True
        Me.LblSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSize.Location = New System.Drawing.Point(9, 61)
        Me.LblSize.Name = "LblSize"
        Me.LblSize.Size = New System.Drawing.Size(121, 17)
        Me.LblSize.TabIndex = 309
        Me.LblSize.Text = "Chart size (in units):"
        '
        'LblHeight
        '
        Me.LblHeight.AutoSize = True
        Me.LblHeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblHeight.Location = New System.Drawing.Point(9, 30)
        Me.LblHeight.Name = "LblHeight"
        Me.LblHeight.Size = New System.Drawing.Size(123, 17)
        Me.LblHeight.TabIndex = 308
        Me.LblHeight.Text = "Chart height/width*:"
        '
        'UpDownChartSize
        '
        Me.UpDownChartSize.BackColor = System.Drawing.Color.White
        Me.UpDownChartSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownChartSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownChartSize.Location = New System.Drawing.Point(136, 57)
        Me.UpDownChartSize.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.UpDownChartSize.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownChartSize.Name = "UpDownChartSize"
        Me.UpDownChartSize.Size = New System.Drawing.Size(60, 25)
        Me.UpDownChartSize.TabIndex = 307
        Me.UpDownChartSize.TabStop = False
        Me.UpDownChartSize.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'UpDownChartHeightWidth
        '
        Me.UpDownChartHeightWidth.BackColor = System.Drawing.Color.White
        Me.UpDownChartHeightWidth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownChartHeightWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownChartHeightWidth.Location = New System.Drawing.Point(136, 26)
        Me.UpDownChartHeightWidth.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownChartHeightWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownChartHeightWidth.Name = "UpDownChartHeightWidth"
        Me.UpDownChartHeightWidth.Size = New System.Drawing.Size(60, 25)
        Me.UpDownChartHeightWidth.TabIndex = 210
        Me.UpDownChartHeightWidth.TabStop = False
        Me.UpDownChartHeightWidth.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'CheckOutline
        '
        Me.CheckOutline.AutoSize = True
        Me.CheckOutline.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckOutline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckOutline.Location = New System.Drawing.Point(14, 24)
        Me.CheckOutline.Name = "CheckOutline"
        Me.CheckOutline.Size = New System.Drawing.Size(93, 21)
        Me.CheckOutline.TabIndex = 318
        Me.CheckOutline.Text = "Turn on/off"
        Me.CheckOutline.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.BtnOutlineColor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.UpDownOutlineRadius)
        Me.GroupBox1.Controls.Add(Me.CheckOutline)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(558, 334)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 210)
        Me.GroupBox1.TabIndex = 319
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data labels outline"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(11, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 321
        Me.Label2.Text = "Color:"
        '
        'BtnOutlineColor
        '
        Me.BtnOutlineColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnOutlineColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnOutlineColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOutlineColor.Location = New System.Drawing.Point(63, 80)
        Me.BtnOutlineColor.Name = "BtnOutlineColor"
        Me.BtnOutlineColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnOutlineColor.TabIndex = 320
        Me.BtnOutlineColor.TabStop = False
        Me.BtnOutlineColor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 17)
        Me.Label1.TabIndex = 319
        Me.Label1.Text = "Radius:"
        '
        'UpDownOutlineRadius
        '
        Me.UpDownOutlineRadius.BackColor = System.Drawing.Color.White
        Me.UpDownOutlineRadius.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownOutlineRadius.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownOutlineRadius.Location = New System.Drawing.Point(63, 51)
        Me.UpDownOutlineRadius.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownOutlineRadius.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownOutlineRadius.Name = "UpDownOutlineRadius"
        Me.UpDownOutlineRadius.Size = New System.Drawing.Size(60, 25)
        Me.UpDownOutlineRadius.TabIndex = 307
        Me.UpDownOutlineRadius.TabStop = False
        Me.UpDownOutlineRadius.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(48, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(355, 22)
        Me.Label3.TabIndex = 328
        Me.Label3.Text = "These settings are common for all chart types"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmChtFontSize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PbChartColumnScenarios)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GBoxSize)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.GBoxFonts)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtFontSize"
        Me.Text = "FrmChtFontSize"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbChartColumnScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxFonts.ResumeLayout(False)
        Me.GBoxFonts.PerformLayout()
        Me.GBoxSize.ResumeLayout(False)
        Me.GBoxSize.PerformLayout()
        CType(Me.UpDownChartSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownChartHeightWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.UpDownOutlineRadius, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
