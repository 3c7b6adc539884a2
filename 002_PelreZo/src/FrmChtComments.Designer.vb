Partial Class FrmChtComments
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtComments))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.TxtNumberFontSize = New System.Windows.Forms.TextBox()
        Me.CbxNumberFontStrike = New System.Windows.Forms.CheckBox()
        Me.CbxNumberFontUnderline = New System.Windows.Forms.CheckBox()
        Me.CbxNumberFontItalic = New System.Windows.Forms.CheckBox()
        Me.CbxNumberFontBold = New System.Windows.Forms.CheckBox()
        Me.BtnNumberFontColor = New System.Windows.Forms.Button()
        Me.TxtNumberFontName = New System.Windows.Forms.TextBox()
        Me.LblFontNumber = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnNumberLineColor = New System.Windows.Forms.Button()
        Me.LblLineNumber = New System.Windows.Forms.Label()
        Me.UpDownNumberLineWeight = New System.Windows.Forms.NumericUpDown()
        Me.CbxNumberLineStyle = New System.Windows.Forms.ComboBox()
        Me.LblFillNumber = New System.Windows.Forms.Label()
        Me.BtnNumberFillColor = New System.Windows.Forms.Button()
        Me.CbxNumberFillPattern = New System.Windows.Forms.ComboBox()
        Me.GBoxNumber = New System.Windows.Forms.GroupBox()
        Me.BtnFontEditNumber = New System.Windows.Forms.Button()
        Me.UpDownNumberNCount = New System.Windows.Forms.NumericUpDown()
        Me.LblDescNumber = New System.Windows.Forms.Label()
        Me.LblSizeNumber = New System.Windows.Forms.Label()
        Me.UpDownNumberSize = New System.Windows.Forms.NumericUpDown()
        Me.GBoxComment = New System.Windows.Forms.GroupBox()
        Me.BtnFontEditComment = New System.Windows.Forms.Button()
        Me.UpDownCommentNCount = New System.Windows.Forms.NumericUpDown()
        Me.LblDescComment = New System.Windows.Forms.Label()
        Me.LblHeightComment = New System.Windows.Forms.Label()
        Me.LblWidthComment = New System.Windows.Forms.Label()
        Me.UpDownCommentHeight = New System.Windows.Forms.NumericUpDown()
        Me.LblSizeComment = New System.Windows.Forms.Label()
        Me.UpDownCommentWidth = New System.Windows.Forms.NumericUpDown()
        Me.CbxCommentRounderCorners = New System.Windows.Forms.CheckBox()
        Me.TxtCommentFontName = New System.Windows.Forms.TextBox()
        Me.CbxCommentFillPattern = New System.Windows.Forms.ComboBox()
        Me.LblFontComment = New System.Windows.Forms.Label()
        Me.BtnCommentFillColor = New System.Windows.Forms.Button()
        Me.BtnCommentFontColor = New System.Windows.Forms.Button()
        Me.LblFillComment = New System.Windows.Forms.Label()
        Me.CbxCommentFontBold = New System.Windows.Forms.CheckBox()
        Me.CbxCommentLineStyle = New System.Windows.Forms.ComboBox()
        Me.CbxCommentFontItalic = New System.Windows.Forms.CheckBox()
        Me.UpDownCommentLineWeight = New System.Windows.Forms.NumericUpDown()
        Me.CbxCommentFontUnderline = New System.Windows.Forms.CheckBox()
        Me.LblLineComment = New System.Windows.Forms.Label()
        Me.CbxCommentFontStrike = New System.Windows.Forms.CheckBox()
        Me.BtnCommentLineColor = New System.Windows.Forms.Button()
        Me.TxtCommentFontSize = New System.Windows.Forms.TextBox()
        Me.ImageListPatternComments = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListLinePatternComments = New System.Windows.Forms.ImageList(Me.components)
        Me.PbNumber = New System.Windows.Forms.PictureBox()
        Me.PbComment = New System.Windows.Forms.PictureBox()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownNumberLineWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxNumber.SuspendLayout()
        CType(Me.UpDownNumberNCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownNumberSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxComment.SuspendLayout()
        CType(Me.UpDownCommentNCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownCommentHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownCommentWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownCommentLineWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Panel1.TabIndex = 19
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Comments_32px
        Me.PictureBox1.Location = New System.Drawing.Point(20, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 296
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Location = New System.Drawing.Point(60, 10)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(141, 32)
        Me.LblTitle.TabIndex = 295
        Me.LblTitle.Text = "Comments"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(12, 56)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 243
        '
        'TxtNumberFontSize
        '
        Me.TxtNumberFontSize.BackColor = System.Drawing.Color.White
        Me.TxtNumberFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtNumberFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtNumberFontSize.Location = New System.Drawing.Point(276, 27)
        Me.TxtNumberFontSize.Name = "TxtNumberFontSize"
        Me.TxtNumberFontSize.ReadOnly = True
        Me.TxtNumberFontSize.Size = New System.Drawing.Size(52, 25)
        Me.TxtNumberFontSize.TabIndex = 236
        Me.TxtNumberFontSize.TabStop = False
        Me.TxtNumberFontSize.Text = "10"
        '
        'CbxNumberFontStrike
        '
        Me.CbxNumberFontStrike.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxNumberFontStrike.AutoCheck = False
        Me.CbxNumberFontStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontStrike.FlatAppearance.BorderSize = 0
        Me.CbxNumberFontStrike.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxNumberFontStrike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontStrike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxNumberFontStrike.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFontStrike.ForeColor = System.Drawing.Color.White
        Me.CbxNumberFontStrike.Location = New System.Drawing.Point(418, 27)
        Me.CbxNumberFontStrike.Name = "CbxNumberFontStrike"
        Me.CbxNumberFontStrike.Size = New System.Drawing.Size(25, 25)
        Me.CbxNumberFontStrike.TabIndex = 221
        Me.CbxNumberFontStrike.TabStop = False
        Me.CbxNumberFontStrike.Text = "S"
        Me.CbxNumberFontStrike.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxNumberFontStrike.UseVisualStyleBackColor = False
        '
        'CbxNumberFontUnderline
        '
        Me.CbxNumberFontUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxNumberFontUnderline.AutoCheck = False
        Me.CbxNumberFontUnderline.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontUnderline.FlatAppearance.BorderSize = 0
        Me.CbxNumberFontUnderline.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxNumberFontUnderline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontUnderline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxNumberFontUnderline.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFontUnderline.ForeColor = System.Drawing.Color.White
        Me.CbxNumberFontUnderline.Location = New System.Drawing.Point(390, 27)
        Me.CbxNumberFontUnderline.Name = "CbxNumberFontUnderline"
        Me.CbxNumberFontUnderline.Size = New System.Drawing.Size(25, 25)
        Me.CbxNumberFontUnderline.TabIndex = 220
        Me.CbxNumberFontUnderline.TabStop = False
        Me.CbxNumberFontUnderline.Text = "U"
        Me.CbxNumberFontUnderline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxNumberFontUnderline.UseVisualStyleBackColor = False
        '
        'CbxNumberFontItalic
        '
        Me.CbxNumberFontItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxNumberFontItalic.AutoCheck = False
        Me.CbxNumberFontItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontItalic.FlatAppearance.BorderSize = 0
        Me.CbxNumberFontItalic.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxNumberFontItalic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontItalic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxNumberFontItalic.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFontItalic.ForeColor = System.Drawing.Color.White
        Me.CbxNumberFontItalic.Location = New System.Drawing.Point(362, 27)
        Me.CbxNumberFontItalic.Name = "CbxNumberFontItalic"
        Me.CbxNumberFontItalic.Size = New System.Drawing.Size(25, 25)
        Me.CbxNumberFontItalic.TabIndex = 219
        Me.CbxNumberFontItalic.TabStop = False
        Me.CbxNumberFontItalic.Text = "I"
        Me.CbxNumberFontItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxNumberFontItalic.UseVisualStyleBackColor = False
        '
        'CbxNumberFontBold
        '
        Me.CbxNumberFontBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxNumberFontBold.AutoCheck = False
        Me.CbxNumberFontBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontBold.FlatAppearance.BorderSize = 0
        Me.CbxNumberFontBold.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxNumberFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxNumberFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxNumberFontBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFontBold.ForeColor = System.Drawing.Color.White
        Me.CbxNumberFontBold.Location = New System.Drawing.Point(334, 27)
        Me.CbxNumberFontBold.Name = "CbxNumberFontBold"
        Me.CbxNumberFontBold.Size = New System.Drawing.Size(25, 25)
        Me.CbxNumberFontBold.TabIndex = 218
        Me.CbxNumberFontBold.TabStop = False
        Me.CbxNumberFontBold.Text = "B"
        Me.CbxNumberFontBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxNumberFontBold.UseVisualStyleBackColor = False
        '
        'BtnNumberFontColor
        '
        Me.BtnNumberFontColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnNumberFontColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnNumberFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNumberFontColor.Location = New System.Drawing.Point(52, 27)
        Me.BtnNumberFontColor.Name = "BtnNumberFontColor"
        Me.BtnNumberFontColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnNumberFontColor.TabIndex = 217
        Me.BtnNumberFontColor.TabStop = False
        Me.BtnNumberFontColor.UseVisualStyleBackColor = True
        '
        'TxtNumberFontName
        '
        Me.TxtNumberFontName.BackColor = System.Drawing.Color.White
        Me.TxtNumberFontName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtNumberFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtNumberFontName.Location = New System.Drawing.Point(81, 27)
        Me.TxtNumberFontName.Name = "TxtNumberFontName"
        Me.TxtNumberFontName.ReadOnly = True
        Me.TxtNumberFontName.Size = New System.Drawing.Size(189, 25)
        Me.TxtNumberFontName.TabIndex = 216
        Me.TxtNumberFontName.TabStop = False
        Me.TxtNumberFontName.Text = "Arial"
        '
        'LblFontNumber
        '
        Me.LblFontNumber.AutoSize = True
        Me.LblFontNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFontNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFontNumber.Location = New System.Drawing.Point(13, 30)
        Me.LblFontNumber.Name = "LblFontNumber"
        Me.LblFontNumber.Size = New System.Drawing.Size(36, 17)
        Me.LblFontNumber.TabIndex = 194
        Me.LblFontNumber.Text = "Font:"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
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
        'BtnNumberLineColor
        '
        Me.BtnNumberLineColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnNumberLineColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnNumberLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNumberLineColor.Location = New System.Drawing.Point(52, 55)
        Me.BtnNumberLineColor.Name = "BtnNumberLineColor"
        Me.BtnNumberLineColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnNumberLineColor.TabIndex = 297
        Me.BtnNumberLineColor.TabStop = False
        Me.BtnNumberLineColor.UseVisualStyleBackColor = True
        '
        'LblLineNumber
        '
        Me.LblLineNumber.AutoSize = True
        Me.LblLineNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLineNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblLineNumber.Location = New System.Drawing.Point(13, 59)
        Me.LblLineNumber.Name = "LblLineNumber"
        Me.LblLineNumber.Size = New System.Drawing.Size(34, 17)
        Me.LblLineNumber.TabIndex = 298
        Me.LblLineNumber.Text = "Line:"
        '
        'UpDownNumberLineWeight
        '
        Me.UpDownNumberLineWeight.BackColor = System.Drawing.Color.White
        Me.UpDownNumberLineWeight.DecimalPlaces = 2
        Me.UpDownNumberLineWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownNumberLineWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownNumberLineWeight.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownNumberLineWeight.Location = New System.Drawing.Point(131, 55)
        Me.UpDownNumberLineWeight.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownNumberLineWeight.Name = "UpDownNumberLineWeight"
        Me.UpDownNumberLineWeight.Size = New System.Drawing.Size(60, 25)
        Me.UpDownNumberLineWeight.TabIndex = 299
        Me.UpDownNumberLineWeight.TabStop = False
        Me.UpDownNumberLineWeight.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxNumberLineStyle
        '
        Me.CbxNumberLineStyle.BackColor = System.Drawing.Color.White
        Me.CbxNumberLineStyle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberLineStyle.FormattingEnabled = True
        Me.CbxNumberLineStyle.Location = New System.Drawing.Point(81, 55)
        Me.CbxNumberLineStyle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxNumberLineStyle.Name = "CbxNumberLineStyle"
        Me.CbxNumberLineStyle.Size = New System.Drawing.Size(44, 25)
        Me.CbxNumberLineStyle.TabIndex = 300
        Me.CbxNumberLineStyle.TabStop = False
        '
        'LblFillNumber
        '
        Me.LblFillNumber.AutoSize = True
        Me.LblFillNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFillNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFillNumber.Location = New System.Drawing.Point(13, 88)
        Me.LblFillNumber.Name = "LblFillNumber"
        Me.LblFillNumber.Size = New System.Drawing.Size(26, 17)
        Me.LblFillNumber.TabIndex = 301
        Me.LblFillNumber.Text = "Fill:"
        '
        'BtnNumberFillColor
        '
        Me.BtnNumberFillColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnNumberFillColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnNumberFillColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNumberFillColor.Location = New System.Drawing.Point(52, 84)
        Me.BtnNumberFillColor.Name = "BtnNumberFillColor"
        Me.BtnNumberFillColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnNumberFillColor.TabIndex = 302
        Me.BtnNumberFillColor.TabStop = False
        Me.BtnNumberFillColor.UseVisualStyleBackColor = True
        '
        'CbxNumberFillPattern
        '
        Me.CbxNumberFillPattern.BackColor = System.Drawing.Color.White
        Me.CbxNumberFillPattern.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFillPattern.FormattingEnabled = True
        Me.CbxNumberFillPattern.ItemHeight = 17
        Me.CbxNumberFillPattern.Location = New System.Drawing.Point(81, 84)
        Me.CbxNumberFillPattern.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxNumberFillPattern.Name = "CbxNumberFillPattern"
        Me.CbxNumberFillPattern.Size = New System.Drawing.Size(44, 25)
        Me.CbxNumberFillPattern.TabIndex = 303
        Me.CbxNumberFillPattern.TabStop = False
        '
        'GBoxNumber
        '
        Me.GBoxNumber.Controls.Add(Me.BtnFontEditNumber)
        Me.GBoxNumber.Controls.Add(Me.UpDownNumberNCount)
        Me.GBoxNumber.Controls.Add(Me.LblDescNumber)
        Me.GBoxNumber.Controls.Add(Me.LblSizeNumber)
        Me.GBoxNumber.Controls.Add(Me.UpDownNumberSize)
        Me.GBoxNumber.Controls.Add(Me.TxtNumberFontName)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberFillPattern)
        Me.GBoxNumber.Controls.Add(Me.LblFontNumber)
        Me.GBoxNumber.Controls.Add(Me.BtnNumberFillColor)
        Me.GBoxNumber.Controls.Add(Me.BtnNumberFontColor)
        Me.GBoxNumber.Controls.Add(Me.LblFillNumber)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberFontBold)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberLineStyle)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberFontItalic)
        Me.GBoxNumber.Controls.Add(Me.UpDownNumberLineWeight)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberFontUnderline)
        Me.GBoxNumber.Controls.Add(Me.LblLineNumber)
        Me.GBoxNumber.Controls.Add(Me.CbxNumberFontStrike)
        Me.GBoxNumber.Controls.Add(Me.BtnNumberLineColor)
        Me.GBoxNumber.Controls.Add(Me.TxtNumberFontSize)
        Me.GBoxNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxNumber.Location = New System.Drawing.Point(65, 240)
        Me.GBoxNumber.Name = "GBoxNumber"
        Me.GBoxNumber.Size = New System.Drawing.Size(459, 180)
        Me.GBoxNumber.TabIndex = 304
        Me.GBoxNumber.TabStop = False
        Me.GBoxNumber.Text = "Comment number"
        '
        'BtnFontEditNumber
        '
        Me.BtnFontEditNumber.FlatAppearance.BorderSize = 0
        Me.BtnFontEditNumber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEditNumber.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEditNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEditNumber.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEditNumber.Location = New System.Drawing.Point(246, 28)
        Me.BtnFontEditNumber.Name = "BtnFontEditNumber"
        Me.BtnFontEditNumber.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEditNumber.TabIndex = 315
        Me.BtnFontEditNumber.TabStop = False
        Me.BtnFontEditNumber.UseVisualStyleBackColor = True
        '
        'UpDownNumberNCount
        '
        Me.UpDownNumberNCount.BackColor = System.Drawing.Color.White
        Me.UpDownNumberNCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownNumberNCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownNumberNCount.Location = New System.Drawing.Point(243, 137)
        Me.UpDownNumberNCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownNumberNCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownNumberNCount.Name = "UpDownNumberNCount"
        Me.UpDownNumberNCount.Size = New System.Drawing.Size(51, 25)
        Me.UpDownNumberNCount.TabIndex = 314
        Me.UpDownNumberNCount.TabStop = False
        Me.UpDownNumberNCount.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LblDescNumber
        '
        Me.LblDescNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDescNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDescNumber.Location = New System.Drawing.Point(13, 131)
        Me.LblDescNumber.Name = "LblDescNumber"
        Me.LblDescNumber.Size = New System.Drawing.Size(214, 39)
        Me.LblDescNumber.TabIndex = 313
        Me.LblDescNumber.Text = "How many number shapes should be created per one run?"
        '
        'LblSizeNumber
        '
        Me.LblSizeNumber.AutoSize = True
        Me.LblSizeNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSizeNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSizeNumber.Location = New System.Drawing.Point(353, 87)
        Me.LblSizeNumber.Name = "LblSizeNumber"
        Me.LblSizeNumber.Size = New System.Drawing.Size(34, 17)
        Me.LblSizeNumber.TabIndex = 306
        Me.LblSizeNumber.Text = "Size:"
        '
        'UpDownNumberSize
        '
        Me.UpDownNumberSize.BackColor = System.Drawing.Color.White
        Me.UpDownNumberSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownNumberSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownNumberSize.Location = New System.Drawing.Point(390, 85)
        Me.UpDownNumberSize.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UpDownNumberSize.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownNumberSize.Name = "UpDownNumberSize"
        Me.UpDownNumberSize.Size = New System.Drawing.Size(51, 25)
        Me.UpDownNumberSize.TabIndex = 304
        Me.UpDownNumberSize.TabStop = False
        Me.UpDownNumberSize.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'GBoxComment
        '
        Me.GBoxComment.Controls.Add(Me.BtnFontEditComment)
        Me.GBoxComment.Controls.Add(Me.UpDownCommentNCount)
        Me.GBoxComment.Controls.Add(Me.LblDescComment)
        Me.GBoxComment.Controls.Add(Me.LblHeightComment)
        Me.GBoxComment.Controls.Add(Me.LblWidthComment)
        Me.GBoxComment.Controls.Add(Me.UpDownCommentHeight)
        Me.GBoxComment.Controls.Add(Me.LblSizeComment)
        Me.GBoxComment.Controls.Add(Me.UpDownCommentWidth)
        Me.GBoxComment.Controls.Add(Me.CbxCommentRounderCorners)
        Me.GBoxComment.Controls.Add(Me.TxtCommentFontName)
        Me.GBoxComment.Controls.Add(Me.CbxCommentFillPattern)
        Me.GBoxComment.Controls.Add(Me.LblFontComment)
        Me.GBoxComment.Controls.Add(Me.BtnCommentFillColor)
        Me.GBoxComment.Controls.Add(Me.BtnCommentFontColor)
        Me.GBoxComment.Controls.Add(Me.LblFillComment)
        Me.GBoxComment.Controls.Add(Me.CbxCommentFontBold)
        Me.GBoxComment.Controls.Add(Me.CbxCommentLineStyle)
        Me.GBoxComment.Controls.Add(Me.CbxCommentFontItalic)
        Me.GBoxComment.Controls.Add(Me.UpDownCommentLineWeight)
        Me.GBoxComment.Controls.Add(Me.CbxCommentFontUnderline)
        Me.GBoxComment.Controls.Add(Me.LblLineComment)
        Me.GBoxComment.Controls.Add(Me.CbxCommentFontStrike)
        Me.GBoxComment.Controls.Add(Me.BtnCommentLineColor)
        Me.GBoxComment.Controls.Add(Me.TxtCommentFontSize)
        Me.GBoxComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxComment.Location = New System.Drawing.Point(65, 426)
        Me.GBoxComment.Name = "GBoxComment"
        Me.GBoxComment.Size = New System.Drawing.Size(459, 180)
        Me.GBoxComment.TabIndex = 305
        Me.GBoxComment.TabStop = False
        Me.GBoxComment.Text = "Comment box"
        '
        'BtnFontEditComment
        '
        Me.BtnFontEditComment.FlatAppearance.BorderSize = 0
        Me.BtnFontEditComment.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEditComment.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEditComment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEditComment.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEditComment.Location = New System.Drawing.Point(246, 28)
        Me.BtnFontEditComment.Name = "BtnFontEditComment"
        Me.BtnFontEditComment.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEditComment.TabIndex = 313
        Me.BtnFontEditComment.TabStop = False
        Me.BtnFontEditComment.UseVisualStyleBackColor = True
        '
        'UpDownCommentNCount
        '
        Me.UpDownCommentNCount.BackColor = System.Drawing.Color.White
        Me.UpDownCommentNCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownCommentNCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownCommentNCount.Location = New System.Drawing.Point(243, 136)
        Me.UpDownCommentNCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownCommentNCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownCommentNCount.Name = "UpDownCommentNCount"
        Me.UpDownCommentNCount.Size = New System.Drawing.Size(51, 25)
        Me.UpDownCommentNCount.TabIndex = 312
        Me.UpDownCommentNCount.TabStop = False
        Me.UpDownCommentNCount.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LblDescComment
        '
        Me.LblDescComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDescComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDescComment.Location = New System.Drawing.Point(13, 130)
        Me.LblDescComment.Name = "LblDescComment"
        Me.LblDescComment.Size = New System.Drawing.Size(222, 39)
        Me.LblDescComment.TabIndex = 311
        Me.LblDescComment.Text = "How many comment shapes should be created per one run?"
        '
        'LblHeightComment
        '
        Me.LblHeightComment.AutoSize = True
        Me.LblHeightComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHeightComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblHeightComment.Location = New System.Drawing.Point(331, 62)
        Me.LblHeightComment.Name = "LblHeightComment"
        Me.LblHeightComment.Size = New System.Drawing.Size(49, 17)
        Me.LblHeightComment.TabIndex = 310
        Me.LblHeightComment.Text = "Height:"
        '
        'LblWidthComment
        '
        Me.LblWidthComment.AutoSize = True
        Me.LblWidthComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblWidthComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblWidthComment.Location = New System.Drawing.Point(387, 62)
        Me.LblWidthComment.Name = "LblWidthComment"
        Me.LblWidthComment.Size = New System.Drawing.Size(45, 17)
        Me.LblWidthComment.TabIndex = 309
        Me.LblWidthComment.Text = "Width:"
        '
        'UpDownCommentHeight
        '
        Me.UpDownCommentHeight.BackColor = System.Drawing.Color.White
        Me.UpDownCommentHeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownCommentHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownCommentHeight.Location = New System.Drawing.Point(334, 84)
        Me.UpDownCommentHeight.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownCommentHeight.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownCommentHeight.Name = "UpDownCommentHeight"
        Me.UpDownCommentHeight.Size = New System.Drawing.Size(51, 25)
        Me.UpDownCommentHeight.TabIndex = 308
        Me.UpDownCommentHeight.TabStop = False
        Me.UpDownCommentHeight.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LblSizeComment
        '
        Me.LblSizeComment.AutoSize = True
        Me.LblSizeComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSizeComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSizeComment.Location = New System.Drawing.Point(297, 88)
        Me.LblSizeComment.Name = "LblSizeComment"
        Me.LblSizeComment.Size = New System.Drawing.Size(34, 17)
        Me.LblSizeComment.TabIndex = 308
        Me.LblSizeComment.Text = "Size:"
        '
        'UpDownCommentWidth
        '
        Me.UpDownCommentWidth.BackColor = System.Drawing.Color.White
        Me.UpDownCommentWidth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownCommentWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownCommentWidth.Location = New System.Drawing.Point(390, 84)
        Me.UpDownCommentWidth.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownCommentWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.UpDownCommentWidth.Name = "UpDownCommentWidth"
        Me.UpDownCommentWidth.Size = New System.Drawing.Size(51, 25)
        Me.UpDownCommentWidth.TabIndex = 307
        Me.UpDownCommentWidth.TabStop = False
        Me.UpDownCommentWidth.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'CbxCommentRounderCorners
        '
        Me.CbxCommentRounderCorners.AutoSize = True
        Me.CbxCommentRounderCorners.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentRounderCorners.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxCommentRounderCorners.Location = New System.Drawing.Point(327, 116)
        Me.CbxCommentRounderCorners.Name = "CbxCommentRounderCorners"
        Me.CbxCommentRounderCorners.Size = New System.Drawing.Size(128, 21)
        Me.CbxCommentRounderCorners.TabIndex = 304
        Me.CbxCommentRounderCorners.TabStop = False
        Me.CbxCommentRounderCorners.Text = "Rounded corners"
        Me.CbxCommentRounderCorners.UseVisualStyleBackColor = True
        '
        'TxtCommentFontName
        '
        Me.TxtCommentFontName.BackColor = System.Drawing.Color.White
        Me.TxtCommentFontName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCommentFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCommentFontName.Location = New System.Drawing.Point(81, 27)
        Me.TxtCommentFontName.Name = "TxtCommentFontName"
        Me.TxtCommentFontName.ReadOnly = True
        Me.TxtCommentFontName.Size = New System.Drawing.Size(189, 25)
        Me.TxtCommentFontName.TabIndex = 216
        Me.TxtCommentFontName.TabStop = False
        Me.TxtCommentFontName.Text = "Arial"
        '
        'CbxCommentFillPattern
        '
        Me.CbxCommentFillPattern.BackColor = System.Drawing.Color.White
        Me.CbxCommentFillPattern.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentFillPattern.FormattingEnabled = True
        Me.CbxCommentFillPattern.ItemHeight = 17
        Me.CbxCommentFillPattern.Location = New System.Drawing.Point(81, 84)
        Me.CbxCommentFillPattern.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxCommentFillPattern.Name = "CbxCommentFillPattern"
        Me.CbxCommentFillPattern.Size = New System.Drawing.Size(44, 25)
        Me.CbxCommentFillPattern.TabIndex = 303
        Me.CbxCommentFillPattern.TabStop = False
        '
        'LblFontComment
        '
        Me.LblFontComment.AutoSize = True
        Me.LblFontComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFontComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFontComment.Location = New System.Drawing.Point(13, 31)
        Me.LblFontComment.Name = "LblFontComment"
        Me.LblFontComment.Size = New System.Drawing.Size(36, 17)
        Me.LblFontComment.TabIndex = 194
        Me.LblFontComment.Text = "Font:"
        '
        'BtnCommentFillColor
        '
        Me.BtnCommentFillColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnCommentFillColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnCommentFillColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCommentFillColor.Location = New System.Drawing.Point(52, 84)
        Me.BtnCommentFillColor.Name = "BtnCommentFillColor"
        Me.BtnCommentFillColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnCommentFillColor.TabIndex = 302
        Me.BtnCommentFillColor.TabStop = False
        Me.BtnCommentFillColor.UseVisualStyleBackColor = True
        '
        'BtnCommentFontColor
        '
        Me.BtnCommentFontColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnCommentFontColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnCommentFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCommentFontColor.Location = New System.Drawing.Point(52, 27)
        Me.BtnCommentFontColor.Name = "BtnCommentFontColor"
        Me.BtnCommentFontColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnCommentFontColor.TabIndex = 217
        Me.BtnCommentFontColor.TabStop = False
        Me.BtnCommentFontColor.UseVisualStyleBackColor = True
        '
        'LblFillComment
        '
        Me.LblFillComment.AutoSize = True
        Me.LblFillComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFillComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFillComment.Location = New System.Drawing.Point(13, 89)
        Me.LblFillComment.Name = "LblFillComment"
        Me.LblFillComment.Size = New System.Drawing.Size(26, 17)
        Me.LblFillComment.TabIndex = 301
        Me.LblFillComment.Text = "Fill:"
        '
        'CbxCommentFontBold
        '
        Me.CbxCommentFontBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCommentFontBold.AutoCheck = False
        Me.CbxCommentFontBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontBold.FlatAppearance.BorderSize = 0
        Me.CbxCommentFontBold.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCommentFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCommentFontBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentFontBold.ForeColor = System.Drawing.Color.White
        Me.CbxCommentFontBold.Location = New System.Drawing.Point(334, 27)
        Me.CbxCommentFontBold.Name = "CbxCommentFontBold"
        Me.CbxCommentFontBold.Size = New System.Drawing.Size(25, 25)
        Me.CbxCommentFontBold.TabIndex = 218
        Me.CbxCommentFontBold.TabStop = False
        Me.CbxCommentFontBold.Text = "B"
        Me.CbxCommentFontBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCommentFontBold.UseVisualStyleBackColor = False
        '
        'CbxCommentLineStyle
        '
        Me.CbxCommentLineStyle.BackColor = System.Drawing.Color.White
        Me.CbxCommentLineStyle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentLineStyle.FormattingEnabled = True
        Me.CbxCommentLineStyle.Location = New System.Drawing.Point(81, 55)
        Me.CbxCommentLineStyle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxCommentLineStyle.Name = "CbxCommentLineStyle"
        Me.CbxCommentLineStyle.Size = New System.Drawing.Size(44, 25)
        Me.CbxCommentLineStyle.TabIndex = 300
        Me.CbxCommentLineStyle.TabStop = False
        '
        'CbxCommentFontItalic
        '
        Me.CbxCommentFontItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCommentFontItalic.AutoCheck = False
        Me.CbxCommentFontItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontItalic.FlatAppearance.BorderSize = 0
        Me.CbxCommentFontItalic.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCommentFontItalic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontItalic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCommentFontItalic.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentFontItalic.ForeColor = System.Drawing.Color.White
        Me.CbxCommentFontItalic.Location = New System.Drawing.Point(362, 27)
        Me.CbxCommentFontItalic.Name = "CbxCommentFontItalic"
        Me.CbxCommentFontItalic.Size = New System.Drawing.Size(25, 25)
        Me.CbxCommentFontItalic.TabIndex = 219
        Me.CbxCommentFontItalic.TabStop = False
        Me.CbxCommentFontItalic.Text = "I"
        Me.CbxCommentFontItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCommentFontItalic.UseVisualStyleBackColor = False
        '
        'UpDownCommentLineWeight
        '
        Me.UpDownCommentLineWeight.BackColor = System.Drawing.Color.White
        Me.UpDownCommentLineWeight.DecimalPlaces = 2
        Me.UpDownCommentLineWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownCommentLineWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownCommentLineWeight.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownCommentLineWeight.Location = New System.Drawing.Point(131, 55)
        Me.UpDownCommentLineWeight.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownCommentLineWeight.Name = "UpDownCommentLineWeight"
        Me.UpDownCommentLineWeight.Size = New System.Drawing.Size(60, 25)
        Me.UpDownCommentLineWeight.TabIndex = 299
        Me.UpDownCommentLineWeight.TabStop = False
        Me.UpDownCommentLineWeight.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxCommentFontUnderline
        '
        Me.CbxCommentFontUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCommentFontUnderline.AutoCheck = False
        Me.CbxCommentFontUnderline.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontUnderline.FlatAppearance.BorderSize = 0
        Me.CbxCommentFontUnderline.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCommentFontUnderline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontUnderline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCommentFontUnderline.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentFontUnderline.ForeColor = System.Drawing.Color.White
        Me.CbxCommentFontUnderline.Location = New System.Drawing.Point(390, 27)
        Me.CbxCommentFontUnderline.Name = "CbxCommentFontUnderline"
        Me.CbxCommentFontUnderline.Size = New System.Drawing.Size(25, 25)
        Me.CbxCommentFontUnderline.TabIndex = 220
        Me.CbxCommentFontUnderline.TabStop = False
        Me.CbxCommentFontUnderline.Text = "U"
        Me.CbxCommentFontUnderline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCommentFontUnderline.UseVisualStyleBackColor = False
        '
        'LblLineComment
        '
        Me.LblLineComment.AutoSize = True
        Me.LblLineComment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLineComment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblLineComment.Location = New System.Drawing.Point(13, 59)
        Me.LblLineComment.Name = "LblLineComment"
        Me.LblLineComment.Size = New System.Drawing.Size(34, 17)
        Me.LblLineComment.TabIndex = 298
        Me.LblLineComment.Text = "Line:"
        '
        'CbxCommentFontStrike
        '
        Me.CbxCommentFontStrike.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxCommentFontStrike.AutoCheck = False
        Me.CbxCommentFontStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontStrike.FlatAppearance.BorderSize = 0
        Me.CbxCommentFontStrike.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxCommentFontStrike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontStrike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxCommentFontStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxCommentFontStrike.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCommentFontStrike.ForeColor = System.Drawing.Color.White
        Me.CbxCommentFontStrike.Location = New System.Drawing.Point(418, 27)
        Me.CbxCommentFontStrike.Name = "CbxCommentFontStrike"
        Me.CbxCommentFontStrike.Size = New System.Drawing.Size(25, 25)
        Me.CbxCommentFontStrike.TabIndex = 221
        Me.CbxCommentFontStrike.TabStop = False
        Me.CbxCommentFontStrike.Text = "S"
        Me.CbxCommentFontStrike.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxCommentFontStrike.UseVisualStyleBackColor = False
        '
        'BtnCommentLineColor
        '
        Me.BtnCommentLineColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnCommentLineColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnCommentLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCommentLineColor.Location = New System.Drawing.Point(52, 55)
        Me.BtnCommentLineColor.Name = "BtnCommentLineColor"
        Me.BtnCommentLineColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnCommentLineColor.TabIndex = 297
        Me.BtnCommentLineColor.TabStop = False
        Me.BtnCommentLineColor.UseVisualStyleBackColor = True
        '
        'TxtCommentFontSize
        '
        Me.TxtCommentFontSize.BackColor = System.Drawing.Color.White
        Me.TxtCommentFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCommentFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCommentFontSize.Location = New System.Drawing.Point(276, 27)
        Me.TxtCommentFontSize.Name = "TxtCommentFontSize"
        Me.TxtCommentFontSize.ReadOnly = True
        Me.TxtCommentFontSize.Size = New System.Drawing.Size(52, 25)
        Me.TxtCommentFontSize.TabIndex = 236
        Me.TxtCommentFontSize.TabStop = False
        Me.TxtCommentFontSize.Text = "10"
        '
        'ImageListPatternComments
        '
        Me.ImageListPatternComments.ImageStream = CType(resources.GetObject("ImageListPatternComments.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatternComments.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatternComments.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListPatternComments.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListPatternComments.Images.SetKeyName(2, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(3, "3_M_DarkHorizontal.png")
        Me.ImageListPatternComments.Images.SetKeyName(4, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(5, "5_M_DarkVertical.png")
        Me.ImageListPatternComments.Images.SetKeyName(6, "6_M_DashedDownwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(7, "7_M_DashedHorizontal.png")
        Me.ImageListPatternComments.Images.SetKeyName(8, "8_M_DashedUpwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(9, "9_M_DashedVertical.png")
        Me.ImageListPatternComments.Images.SetKeyName(10, "10_M_DiagonalBrick.png")
        Me.ImageListPatternComments.Images.SetKeyName(11, "11_M_Divot.png")
        Me.ImageListPatternComments.Images.SetKeyName(12, "12_M_DottedDiamond.png")
        Me.ImageListPatternComments.Images.SetKeyName(13, "13_M_DottedGrid.png")
        Me.ImageListPatternComments.Images.SetKeyName(14, "14_M_Horizontal.png")
        Me.ImageListPatternComments.Images.SetKeyName(15, "15_M_HorizontalBrick.png")
        Me.ImageListPatternComments.Images.SetKeyName(16, "16_M_LargeCheckerBoard.png")
        Me.ImageListPatternComments.Images.SetKeyName(17, "17_M_LargeConfetti.png")
        Me.ImageListPatternComments.Images.SetKeyName(18, "18_M_LargeGrid.png")
        Me.ImageListPatternComments.Images.SetKeyName(19, "19_M_LightDownwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(20, "20_M_LightUpwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(21, "21_M_NarrowHorizontal.png")
        Me.ImageListPatternComments.Images.SetKeyName(22, "22_M_NarrowVertical.png")
        Me.ImageListPatternComments.Images.SetKeyName(23, "23_M_OutlinedDiamond.png")
        Me.ImageListPatternComments.Images.SetKeyName(24, "24_M_Percent5.png")
        Me.ImageListPatternComments.Images.SetKeyName(25, "25_M_Percent10.png")
        Me.ImageListPatternComments.Images.SetKeyName(26, "26_M_Percent20.png")
        Me.ImageListPatternComments.Images.SetKeyName(27, "27_M_Percent25.png")
        Me.ImageListPatternComments.Images.SetKeyName(28, "28_M_Percent30.png")
        Me.ImageListPatternComments.Images.SetKeyName(29, "29_M_Percent40.png")
        Me.ImageListPatternComments.Images.SetKeyName(30, "30_M_Percent50.png")
        Me.ImageListPatternComments.Images.SetKeyName(31, "31_M_Percent60.png")
        Me.ImageListPatternComments.Images.SetKeyName(32, "32_M_Percent70.png")
        Me.ImageListPatternComments.Images.SetKeyName(33, "33_M_Percent75.png")
        Me.ImageListPatternComments.Images.SetKeyName(34, "34_M_Percent80.png")
        Me.ImageListPatternComments.Images.SetKeyName(35, "35_M_Percent90.png")
        Me.ImageListPatternComments.Images.SetKeyName(36, "36_M_Plaid.png")
        Me.ImageListPatternComments.Images.SetKeyName(37, "37_M_Shingle.png")
        Me.ImageListPatternComments.Images.SetKeyName(38, "38_M_SmallCheckerBoard.png")
        Me.ImageListPatternComments.Images.SetKeyName(39, "39_M_SmallConfetti.png")
        Me.ImageListPatternComments.Images.SetKeyName(40, "40_M_SmallGrid.png")
        Me.ImageListPatternComments.Images.SetKeyName(41, "41_M_SolidDiamond.png")
        Me.ImageListPatternComments.Images.SetKeyName(42, "42_M_Sphere.png")
        Me.ImageListPatternComments.Images.SetKeyName(43, "43_M_Trellis.png")
        Me.ImageListPatternComments.Images.SetKeyName(44, "44_M_Vertical.png")
        Me.ImageListPatternComments.Images.SetKeyName(45, "45_M_Wave.png")
        Me.ImageListPatternComments.Images.SetKeyName(46, "46_M_Weave.png")
        Me.ImageListPatternComments.Images.SetKeyName(47, "47_M_WideDownwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(48, "48_M_WideUpwardDiagonal.png")
        Me.ImageListPatternComments.Images.SetKeyName(49, "49_M_ZigZag.png")
        '
        'ImageListLinePatternComments
        '
        Me.ImageListLinePatternComments.ImageStream = CType(resources.GetObject("ImageListLinePatternComments.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLinePatternComments.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLinePatternComments.Images.SetKeyName(0, "0_Solid.png")
        Me.ImageListLinePatternComments.Images.SetKeyName(1, "1_Dot.png")
        Me.ImageListLinePatternComments.Images.SetKeyName(2, "2_Dash.png")
        Me.ImageListLinePatternComments.Images.SetKeyName(3, "3_Dash_dot.png")
        Me.ImageListLinePatternComments.Images.SetKeyName(4, "4_Dash_dot_dot.png")
        '
        'PbNumber
        '
        Me.PbNumber.Location = New System.Drawing.Point(65, 76)
        Me.PbNumber.Name = "PbNumber"
        Me.PbNumber.Size = New System.Drawing.Size(40, 40)
        Me.PbNumber.TabIndex = 296
        Me.PbNumber.TabStop = False
        '
        'PbComment
        '
        Me.PbComment.Location = New System.Drawing.Point(111, 76)
        Me.PbComment.Name = "PbComment"
        Me.PbComment.Size = New System.Drawing.Size(412, 142)
        Me.PbComment.TabIndex = 295
        Me.PbComment.TabStop = False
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
        'FrmChtComments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.GBoxComment)
        Me.Controls.Add(Me.GBoxNumber)
        Me.Controls.Add(Me.PbNumber)
        Me.Controls.Add(Me.PbComment)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmChtComments"
        Me.Text = "CommentSettings1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownNumberLineWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxNumber.ResumeLayout(False)
        Me.GBoxNumber.PerformLayout()
        CType(Me.UpDownNumberNCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownNumberSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxComment.ResumeLayout(False)
        Me.GBoxComment.PerformLayout()
        CType(Me.UpDownCommentNCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownCommentHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownCommentWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownCommentLineWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
