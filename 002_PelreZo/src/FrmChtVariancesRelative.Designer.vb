Partial Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtVariancesRelative))
        Me.CbxMarkerStyle2 = New System.Windows.Forms.ComboBox()
        Me.UpDownMarker3 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownAxis3 = New System.Windows.Forms.NumericUpDown()
        Me.CbxAxisLineStyle3 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor3 = New System.Windows.Forms.Button()
        Me.CbxAxisLinePattern3 = New System.Windows.Forms.ComboBox()
        Me.CbxMarkerStyle3 = New System.Windows.Forms.ComboBox()
        Me.BtnMarkerColor3 = New System.Windows.Forms.Button()
        Me.CbxMarkerPattern3 = New System.Windows.Forms.ComboBox()
        Me.UpDownMarker4 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownAxis4 = New System.Windows.Forms.NumericUpDown()
        Me.CbxAxisLineStyle4 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor4 = New System.Windows.Forms.Button()
        Me.CbxAxisLinePattern4 = New System.Windows.Forms.ComboBox()
        Me.CbxMarkerStyle4 = New System.Windows.Forms.ComboBox()
        Me.BtnMarkerColor4 = New System.Windows.Forms.Button()
        Me.CbxMarkerPattern4 = New System.Windows.Forms.ComboBox()
        Me.LblMarker = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ImageListLinePattern = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListLineStyle = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMarkerPatterns = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMarkerStyles = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnMarkerColor2 = New System.Windows.Forms.Button()
        Me.UpDownMarker2 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownAxis2 = New System.Windows.Forms.NumericUpDown()
        Me.CbxAxisLineStyle2 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor2 = New System.Windows.Forms.Button()
        Me.CbxAxisLinePattern2 = New System.Windows.Forms.ComboBox()
        Me.CbxMarkerPattern2 = New System.Windows.Forms.ComboBox()
        Me.UpDownMarker1 = New System.Windows.Forms.NumericUpDown()
        Me.UpDownAxis1 = New System.Windows.Forms.NumericUpDown()
        Me.CbxAxisLineStyle1 = New System.Windows.Forms.ComboBox()
        Me.BtnAxisColor1 = New System.Windows.Forms.Button()
        Me.CbxAxisLinePattern1 = New System.Windows.Forms.ComboBox()
        Me.CbxMarkerStyle1 = New System.Windows.Forms.ComboBox()
        Me.BtnMarkerColor1 = New System.Windows.Forms.Button()
        Me.CbxMarkerPattern1 = New System.Windows.Forms.ComboBox()
        Me.CbxLineStyle1 = New System.Windows.Forms.ComboBox()
        Me.CbxLinePattern1 = New System.Windows.Forms.ComboBox()
        Me.LblNegative = New System.Windows.Forms.Label()
        Me.LblPositive = New System.Windows.Forms.Label()
        Me.BtnFillNegative = New System.Windows.Forms.Button()
        Me.BtnFillPositive = New System.Windows.Forms.Button()
        Me.PbScenario3 = New System.Windows.Forms.PictureBox()
        Me.PbScenario2 = New System.Windows.Forms.PictureBox()
        Me.PbScenario1 = New System.Windows.Forms.PictureBox()
        Me.PbScenario4 = New System.Windows.Forms.PictureBox()
        Me.LblAxis = New System.Windows.Forms.Label()
        Me.LblScenario1 = New System.Windows.Forms.GroupBox()
        Me.UpDownLine1 = New System.Windows.Forms.NumericUpDown()
        Me.LblScenario2 = New System.Windows.Forms.GroupBox()
        Me.LblScenario3 = New System.Windows.Forms.GroupBox()
        Me.LblScenario4 = New System.Windows.Forms.GroupBox()
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.LblNeutral = New System.Windows.Forms.Label()
        Me.BtnFillNeutral = New System.Windows.Forms.Button()
        CType(Me.UpDownMarker3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAxis3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownMarker4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAxis4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownMarker2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAxis2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownMarker1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAxis1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbScenario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbScenario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbScenario1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbScenario4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario1.SuspendLayout()
        CType(Me.UpDownLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblScenario2.SuspendLayout()
        Me.LblScenario3.SuspendLayout()
        Me.LblScenario4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxMarkerStyle2
        '
        Me.CbxMarkerStyle2.BackColor = System.Drawing.Color.White
        Me.CbxMarkerStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerStyle2.FormattingEnabled = True
        Me.CbxMarkerStyle2.ItemHeight = 17
        Me.CbxMarkerStyle2.Location = New System.Drawing.Point(74, 179)
        Me.CbxMarkerStyle2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerStyle2.Name = "CbxMarkerStyle2"
        Me.CbxMarkerStyle2.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerStyle2.TabIndex = 126
        Me.CbxMarkerStyle2.TabStop = False
        '
        'UpDownMarker3
        '
        Me.UpDownMarker3.BackColor = System.Drawing.Color.White
        Me.UpDownMarker3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownMarker3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownMarker3.Location = New System.Drawing.Point(119, 179)
        Me.UpDownMarker3.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownMarker3.Name = "UpDownMarker3"
        Me.UpDownMarker3.Size = New System.Drawing.Size(48, 25)
        Me.UpDownMarker3.TabIndex = 230
        Me.UpDownMarker3.TabStop = False
        Me.UpDownMarker3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpDownAxis3
        '
        Me.UpDownAxis3.BackColor = System.Drawing.Color.White
        Me.UpDownAxis3.DecimalPlaces = 2
        Me.UpDownAxis3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownAxis3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownAxis3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownAxis3.Location = New System.Drawing.Point(119, 208)
        Me.UpDownAxis3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownAxis3.Name = "UpDownAxis3"
        Me.UpDownAxis3.Size = New System.Drawing.Size(48, 25)
        Me.UpDownAxis3.TabIndex = 228
        Me.UpDownAxis3.TabStop = False
        Me.UpDownAxis3.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxAxisLineStyle3
        '
        Me.CbxAxisLineStyle3.BackColor = System.Drawing.Color.White
        Me.CbxAxisLineStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLineStyle3.FormattingEnabled = True
        Me.CbxAxisLineStyle3.Location = New System.Drawing.Point(74, 208)
        Me.CbxAxisLineStyle3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLineStyle3.Name = "CbxAxisLineStyle3"
        Me.CbxAxisLineStyle3.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLineStyle3.TabIndex = 227
        Me.CbxAxisLineStyle3.TabStop = False
        '
        'BtnAxisColor3
        '
        Me.BtnAxisColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor3.Location = New System.Drawing.Point(3, 208)
        Me.BtnAxisColor3.Name = "BtnAxisColor3"
        Me.BtnAxisColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor3.TabIndex = 226
        Me.BtnAxisColor3.TabStop = False
        Me.BtnAxisColor3.UseVisualStyleBackColor = True
        '
        'CbxAxisLinePattern3
        '
        Me.CbxAxisLinePattern3.BackColor = System.Drawing.Color.White
        Me.CbxAxisLinePattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLinePattern3.FormattingEnabled = True
        Me.CbxAxisLinePattern3.Location = New System.Drawing.Point(29, 208)
        Me.CbxAxisLinePattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLinePattern3.Name = "CbxAxisLinePattern3"
        Me.CbxAxisLinePattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLinePattern3.TabIndex = 225
        Me.CbxAxisLinePattern3.TabStop = False
        '
        'CbxMarkerStyle3
        '
        Me.CbxMarkerStyle3.BackColor = System.Drawing.Color.White
        Me.CbxMarkerStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerStyle3.FormattingEnabled = True
        Me.CbxMarkerStyle3.ItemHeight = 17
        Me.CbxMarkerStyle3.Location = New System.Drawing.Point(74, 179)
        Me.CbxMarkerStyle3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerStyle3.Name = "CbxMarkerStyle3"
        Me.CbxMarkerStyle3.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerStyle3.TabIndex = 126
        Me.CbxMarkerStyle3.TabStop = False
        '
        'BtnMarkerColor3
        '
        Me.BtnMarkerColor3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnMarkerColor3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnMarkerColor3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerColor3.Location = New System.Drawing.Point(3, 179)
        Me.BtnMarkerColor3.Name = "BtnMarkerColor3"
        Me.BtnMarkerColor3.Size = New System.Drawing.Size(25, 25)
        Me.BtnMarkerColor3.TabIndex = 124
        Me.BtnMarkerColor3.TabStop = False
        Me.BtnMarkerColor3.UseVisualStyleBackColor = True
        '
        'CbxMarkerPattern3
        '
        Me.CbxMarkerPattern3.BackColor = System.Drawing.Color.White
        Me.CbxMarkerPattern3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerPattern3.FormattingEnabled = True
        Me.CbxMarkerPattern3.ItemHeight = 17
        Me.CbxMarkerPattern3.Location = New System.Drawing.Point(29, 179)
        Me.CbxMarkerPattern3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerPattern3.Name = "CbxMarkerPattern3"
        Me.CbxMarkerPattern3.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerPattern3.TabIndex = 123
        Me.CbxMarkerPattern3.TabStop = False
        '
        'UpDownMarker4
        '
        Me.UpDownMarker4.BackColor = System.Drawing.Color.White
        Me.UpDownMarker4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownMarker4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownMarker4.Location = New System.Drawing.Point(120, 179)
        Me.UpDownMarker4.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownMarker4.Name = "UpDownMarker4"
        Me.UpDownMarker4.Size = New System.Drawing.Size(48, 25)
        Me.UpDownMarker4.TabIndex = 230
        Me.UpDownMarker4.TabStop = False
        Me.UpDownMarker4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpDownAxis4
        '
        Me.UpDownAxis4.BackColor = System.Drawing.Color.White
        Me.UpDownAxis4.DecimalPlaces = 2
        Me.UpDownAxis4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownAxis4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownAxis4.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownAxis4.Location = New System.Drawing.Point(119, 208)
        Me.UpDownAxis4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownAxis4.Name = "UpDownAxis4"
        Me.UpDownAxis4.Size = New System.Drawing.Size(48, 25)
        Me.UpDownAxis4.TabIndex = 228
        Me.UpDownAxis4.TabStop = False
        Me.UpDownAxis4.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxAxisLineStyle4
        '
        Me.CbxAxisLineStyle4.BackColor = System.Drawing.Color.White
        Me.CbxAxisLineStyle4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLineStyle4.FormattingEnabled = True
        Me.CbxAxisLineStyle4.Location = New System.Drawing.Point(74, 208)
        Me.CbxAxisLineStyle4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLineStyle4.Name = "CbxAxisLineStyle4"
        Me.CbxAxisLineStyle4.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLineStyle4.TabIndex = 227
        Me.CbxAxisLineStyle4.TabStop = False
        '
        'BtnAxisColor4
        '
        Me.BtnAxisColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor4.Location = New System.Drawing.Point(3, 208)
        Me.BtnAxisColor4.Name = "BtnAxisColor4"
        Me.BtnAxisColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor4.TabIndex = 226
        Me.BtnAxisColor4.TabStop = False
        Me.BtnAxisColor4.UseVisualStyleBackColor = True
        '
        'CbxAxisLinePattern4
        '
        Me.CbxAxisLinePattern4.BackColor = System.Drawing.Color.White
        Me.CbxAxisLinePattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLinePattern4.FormattingEnabled = True
        Me.CbxAxisLinePattern4.Location = New System.Drawing.Point(29, 208)
        Me.CbxAxisLinePattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLinePattern4.Name = "CbxAxisLinePattern4"
        Me.CbxAxisLinePattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLinePattern4.TabIndex = 225
        Me.CbxAxisLinePattern4.TabStop = False
        '
        'CbxMarkerStyle4
        '
        Me.CbxMarkerStyle4.BackColor = System.Drawing.Color.White
        Me.CbxMarkerStyle4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerStyle4.FormattingEnabled = True
        Me.CbxMarkerStyle4.ItemHeight = 17
        Me.CbxMarkerStyle4.Location = New System.Drawing.Point(74, 179)
        Me.CbxMarkerStyle4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerStyle4.Name = "CbxMarkerStyle4"
        Me.CbxMarkerStyle4.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerStyle4.TabIndex = 126
        Me.CbxMarkerStyle4.TabStop = False
        '
        'BtnMarkerColor4
        '
        Me.BtnMarkerColor4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnMarkerColor4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnMarkerColor4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerColor4.Location = New System.Drawing.Point(3, 179)
        Me.BtnMarkerColor4.Name = "BtnMarkerColor4"
        Me.BtnMarkerColor4.Size = New System.Drawing.Size(25, 25)
        Me.BtnMarkerColor4.TabIndex = 124
        Me.BtnMarkerColor4.TabStop = False
        Me.BtnMarkerColor4.UseVisualStyleBackColor = True
        '
        'CbxMarkerPattern4
        '
        Me.CbxMarkerPattern4.BackColor = System.Drawing.Color.White
        Me.CbxMarkerPattern4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerPattern4.FormattingEnabled = True
        Me.CbxMarkerPattern4.ItemHeight = 17
        Me.CbxMarkerPattern4.Location = New System.Drawing.Point(29, 179)
        Me.CbxMarkerPattern4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerPattern4.Name = "CbxMarkerPattern4"
        Me.CbxMarkerPattern4.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerPattern4.TabIndex = 123
        Me.CbxMarkerPattern4.TabStop = False
        '
        'LblMarker
        '
        Me.LblMarker.AutoSize = True
        Me.LblMarker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMarker.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMarker.Location = New System.Drawing.Point(51, 201)
        Me.LblMarker.Name = "LblMarker"
        Me.LblMarker.Size = New System.Drawing.Size(59, 17)
        Me.LblMarker.TabIndex = 161
        Me.LblMarker.Text = "Markers:"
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
        'ImageListMarkerPatterns
        '
        Me.ImageListMarkerPatterns.ImageStream = CType(resources.GetObject("ImageListMarkerPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMarkerPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMarkerPatterns.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(2, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(3, "3_M_DarkHorizontal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(4, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(5, "5_M_DarkVertical.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(6, "6_M_DashedDownwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(7, "7_M_DashedHorizontal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(8, "8_M_DashedUpwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(9, "9_M_DashedVertical.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(10, "10_M_DiagonalBrick.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(11, "11_M_Divot.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(12, "12_M_DottedDiamond.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(13, "13_M_DottedGrid.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(14, "14_M_Horizontal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(15, "15_M_HorizontalBrick.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(16, "16_M_LargeCheckerBoard.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(17, "17_M_LargeConfetti.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(18, "18_M_LargeGrid.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(19, "19_M_LightDownwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(20, "20_M_LightUpwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(21, "21_M_NarrowHorizontal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(22, "22_M_NarrowVertical.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(23, "23_M_OutlinedDiamond.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(24, "24_M_Percent5.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(25, "25_M_Percent10.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(26, "26_M_Percent20.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(27, "27_M_Percent25.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(28, "28_M_Percent30.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(29, "29_M_Percent40.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(30, "30_M_Percent50.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(31, "31_M_Percent60.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(32, "32_M_Percent70.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(33, "33_M_Percent75.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(34, "34_M_Percent80.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(35, "35_M_Percent90.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(36, "36_M_Plaid.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(37, "37_M_Shingle.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(38, "38_M_SmallCheckerBoard.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(39, "39_M_SmallConfetti.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(40, "40_M_SmallGrid.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(41, "41_M_SolidDiamond.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(42, "42_M_Sphere.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(43, "43_M_Trellis.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(44, "44_M_Vertical.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(45, "45_M_Wave.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(46, "46_M_Weave.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(47, "47_M_WideDownwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(48, "48_M_WideUpwardDiagonal.png")
        Me.ImageListMarkerPatterns.Images.SetKeyName(49, "49_M_ZigZag.png")
        '
        'ImageListMarkerStyles
        '
        Me.ImageListMarkerStyles.ImageStream = CType(resources.GetObject("ImageListMarkerStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMarkerStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMarkerStyles.Images.SetKeyName(0, "Kwadrat.png")
        Me.ImageListMarkerStyles.Images.SetKeyName(1, "Koło.png")
        Me.ImageListMarkerStyles.Images.SetKeyName(2, "Trójkąt.png")
        Me.ImageListMarkerStyles.Images.SetKeyName(3, "Diament.png")
        '
        'BtnMarkerColor2
        '
        Me.BtnMarkerColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnMarkerColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnMarkerColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerColor2.Location = New System.Drawing.Point(3, 179)
        Me.BtnMarkerColor2.Name = "BtnMarkerColor2"
        Me.BtnMarkerColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnMarkerColor2.TabIndex = 124
        Me.BtnMarkerColor2.TabStop = False
        Me.BtnMarkerColor2.UseVisualStyleBackColor = True
        '
        'UpDownMarker2
        '
        Me.UpDownMarker2.BackColor = System.Drawing.Color.White
        Me.UpDownMarker2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownMarker2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownMarker2.Location = New System.Drawing.Point(119, 179)
        Me.UpDownMarker2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownMarker2.Name = "UpDownMarker2"
        Me.UpDownMarker2.Size = New System.Drawing.Size(48, 25)
        Me.UpDownMarker2.TabIndex = 230
        Me.UpDownMarker2.TabStop = False
        Me.UpDownMarker2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpDownAxis2
        '
        Me.UpDownAxis2.BackColor = System.Drawing.Color.White
        Me.UpDownAxis2.DecimalPlaces = 2
        Me.UpDownAxis2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownAxis2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownAxis2.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownAxis2.Location = New System.Drawing.Point(119, 208)
        Me.UpDownAxis2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownAxis2.Name = "UpDownAxis2"
        Me.UpDownAxis2.Size = New System.Drawing.Size(48, 25)
        Me.UpDownAxis2.TabIndex = 227
        Me.UpDownAxis2.TabStop = False
        Me.UpDownAxis2.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxAxisLineStyle2
        '
        Me.CbxAxisLineStyle2.BackColor = System.Drawing.Color.White
        Me.CbxAxisLineStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLineStyle2.FormattingEnabled = True
        Me.CbxAxisLineStyle2.Location = New System.Drawing.Point(74, 208)
        Me.CbxAxisLineStyle2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLineStyle2.Name = "CbxAxisLineStyle2"
        Me.CbxAxisLineStyle2.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLineStyle2.TabIndex = 226
        Me.CbxAxisLineStyle2.TabStop = False
        '
        'BtnAxisColor2
        '
        Me.BtnAxisColor2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor2.Location = New System.Drawing.Point(3, 208)
        Me.BtnAxisColor2.Name = "BtnAxisColor2"
        Me.BtnAxisColor2.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor2.TabIndex = 225
        Me.BtnAxisColor2.TabStop = False
        Me.BtnAxisColor2.UseVisualStyleBackColor = True
        '
        'CbxAxisLinePattern2
        '
        Me.CbxAxisLinePattern2.BackColor = System.Drawing.Color.White
        Me.CbxAxisLinePattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLinePattern2.FormattingEnabled = True
        Me.CbxAxisLinePattern2.Location = New System.Drawing.Point(29, 208)
        Me.CbxAxisLinePattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLinePattern2.Name = "CbxAxisLinePattern2"
        Me.CbxAxisLinePattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLinePattern2.TabIndex = 224
        Me.CbxAxisLinePattern2.TabStop = False
        '
        'CbxMarkerPattern2
        '
        Me.CbxMarkerPattern2.BackColor = System.Drawing.Color.White
        Me.CbxMarkerPattern2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerPattern2.FormattingEnabled = True
        Me.CbxMarkerPattern2.ItemHeight = 17
        Me.CbxMarkerPattern2.Location = New System.Drawing.Point(29, 179)
        Me.CbxMarkerPattern2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerPattern2.Name = "CbxMarkerPattern2"
        Me.CbxMarkerPattern2.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerPattern2.TabIndex = 123
        Me.CbxMarkerPattern2.TabStop = False
        '
        'UpDownMarker1
        '
        Me.UpDownMarker1.BackColor = System.Drawing.Color.White
        Me.UpDownMarker1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownMarker1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownMarker1.Location = New System.Drawing.Point(119, 179)
        Me.UpDownMarker1.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownMarker1.Name = "UpDownMarker1"
        Me.UpDownMarker1.Size = New System.Drawing.Size(48, 25)
        Me.UpDownMarker1.TabIndex = 229
        Me.UpDownMarker1.TabStop = False
        Me.UpDownMarker1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpDownAxis1
        '
        Me.UpDownAxis1.BackColor = System.Drawing.Color.White
        Me.UpDownAxis1.DecimalPlaces = 2
        Me.UpDownAxis1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownAxis1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownAxis1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownAxis1.Location = New System.Drawing.Point(119, 208)
        Me.UpDownAxis1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownAxis1.Name = "UpDownAxis1"
        Me.UpDownAxis1.Size = New System.Drawing.Size(48, 25)
        Me.UpDownAxis1.TabIndex = 228
        Me.UpDownAxis1.TabStop = False
        Me.UpDownAxis1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxAxisLineStyle1
        '
        Me.CbxAxisLineStyle1.BackColor = System.Drawing.Color.White
        Me.CbxAxisLineStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLineStyle1.FormattingEnabled = True
        Me.CbxAxisLineStyle1.Location = New System.Drawing.Point(74, 208)
        Me.CbxAxisLineStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLineStyle1.Name = "CbxAxisLineStyle1"
        Me.CbxAxisLineStyle1.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLineStyle1.TabIndex = 227
        Me.CbxAxisLineStyle1.TabStop = False
        '
        'BtnAxisColor1
        '
        Me.BtnAxisColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnAxisColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnAxisColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisColor1.Location = New System.Drawing.Point(3, 208)
        Me.BtnAxisColor1.Name = "BtnAxisColor1"
        Me.BtnAxisColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisColor1.TabIndex = 226
        Me.BtnAxisColor1.TabStop = False
        Me.BtnAxisColor1.UseVisualStyleBackColor = True
        '
        'CbxAxisLinePattern1
        '
        Me.CbxAxisLinePattern1.BackColor = System.Drawing.Color.White
        Me.CbxAxisLinePattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxAxisLinePattern1.FormattingEnabled = True
        Me.CbxAxisLinePattern1.Location = New System.Drawing.Point(29, 208)
        Me.CbxAxisLinePattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxAxisLinePattern1.Name = "CbxAxisLinePattern1"
        Me.CbxAxisLinePattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxAxisLinePattern1.TabIndex = 225
        Me.CbxAxisLinePattern1.TabStop = False
        '
        'CbxMarkerStyle1
        '
        Me.CbxMarkerStyle1.BackColor = System.Drawing.Color.White
        Me.CbxMarkerStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerStyle1.FormattingEnabled = True
        Me.CbxMarkerStyle1.ItemHeight = 17
        Me.CbxMarkerStyle1.Location = New System.Drawing.Point(74, 179)
        Me.CbxMarkerStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerStyle1.Name = "CbxMarkerStyle1"
        Me.CbxMarkerStyle1.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerStyle1.TabIndex = 126
        Me.CbxMarkerStyle1.TabStop = False
        '
        'BtnMarkerColor1
        '
        Me.BtnMarkerColor1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnMarkerColor1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnMarkerColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerColor1.Location = New System.Drawing.Point(3, 179)
        Me.BtnMarkerColor1.Name = "BtnMarkerColor1"
        Me.BtnMarkerColor1.Size = New System.Drawing.Size(25, 25)
        Me.BtnMarkerColor1.TabIndex = 124
        Me.BtnMarkerColor1.TabStop = False
        Me.BtnMarkerColor1.UseVisualStyleBackColor = True
        '
        'CbxMarkerPattern1
        '
        Me.CbxMarkerPattern1.BackColor = System.Drawing.Color.White
        Me.CbxMarkerPattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxMarkerPattern1.FormattingEnabled = True
        Me.CbxMarkerPattern1.ItemHeight = 17
        Me.CbxMarkerPattern1.Location = New System.Drawing.Point(29, 179)
        Me.CbxMarkerPattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxMarkerPattern1.Name = "CbxMarkerPattern1"
        Me.CbxMarkerPattern1.Size = New System.Drawing.Size(44, 25)
        Me.CbxMarkerPattern1.TabIndex = 123
        Me.CbxMarkerPattern1.TabStop = False
        '
        'CbxLineStyle1
        '
        Me.CbxLineStyle1.BackColor = System.Drawing.Color.White
        Me.CbxLineStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLineStyle1.FormattingEnabled = True
        Me.CbxLineStyle1.Location = New System.Drawing.Point(59, 125)
        Me.CbxLineStyle1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLineStyle1.Name = "CbxLineStyle1"
        Me.CbxLineStyle1.Size = New System.Drawing.Size(48, 25)
        Me.CbxLineStyle1.TabIndex = 122
        Me.CbxLineStyle1.TabStop = False
        '
        'CbxLinePattern1
        '
        Me.CbxLinePattern1.BackColor = System.Drawing.Color.White
        Me.CbxLinePattern1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLinePattern1.FormattingEnabled = True
        Me.CbxLinePattern1.Location = New System.Drawing.Point(9, 125)
        Me.CbxLinePattern1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxLinePattern1.Name = "CbxLinePattern1"
        Me.CbxLinePattern1.Size = New System.Drawing.Size(48, 25)
        Me.CbxLinePattern1.TabIndex = 120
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
        Me.LblNegative.TabIndex = 203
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
        Me.LblPositive.TabIndex = 202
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
        Me.BtnFillNegative.TabIndex = 201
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
        Me.BtnFillPositive.TabIndex = 200
        Me.BtnFillPositive.TabStop = False
        Me.BtnFillPositive.UseVisualStyleBackColor = True
        '
        'PbScenario3
        '
        Me.PbScenario3.Location = New System.Drawing.Point(3, 24)
        Me.PbScenario3.Name = "PbScenario3"
        Me.PbScenario3.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario3.TabIndex = 194
        Me.PbScenario3.TabStop = False
        '
        'PbScenario2
        '
        Me.PbScenario2.Location = New System.Drawing.Point(3, 24)
        Me.PbScenario2.Name = "PbScenario2"
        Me.PbScenario2.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario2.TabIndex = 193
        Me.PbScenario2.TabStop = False
        '
        'PbScenario1
        '
        Me.PbScenario1.Location = New System.Drawing.Point(3, 24)
        Me.PbScenario1.Name = "PbScenario1"
        Me.PbScenario1.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario1.TabIndex = 192
        Me.PbScenario1.TabStop = False
        '
        'PbScenario4
        '
        Me.PbScenario4.Location = New System.Drawing.Point(3, 24)
        Me.PbScenario4.Name = "PbScenario4"
        Me.PbScenario4.Size = New System.Drawing.Size(165, 139)
        Me.PbScenario4.TabIndex = 195
        Me.PbScenario4.TabStop = False
        '
        'LblAxis
        '
        Me.LblAxis.AutoSize = True
        Me.LblAxis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblAxis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblAxis.Location = New System.Drawing.Point(71, 231)
        Me.LblAxis.Name = "LblAxis"
        Me.LblAxis.Size = New System.Drawing.Size(38, 17)
        Me.LblAxis.TabIndex = 223
        Me.LblAxis.Text = "Axes:"
        '
        'LblScenario1
        '
        Me.LblScenario1.Controls.Add(Me.PbScenario1)
        Me.LblScenario1.Controls.Add(Me.CbxMarkerPattern1)
        Me.LblScenario1.Controls.Add(Me.BtnMarkerColor1)
        Me.LblScenario1.Controls.Add(Me.CbxMarkerStyle1)
        Me.LblScenario1.Controls.Add(Me.CbxAxisLinePattern1)
        Me.LblScenario1.Controls.Add(Me.BtnAxisColor1)
        Me.LblScenario1.Controls.Add(Me.CbxAxisLineStyle1)
        Me.LblScenario1.Controls.Add(Me.UpDownAxis1)
        Me.LblScenario1.Controls.Add(Me.UpDownMarker1)
        Me.LblScenario1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario1.Location = New System.Drawing.Point(112, 19)
        Me.LblScenario1.Name = "LblScenario1"
        Me.LblScenario1.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario1.Size = New System.Drawing.Size(170, 250)
        Me.LblScenario1.TabIndex = 233
        Me.LblScenario1.TabStop = False
        Me.LblScenario1.Text = "Scenario 1"
        '
        'UpDownLine1
        '
        Me.UpDownLine1.BackColor = System.Drawing.Color.White
        Me.UpDownLine1.DecimalPlaces = 2
        Me.UpDownLine1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLine1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownLine1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLine1.Location = New System.Drawing.Point(59, 157)
        Me.UpDownLine1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLine1.Name = "UpDownLine1"
        Me.UpDownLine1.Size = New System.Drawing.Size(48, 25)
        Me.UpDownLine1.TabIndex = 230
        Me.UpDownLine1.TabStop = False
        Me.UpDownLine1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'LblScenario2
        '
        Me.LblScenario2.Controls.Add(Me.PbScenario2)
        Me.LblScenario2.Controls.Add(Me.CbxMarkerPattern2)
        Me.LblScenario2.Controls.Add(Me.BtnMarkerColor2)
        Me.LblScenario2.Controls.Add(Me.CbxMarkerStyle2)
        Me.LblScenario2.Controls.Add(Me.CbxAxisLinePattern2)
        Me.LblScenario2.Controls.Add(Me.BtnAxisColor2)
        Me.LblScenario2.Controls.Add(Me.CbxAxisLineStyle2)
        Me.LblScenario2.Controls.Add(Me.UpDownAxis2)
        Me.LblScenario2.Controls.Add(Me.UpDownMarker2)
        Me.LblScenario2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario2.Location = New System.Drawing.Point(287, 19)
        Me.LblScenario2.Name = "LblScenario2"
        Me.LblScenario2.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario2.Size = New System.Drawing.Size(170, 250)
        Me.LblScenario2.TabIndex = 234
        Me.LblScenario2.TabStop = False
        Me.LblScenario2.Text = "Scenario 2"
        '
        'LblScenario3
        '
        Me.LblScenario3.Controls.Add(Me.PbScenario3)
        Me.LblScenario3.Controls.Add(Me.CbxMarkerPattern3)
        Me.LblScenario3.Controls.Add(Me.BtnMarkerColor3)
        Me.LblScenario3.Controls.Add(Me.CbxMarkerStyle3)
        Me.LblScenario3.Controls.Add(Me.CbxAxisLinePattern3)
        Me.LblScenario3.Controls.Add(Me.BtnAxisColor3)
        Me.LblScenario3.Controls.Add(Me.CbxAxisLineStyle3)
        Me.LblScenario3.Controls.Add(Me.UpDownMarker3)
        Me.LblScenario3.Controls.Add(Me.UpDownAxis3)
        Me.LblScenario3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario3.Location = New System.Drawing.Point(462, 19)
        Me.LblScenario3.Name = "LblScenario3"
        Me.LblScenario3.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario3.Size = New System.Drawing.Size(170, 250)
        Me.LblScenario3.TabIndex = 235
        Me.LblScenario3.TabStop = False
        Me.LblScenario3.Text = "Scenario 3"
        '
        'LblScenario4
        '
        Me.LblScenario4.Controls.Add(Me.PbScenario4)
        Me.LblScenario4.Controls.Add(Me.CbxMarkerPattern4)
        Me.LblScenario4.Controls.Add(Me.BtnMarkerColor4)
        Me.LblScenario4.Controls.Add(Me.CbxMarkerStyle4)
        Me.LblScenario4.Controls.Add(Me.UpDownMarker4)
        Me.LblScenario4.Controls.Add(Me.CbxAxisLinePattern4)
        Me.LblScenario4.Controls.Add(Me.UpDownAxis4)
        Me.LblScenario4.Controls.Add(Me.BtnAxisColor4)
        Me.LblScenario4.Controls.Add(Me.CbxAxisLineStyle4)
        Me.LblScenario4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenario4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblScenario4.Location = New System.Drawing.Point(637, 19)
        Me.LblScenario4.Name = "LblScenario4"
        Me.LblScenario4.Padding = New System.Windows.Forms.Padding(1)
        Me.LblScenario4.Size = New System.Drawing.Size(170, 250)
        Me.LblScenario4.TabIndex = 236
        Me.LblScenario4.TabStop = False
        Me.LblScenario4.Text = "Scenario 4"
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(12, 6)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 293
        '
        'LblNeutral
        '
        Me.LblNeutral.AutoSize = True
        Me.LblNeutral.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNeutral.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNeutral.Location = New System.Drawing.Point(17, 94)
        Me.LblNeutral.Name = "LblNeutral"
        Me.LblNeutral.Size = New System.Drawing.Size(54, 17)
        Me.LblNeutral.TabIndex = 295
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
        Me.BtnFillNeutral.TabIndex = 294
        Me.BtnFillNeutral.TabStop = False
        Me.BtnFillNeutral.UseVisualStyleBackColor = True
        '
        'FrmChtVariancesRelative
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 554)
        Me.Controls.Add(Me.LblNeutral)
        Me.Controls.Add(Me.BtnFillNeutral)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.CbxLineStyle1)
        Me.Controls.Add(Me.CbxLinePattern1)
        Me.Controls.Add(Me.LblScenario4)
        Me.Controls.Add(Me.LblScenario3)
        Me.Controls.Add(Me.LblScenario2)
        Me.Controls.Add(Me.UpDownLine1)
        Me.Controls.Add(Me.LblScenario1)
        Me.Controls.Add(Me.LblAxis)
        Me.Controls.Add(Me.LblMarker)
        Me.Controls.Add(Me.LblNegative)
        Me.Controls.Add(Me.LblPositive)
        Me.Controls.Add(Me.BtnFillNegative)
        Me.Controls.Add(Me.BtnFillPositive)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtVariancesRelative"
        Me.Text = "FrmChtVariancesRelative"
        CType(Me.UpDownMarker3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownAxis3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownMarker4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownAxis4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownMarker2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownAxis2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownMarker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownAxis1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbScenario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbScenario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbScenario1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbScenario4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario1.ResumeLayout(False)
        CType(Me.UpDownLine1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblScenario2.ResumeLayout(False)
        Me.LblScenario3.ResumeLayout(False)
        Me.LblScenario4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
