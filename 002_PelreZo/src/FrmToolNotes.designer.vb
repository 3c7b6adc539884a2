Partial Class FrmToolNotes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmToolNotes))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.GBoxNoteNew = New System.Windows.Forms.GroupBox()
        Me.BtnFontEditNew = New System.Windows.Forms.Button()
        Me.UpDownLineWeightNew = New System.Windows.Forms.NumericUpDown()
        Me.CbxPatternFillNew = New System.Windows.Forms.ComboBox()
        Me.CbxStyleBorderNew = New System.Windows.Forms.ComboBox()
        Me.LblFont0 = New System.Windows.Forms.Label()
        Me.BtnColorFontNew = New System.Windows.Forms.Button()
        Me.BtnColorBorderNew = New System.Windows.Forms.Button()
        Me.LblLine0 = New System.Windows.Forms.Label()
        Me.LblFill0 = New System.Windows.Forms.Label()
        Me.BtnColorFillNew = New System.Windows.Forms.Button()
        Me.TxtFontSizeNew = New System.Windows.Forms.TextBox()
        Me.CbxFontStrikeNew = New System.Windows.Forms.CheckBox()
        Me.CbxFontUnderlineNew = New System.Windows.Forms.CheckBox()
        Me.CbxFontItalicNew = New System.Windows.Forms.CheckBox()
        Me.CbxFontBoldNew = New System.Windows.Forms.CheckBox()
        Me.TxtFontNameNew = New System.Windows.Forms.TextBox()
        Me.CbxFitNew = New System.Windows.Forms.CheckBox()
        Me.GBoxNotes = New System.Windows.Forms.GroupBox()
        Me.GBoxStyle3 = New System.Windows.Forms.GroupBox()
        Me.BtnFontEdit3 = New System.Windows.Forms.Button()
        Me.UpDownLineWeight3 = New System.Windows.Forms.NumericUpDown()
        Me.CbxPatternFill3 = New System.Windows.Forms.ComboBox()
        Me.CbxStyleBorder3 = New System.Windows.Forms.ComboBox()
        Me.TxtFontName3 = New System.Windows.Forms.TextBox()
        Me.CbxFit3 = New System.Windows.Forms.CheckBox()
        Me.CbxFontBold3 = New System.Windows.Forms.CheckBox()
        Me.LblFont3 = New System.Windows.Forms.Label()
        Me.CbxFontItalic3 = New System.Windows.Forms.CheckBox()
        Me.LblFill3 = New System.Windows.Forms.Label()
        Me.CbxFontUnderline3 = New System.Windows.Forms.CheckBox()
        Me.LblLine3 = New System.Windows.Forms.Label()
        Me.CbxFontStrike3 = New System.Windows.Forms.CheckBox()
        Me.BtnColorFont3 = New System.Windows.Forms.Button()
        Me.TxtFontSize3 = New System.Windows.Forms.TextBox()
        Me.BtnColorBorder3 = New System.Windows.Forms.Button()
        Me.BtnColorFill3 = New System.Windows.Forms.Button()
        Me.GBoxStyle2 = New System.Windows.Forms.GroupBox()
        Me.BtnFontEdit2 = New System.Windows.Forms.Button()
        Me.UpDownLineWeight2 = New System.Windows.Forms.NumericUpDown()
        Me.CbxPatternFill2 = New System.Windows.Forms.ComboBox()
        Me.LblFont2 = New System.Windows.Forms.Label()
        Me.CbxStyleBorder2 = New System.Windows.Forms.ComboBox()
        Me.CbxFit2 = New System.Windows.Forms.CheckBox()
        Me.TxtFontName2 = New System.Windows.Forms.TextBox()
        Me.CbxFontBold2 = New System.Windows.Forms.CheckBox()
        Me.CbxFontItalic2 = New System.Windows.Forms.CheckBox()
        Me.CbxFontUnderline2 = New System.Windows.Forms.CheckBox()
        Me.LblFill2 = New System.Windows.Forms.Label()
        Me.CbxFontStrike2 = New System.Windows.Forms.CheckBox()
        Me.LblLine2 = New System.Windows.Forms.Label()
        Me.TxtFontSize2 = New System.Windows.Forms.TextBox()
        Me.BtnColorFill2 = New System.Windows.Forms.Button()
        Me.BtnColorFont2 = New System.Windows.Forms.Button()
        Me.BtnColorBorder2 = New System.Windows.Forms.Button()
        Me.GBoxStyle1 = New System.Windows.Forms.GroupBox()
        Me.BtnFontEdit1 = New System.Windows.Forms.Button()
        Me.UpDownLineWeight1 = New System.Windows.Forms.NumericUpDown()
        Me.CbxPatternFill1 = New System.Windows.Forms.ComboBox()
        Me.CbxStyleBorder1 = New System.Windows.Forms.ComboBox()
        Me.LblFont1 = New System.Windows.Forms.Label()
        Me.CbxFit1 = New System.Windows.Forms.CheckBox()
        Me.TxtFontName1 = New System.Windows.Forms.TextBox()
        Me.CbxFontBold1 = New System.Windows.Forms.CheckBox()
        Me.CbxFontItalic1 = New System.Windows.Forms.CheckBox()
        Me.CbxFontUnderline1 = New System.Windows.Forms.CheckBox()
        Me.CbxFontStrike1 = New System.Windows.Forms.CheckBox()
        Me.TxtFontSize1 = New System.Windows.Forms.TextBox()
        Me.BtnColorFill1 = New System.Windows.Forms.Button()
        Me.LblFill1 = New System.Windows.Forms.Label()
        Me.BtnColorFont1 = New System.Windows.Forms.Button()
        Me.LblLine1 = New System.Windows.Forms.Label()
        Me.BtnColorBorder1 = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.ImageListPatternFill = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListPatternLine = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxNoteNew.SuspendLayout()
        CType(Me.UpDownLineWeightNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxNotes.SuspendLayout()
        Me.GBoxStyle3.SuspendLayout()
        CType(Me.UpDownLineWeight3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxStyle2.SuspendLayout()
        CType(Me.UpDownLineWeight2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxStyle1.SuspendLayout()
        CType(Me.UpDownLineWeight1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.TabIndex = 215
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Comment32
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
        Me.LblTitle.Text = "Notes"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxNoteNew
        '
        Me.GBoxNoteNew.Controls.Add(Me.BtnFontEditNew)
        Me.GBoxNoteNew.Controls.Add(Me.UpDownLineWeightNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxPatternFillNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxStyleBorderNew)
        Me.GBoxNoteNew.Controls.Add(Me.LblFont0)
        Me.GBoxNoteNew.Controls.Add(Me.BtnColorFontNew)
        Me.GBoxNoteNew.Controls.Add(Me.BtnColorBorderNew)
        Me.GBoxNoteNew.Controls.Add(Me.LblLine0)
        Me.GBoxNoteNew.Controls.Add(Me.LblFill0)
        Me.GBoxNoteNew.Controls.Add(Me.BtnColorFillNew)
        Me.GBoxNoteNew.Controls.Add(Me.TxtFontSizeNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxFontStrikeNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxFontUnderlineNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxFontItalicNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxFontBoldNew)
        Me.GBoxNoteNew.Controls.Add(Me.TxtFontNameNew)
        Me.GBoxNoteNew.Controls.Add(Me.CbxFitNew)
        Me.GBoxNoteNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxNoteNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxNoteNew.Location = New System.Drawing.Point(20, 71)
        Me.GBoxNoteNew.Name = "GBoxNoteNew"
        Me.GBoxNoteNew.Size = New System.Drawing.Size(601, 127)
        Me.GBoxNoteNew.TabIndex = 216
        Me.GBoxNoteNew.TabStop = False
        Me.GBoxNoteNew.Text = "New notes formatting"
        '
        'BtnFontEditNew
        '
        Me.BtnFontEditNew.FlatAppearance.BorderSize = 0
        Me.BtnFontEditNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEditNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEditNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEditNew.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEditNew.Location = New System.Drawing.Point(264, 32)
        Me.BtnFontEditNew.Name = "BtnFontEditNew"
        Me.BtnFontEditNew.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEditNew.TabIndex = 296
        Me.BtnFontEditNew.TabStop = False
        Me.BtnFontEditNew.UseVisualStyleBackColor = True
        '
        'UpDownLineWeightNew
        '
        Me.UpDownLineWeightNew.BackColor = System.Drawing.Color.White
        Me.UpDownLineWeightNew.DecimalPlaces = 2
        Me.UpDownLineWeightNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLineWeightNew.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLineWeightNew.Location = New System.Drawing.Point(149, 59)
        Me.UpDownLineWeightNew.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLineWeightNew.Name = "UpDownLineWeightNew"
        Me.UpDownLineWeightNew.Size = New System.Drawing.Size(60, 25)
        Me.UpDownLineWeightNew.TabIndex = 300
        Me.UpDownLineWeightNew.TabStop = False
        Me.UpDownLineWeightNew.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxPatternFillNew
        '
        Me.CbxPatternFillNew.BackColor = System.Drawing.Color.White
        Me.CbxPatternFillNew.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPatternFillNew.FormattingEnabled = True
        Me.CbxPatternFillNew.Location = New System.Drawing.Point(99, 88)
        Me.CbxPatternFillNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxPatternFillNew.Name = "CbxPatternFillNew"
        Me.CbxPatternFillNew.Size = New System.Drawing.Size(44, 25)
        Me.CbxPatternFillNew.TabIndex = 302
        Me.CbxPatternFillNew.TabStop = False
        '
        'CbxStyleBorderNew
        '
        Me.CbxStyleBorderNew.BackColor = System.Drawing.Color.White
        Me.CbxStyleBorderNew.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxStyleBorderNew.FormattingEnabled = True
        Me.CbxStyleBorderNew.Location = New System.Drawing.Point(99, 59)
        Me.CbxStyleBorderNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxStyleBorderNew.Name = "CbxStyleBorderNew"
        Me.CbxStyleBorderNew.Size = New System.Drawing.Size(44, 25)
        Me.CbxStyleBorderNew.TabIndex = 301
        Me.CbxStyleBorderNew.TabStop = False
        '
        'LblFont0
        '
        Me.LblFont0.AutoSize = True
        Me.LblFont0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFont0.ForeColor = System.Drawing.Color.Black
        Me.LblFont0.Location = New System.Drawing.Point(30, 34)
        Me.LblFont0.Name = "LblFont0"
        Me.LblFont0.Size = New System.Drawing.Size(36, 17)
        Me.LblFont0.TabIndex = 301
        Me.LblFont0.Text = "Font:"
        '
        'BtnColorFontNew
        '
        Me.BtnColorFontNew.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFontNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFontNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFontNew.Location = New System.Drawing.Point(70, 31)
        Me.BtnColorFontNew.Name = "BtnColorFontNew"
        Me.BtnColorFontNew.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFontNew.TabIndex = 300
        Me.BtnColorFontNew.TabStop = False
        Me.BtnColorFontNew.UseVisualStyleBackColor = True
        '
        'BtnColorBorderNew
        '
        Me.BtnColorBorderNew.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorBorderNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorBorderNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorBorderNew.Location = New System.Drawing.Point(70, 59)
        Me.BtnColorBorderNew.Name = "BtnColorBorderNew"
        Me.BtnColorBorderNew.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorBorderNew.TabIndex = 299
        Me.BtnColorBorderNew.TabStop = False
        Me.BtnColorBorderNew.UseVisualStyleBackColor = True
        '
        'LblLine0
        '
        Me.LblLine0.AutoSize = True
        Me.LblLine0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLine0.ForeColor = System.Drawing.Color.Black
        Me.LblLine0.Location = New System.Drawing.Point(30, 63)
        Me.LblLine0.Name = "LblLine0"
        Me.LblLine0.Size = New System.Drawing.Size(34, 17)
        Me.LblLine0.TabIndex = 298
        Me.LblLine0.Text = "Line:"
        '
        'LblFill0
        '
        Me.LblFill0.AutoSize = True
        Me.LblFill0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFill0.ForeColor = System.Drawing.Color.Black
        Me.LblFill0.Location = New System.Drawing.Point(30, 92)
        Me.LblFill0.Name = "LblFill0"
        Me.LblFill0.Size = New System.Drawing.Size(26, 17)
        Me.LblFill0.TabIndex = 297
        Me.LblFill0.Text = "Fill:"
        '
        'BtnColorFillNew
        '
        Me.BtnColorFillNew.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFillNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFillNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFillNew.Location = New System.Drawing.Point(70, 88)
        Me.BtnColorFillNew.Name = "BtnColorFillNew"
        Me.BtnColorFillNew.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFillNew.TabIndex = 296
        Me.BtnColorFillNew.TabStop = False
        Me.BtnColorFillNew.UseVisualStyleBackColor = True
        '
        'TxtFontSizeNew
        '
        Me.TxtFontSizeNew.BackColor = System.Drawing.Color.White
        Me.TxtFontSizeNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontSizeNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontSizeNew.Location = New System.Drawing.Point(294, 31)
        Me.TxtFontSizeNew.Name = "TxtFontSizeNew"
        Me.TxtFontSizeNew.ReadOnly = True
        Me.TxtFontSizeNew.Size = New System.Drawing.Size(36, 25)
        Me.TxtFontSizeNew.TabIndex = 292
        Me.TxtFontSizeNew.TabStop = False
        '
        'CbxFontStrikeNew
        '
        Me.CbxFontStrikeNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontStrikeNew.AutoCheck = False
        Me.CbxFontStrikeNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrikeNew.FlatAppearance.BorderSize = 0
        Me.CbxFontStrikeNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontStrikeNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrikeNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrikeNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontStrikeNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontStrikeNew.ForeColor = System.Drawing.Color.White
        Me.CbxFontStrikeNew.Location = New System.Drawing.Point(420, 31)
        Me.CbxFontStrikeNew.Name = "CbxFontStrikeNew"
        Me.CbxFontStrikeNew.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontStrikeNew.TabIndex = 291
        Me.CbxFontStrikeNew.TabStop = False
        Me.CbxFontStrikeNew.Text = "S"
        Me.CbxFontStrikeNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontStrikeNew.UseVisualStyleBackColor = False
        '
        'CbxFontUnderlineNew
        '
        Me.CbxFontUnderlineNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontUnderlineNew.AutoCheck = False
        Me.CbxFontUnderlineNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderlineNew.FlatAppearance.BorderSize = 0
        Me.CbxFontUnderlineNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontUnderlineNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderlineNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderlineNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontUnderlineNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontUnderlineNew.ForeColor = System.Drawing.Color.White
        Me.CbxFontUnderlineNew.Location = New System.Drawing.Point(392, 31)
        Me.CbxFontUnderlineNew.Name = "CbxFontUnderlineNew"
        Me.CbxFontUnderlineNew.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontUnderlineNew.TabIndex = 290
        Me.CbxFontUnderlineNew.TabStop = False
        Me.CbxFontUnderlineNew.Text = "U"
        Me.CbxFontUnderlineNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontUnderlineNew.UseVisualStyleBackColor = False
        '
        'CbxFontItalicNew
        '
        Me.CbxFontItalicNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontItalicNew.AutoCheck = False
        Me.CbxFontItalicNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalicNew.FlatAppearance.BorderSize = 0
        Me.CbxFontItalicNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontItalicNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalicNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalicNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontItalicNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontItalicNew.ForeColor = System.Drawing.Color.White
        Me.CbxFontItalicNew.Location = New System.Drawing.Point(364, 31)
        Me.CbxFontItalicNew.Name = "CbxFontItalicNew"
        Me.CbxFontItalicNew.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontItalicNew.TabIndex = 289
        Me.CbxFontItalicNew.TabStop = False
        Me.CbxFontItalicNew.Text = "I"
        Me.CbxFontItalicNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontItalicNew.UseVisualStyleBackColor = False
        '
        'CbxFontBoldNew
        '
        Me.CbxFontBoldNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontBoldNew.AutoCheck = False
        Me.CbxFontBoldNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBoldNew.FlatAppearance.BorderSize = 0
        Me.CbxFontBoldNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontBoldNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBoldNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBoldNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontBoldNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontBoldNew.ForeColor = System.Drawing.Color.White
        Me.CbxFontBoldNew.Location = New System.Drawing.Point(336, 31)
        Me.CbxFontBoldNew.Name = "CbxFontBoldNew"
        Me.CbxFontBoldNew.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontBoldNew.TabIndex = 288
        Me.CbxFontBoldNew.TabStop = False
        Me.CbxFontBoldNew.Text = "B"
        Me.CbxFontBoldNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontBoldNew.UseVisualStyleBackColor = False
        '
        'TxtFontNameNew
        '
        Me.TxtFontNameNew.BackColor = System.Drawing.Color.White
        Me.TxtFontNameNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontNameNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontNameNew.Location = New System.Drawing.Point(99, 31)
        Me.TxtFontNameNew.Name = "TxtFontNameNew"
        Me.TxtFontNameNew.ReadOnly = True
        Me.TxtFontNameNew.Size = New System.Drawing.Size(189, 25)
        Me.TxtFontNameNew.TabIndex = 287
        Me.TxtFontNameNew.TabStop = False
        '
        'CbxFitNew
        '
        Me.CbxFitNew.AutoSize = True
        Me.CbxFitNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFitNew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFitNew.Location = New System.Drawing.Point(453, 34)
        Me.CbxFitNew.Name = "CbxFitNew"
        Me.CbxFitNew.Size = New System.Drawing.Size(137, 21)
        Me.CbxFitNew.TabIndex = 286
        Me.CbxFitNew.TabStop = False
        Me.CbxFitNew.Text = "Fit note size to text"
        Me.CbxFitNew.UseVisualStyleBackColor = True
        '
        'GBoxNotes
        '
        Me.GBoxNotes.Controls.Add(Me.GBoxStyle3)
        Me.GBoxNotes.Controls.Add(Me.GBoxStyle2)
        Me.GBoxNotes.Controls.Add(Me.GBoxStyle1)
        Me.GBoxNotes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GBoxNotes.Location = New System.Drawing.Point(20, 204)
        Me.GBoxNotes.Name = "GBoxNotes"
        Me.GBoxNotes.Size = New System.Drawing.Size(601, 386)
        Me.GBoxNotes.TabIndex = 217
        Me.GBoxNotes.TabStop = False
        Me.GBoxNotes.Text = "Existing notes cycle"
        '
        'GBoxStyle3
        '
        Me.GBoxStyle3.Controls.Add(Me.BtnFontEdit3)
        Me.GBoxStyle3.Controls.Add(Me.UpDownLineWeight3)
        Me.GBoxStyle3.Controls.Add(Me.CbxPatternFill3)
        Me.GBoxStyle3.Controls.Add(Me.CbxStyleBorder3)
        Me.GBoxStyle3.Controls.Add(Me.TxtFontName3)
        Me.GBoxStyle3.Controls.Add(Me.CbxFit3)
        Me.GBoxStyle3.Controls.Add(Me.CbxFontBold3)
        Me.GBoxStyle3.Controls.Add(Me.LblFont3)
        Me.GBoxStyle3.Controls.Add(Me.CbxFontItalic3)
        Me.GBoxStyle3.Controls.Add(Me.LblFill3)
        Me.GBoxStyle3.Controls.Add(Me.CbxFontUnderline3)
        Me.GBoxStyle3.Controls.Add(Me.LblLine3)
        Me.GBoxStyle3.Controls.Add(Me.CbxFontStrike3)
        Me.GBoxStyle3.Controls.Add(Me.BtnColorFont3)
        Me.GBoxStyle3.Controls.Add(Me.TxtFontSize3)
        Me.GBoxStyle3.Controls.Add(Me.BtnColorBorder3)
        Me.GBoxStyle3.Controls.Add(Me.BtnColorFill3)
        Me.GBoxStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxStyle3.Location = New System.Drawing.Point(7, 264)
        Me.GBoxStyle3.Name = "GBoxStyle3"
        Me.GBoxStyle3.Size = New System.Drawing.Size(587, 115)
        Me.GBoxStyle3.TabIndex = 346
        Me.GBoxStyle3.TabStop = False
        Me.GBoxStyle3.Text = "Style 3"
        '
        'BtnFontEdit3
        '
        Me.BtnFontEdit3.FlatAppearance.BorderSize = 0
        Me.BtnFontEdit3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEdit3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEdit3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEdit3.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEdit3.Location = New System.Drawing.Point(257, 23)
        Me.BtnFontEdit3.Name = "BtnFontEdit3"
        Me.BtnFontEdit3.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEdit3.TabIndex = 342
        Me.BtnFontEdit3.TabStop = False
        Me.BtnFontEdit3.UseVisualStyleBackColor = True
        '
        'UpDownLineWeight3
        '
        Me.UpDownLineWeight3.BackColor = System.Drawing.Color.White
        Me.UpDownLineWeight3.DecimalPlaces = 2
        Me.UpDownLineWeight3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLineWeight3.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLineWeight3.Location = New System.Drawing.Point(142, 50)
        Me.UpDownLineWeight3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLineWeight3.Name = "UpDownLineWeight3"
        Me.UpDownLineWeight3.Size = New System.Drawing.Size(60, 25)
        Me.UpDownLineWeight3.TabIndex = 341
        Me.UpDownLineWeight3.TabStop = False
        Me.UpDownLineWeight3.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxPatternFill3
        '
        Me.CbxPatternFill3.BackColor = System.Drawing.Color.White
        Me.CbxPatternFill3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPatternFill3.FormattingEnabled = True
        Me.CbxPatternFill3.Location = New System.Drawing.Point(92, 79)
        Me.CbxPatternFill3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxPatternFill3.Name = "CbxPatternFill3"
        Me.CbxPatternFill3.Size = New System.Drawing.Size(44, 25)
        Me.CbxPatternFill3.TabIndex = 345
        Me.CbxPatternFill3.TabStop = False
        '
        'CbxStyleBorder3
        '
        Me.CbxStyleBorder3.BackColor = System.Drawing.Color.White
        Me.CbxStyleBorder3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxStyleBorder3.FormattingEnabled = True
        Me.CbxStyleBorder3.Location = New System.Drawing.Point(92, 50)
        Me.CbxStyleBorder3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxStyleBorder3.Name = "CbxStyleBorder3"
        Me.CbxStyleBorder3.Size = New System.Drawing.Size(44, 25)
        Me.CbxStyleBorder3.TabIndex = 344
        Me.CbxStyleBorder3.TabStop = False
        '
        'TxtFontName3
        '
        Me.TxtFontName3.BackColor = System.Drawing.Color.White
        Me.TxtFontName3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontName3.Location = New System.Drawing.Point(92, 22)
        Me.TxtFontName3.Name = "TxtFontName3"
        Me.TxtFontName3.ReadOnly = True
        Me.TxtFontName3.Size = New System.Drawing.Size(189, 25)
        Me.TxtFontName3.TabIndex = 328
        Me.TxtFontName3.TabStop = False
        '
        'CbxFit3
        '
        Me.CbxFit3.AutoSize = True
        Me.CbxFit3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFit3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFit3.Location = New System.Drawing.Point(446, 25)
        Me.CbxFit3.Name = "CbxFit3"
        Me.CbxFit3.Size = New System.Drawing.Size(137, 21)
        Me.CbxFit3.TabIndex = 327
        Me.CbxFit3.TabStop = False
        Me.CbxFit3.Text = "Fit note size to text"
        Me.CbxFit3.UseVisualStyleBackColor = True
        '
        'CbxFontBold3
        '
        Me.CbxFontBold3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontBold3.AutoCheck = False
        Me.CbxFontBold3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold3.FlatAppearance.BorderSize = 0
        Me.CbxFontBold3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontBold3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontBold3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontBold3.ForeColor = System.Drawing.Color.White
        Me.CbxFontBold3.Location = New System.Drawing.Point(329, 22)
        Me.CbxFontBold3.Name = "CbxFontBold3"
        Me.CbxFontBold3.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontBold3.TabIndex = 329
        Me.CbxFontBold3.TabStop = False
        Me.CbxFontBold3.Text = "B"
        Me.CbxFontBold3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontBold3.UseVisualStyleBackColor = False
        '
        'LblFont3
        '
        Me.LblFont3.AutoSize = True
        Me.LblFont3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFont3.ForeColor = System.Drawing.Color.Black
        Me.LblFont3.Location = New System.Drawing.Point(23, 25)
        Me.LblFont3.Name = "LblFont3"
        Me.LblFont3.Size = New System.Drawing.Size(36, 17)
        Me.LblFont3.TabIndex = 343
        Me.LblFont3.Text = "Font:"
        '
        'CbxFontItalic3
        '
        Me.CbxFontItalic3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontItalic3.AutoCheck = False
        Me.CbxFontItalic3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic3.FlatAppearance.BorderSize = 0
        Me.CbxFontItalic3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontItalic3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontItalic3.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontItalic3.ForeColor = System.Drawing.Color.White
        Me.CbxFontItalic3.Location = New System.Drawing.Point(357, 22)
        Me.CbxFontItalic3.Name = "CbxFontItalic3"
        Me.CbxFontItalic3.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontItalic3.TabIndex = 330
        Me.CbxFontItalic3.TabStop = False
        Me.CbxFontItalic3.Text = "I"
        Me.CbxFontItalic3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontItalic3.UseVisualStyleBackColor = False
        '
        'LblFill3
        '
        Me.LblFill3.AutoSize = True
        Me.LblFill3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFill3.ForeColor = System.Drawing.Color.Black
        Me.LblFill3.Location = New System.Drawing.Point(23, 83)
        Me.LblFill3.Name = "LblFill3"
        Me.LblFill3.Size = New System.Drawing.Size(26, 17)
        Me.LblFill3.TabIndex = 342
        Me.LblFill3.Text = "Fill:"
        '
        'CbxFontUnderline3
        '
        Me.CbxFontUnderline3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontUnderline3.AutoCheck = False
        Me.CbxFontUnderline3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline3.FlatAppearance.BorderSize = 0
        Me.CbxFontUnderline3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontUnderline3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontUnderline3.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontUnderline3.ForeColor = System.Drawing.Color.White
        Me.CbxFontUnderline3.Location = New System.Drawing.Point(385, 22)
        Me.CbxFontUnderline3.Name = "CbxFontUnderline3"
        Me.CbxFontUnderline3.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontUnderline3.TabIndex = 331
        Me.CbxFontUnderline3.TabStop = False
        Me.CbxFontUnderline3.Text = "U"
        Me.CbxFontUnderline3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontUnderline3.UseVisualStyleBackColor = False
        '
        'LblLine3
        '
        Me.LblLine3.AutoSize = True
        Me.LblLine3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLine3.ForeColor = System.Drawing.Color.Black
        Me.LblLine3.Location = New System.Drawing.Point(23, 54)
        Me.LblLine3.Name = "LblLine3"
        Me.LblLine3.Size = New System.Drawing.Size(34, 17)
        Me.LblLine3.TabIndex = 341
        Me.LblLine3.Text = "Line:"
        '
        'CbxFontStrike3
        '
        Me.CbxFontStrike3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontStrike3.AutoCheck = False
        Me.CbxFontStrike3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike3.FlatAppearance.BorderSize = 0
        Me.CbxFontStrike3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontStrike3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontStrike3.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontStrike3.ForeColor = System.Drawing.Color.White
        Me.CbxFontStrike3.Location = New System.Drawing.Point(413, 22)
        Me.CbxFontStrike3.Name = "CbxFontStrike3"
        Me.CbxFontStrike3.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontStrike3.TabIndex = 332
        Me.CbxFontStrike3.TabStop = False
        Me.CbxFontStrike3.Text = "S"
        Me.CbxFontStrike3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontStrike3.UseVisualStyleBackColor = False
        '
        'BtnColorFont3
        '
        Me.BtnColorFont3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFont3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFont3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFont3.Location = New System.Drawing.Point(63, 22)
        Me.BtnColorFont3.Name = "BtnColorFont3"
        Me.BtnColorFont3.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFont3.TabIndex = 338
        Me.BtnColorFont3.TabStop = False
        Me.BtnColorFont3.UseVisualStyleBackColor = True
        '
        'TxtFontSize3
        '
        Me.TxtFontSize3.BackColor = System.Drawing.Color.White
        Me.TxtFontSize3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontSize3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontSize3.Location = New System.Drawing.Point(287, 22)
        Me.TxtFontSize3.Name = "TxtFontSize3"
        Me.TxtFontSize3.ReadOnly = True
        Me.TxtFontSize3.Size = New System.Drawing.Size(36, 25)
        Me.TxtFontSize3.TabIndex = 333
        Me.TxtFontSize3.TabStop = False
        '
        'BtnColorBorder3
        '
        Me.BtnColorBorder3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorBorder3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorBorder3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorBorder3.Location = New System.Drawing.Point(63, 50)
        Me.BtnColorBorder3.Name = "BtnColorBorder3"
        Me.BtnColorBorder3.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorBorder3.TabIndex = 335
        Me.BtnColorBorder3.TabStop = False
        Me.BtnColorBorder3.UseVisualStyleBackColor = True
        '
        'BtnColorFill3
        '
        Me.BtnColorFill3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFill3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFill3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFill3.Location = New System.Drawing.Point(63, 79)
        Me.BtnColorFill3.Name = "BtnColorFill3"
        Me.BtnColorFill3.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFill3.TabIndex = 334
        Me.BtnColorFill3.TabStop = False
        Me.BtnColorFill3.UseVisualStyleBackColor = True
        '
        'GBoxStyle2
        '
        Me.GBoxStyle2.Controls.Add(Me.BtnFontEdit2)
        Me.GBoxStyle2.Controls.Add(Me.UpDownLineWeight2)
        Me.GBoxStyle2.Controls.Add(Me.CbxPatternFill2)
        Me.GBoxStyle2.Controls.Add(Me.LblFont2)
        Me.GBoxStyle2.Controls.Add(Me.CbxStyleBorder2)
        Me.GBoxStyle2.Controls.Add(Me.CbxFit2)
        Me.GBoxStyle2.Controls.Add(Me.TxtFontName2)
        Me.GBoxStyle2.Controls.Add(Me.CbxFontBold2)
        Me.GBoxStyle2.Controls.Add(Me.CbxFontItalic2)
        Me.GBoxStyle2.Controls.Add(Me.CbxFontUnderline2)
        Me.GBoxStyle2.Controls.Add(Me.LblFill2)
        Me.GBoxStyle2.Controls.Add(Me.CbxFontStrike2)
        Me.GBoxStyle2.Controls.Add(Me.LblLine2)
        Me.GBoxStyle2.Controls.Add(Me.TxtFontSize2)
        Me.GBoxStyle2.Controls.Add(Me.BtnColorFill2)
        Me.GBoxStyle2.Controls.Add(Me.BtnColorFont2)
        Me.GBoxStyle2.Controls.Add(Me.BtnColorBorder2)
        Me.GBoxStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxStyle2.Location = New System.Drawing.Point(7, 143)
        Me.GBoxStyle2.Name = "GBoxStyle2"
        Me.GBoxStyle2.Size = New System.Drawing.Size(587, 115)
        Me.GBoxStyle2.TabIndex = 345
        Me.GBoxStyle2.TabStop = False
        Me.GBoxStyle2.Text = "Style 2"
        '
        'BtnFontEdit2
        '
        Me.BtnFontEdit2.FlatAppearance.BorderSize = 0
        Me.BtnFontEdit2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEdit2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEdit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEdit2.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEdit2.Location = New System.Drawing.Point(257, 23)
        Me.BtnFontEdit2.Name = "BtnFontEdit2"
        Me.BtnFontEdit2.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEdit2.TabIndex = 341
        Me.BtnFontEdit2.TabStop = False
        Me.BtnFontEdit2.UseVisualStyleBackColor = True
        '
        'UpDownLineWeight2
        '
        Me.UpDownLineWeight2.BackColor = System.Drawing.Color.White
        Me.UpDownLineWeight2.DecimalPlaces = 2
        Me.UpDownLineWeight2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLineWeight2.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLineWeight2.Location = New System.Drawing.Point(142, 50)
        Me.UpDownLineWeight2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLineWeight2.Name = "UpDownLineWeight2"
        Me.UpDownLineWeight2.Size = New System.Drawing.Size(60, 25)
        Me.UpDownLineWeight2.TabIndex = 339
        Me.UpDownLineWeight2.TabStop = False
        Me.UpDownLineWeight2.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxPatternFill2
        '
        Me.CbxPatternFill2.BackColor = System.Drawing.Color.White
        Me.CbxPatternFill2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPatternFill2.FormattingEnabled = True
        Me.CbxPatternFill2.Location = New System.Drawing.Point(92, 79)
        Me.CbxPatternFill2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxPatternFill2.Name = "CbxPatternFill2"
        Me.CbxPatternFill2.Size = New System.Drawing.Size(44, 25)
        Me.CbxPatternFill2.TabIndex = 340
        Me.CbxPatternFill2.TabStop = False
        '
        'LblFont2
        '
        Me.LblFont2.AutoSize = True
        Me.LblFont2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFont2.ForeColor = System.Drawing.Color.Black
        Me.LblFont2.Location = New System.Drawing.Point(23, 26)
        Me.LblFont2.Name = "LblFont2"
        Me.LblFont2.Size = New System.Drawing.Size(36, 17)
        Me.LblFont2.TabIndex = 302
        Me.LblFont2.Text = "Font:"
        '
        'CbxStyleBorder2
        '
        Me.CbxStyleBorder2.BackColor = System.Drawing.Color.White
        Me.CbxStyleBorder2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxStyleBorder2.FormattingEnabled = True
        Me.CbxStyleBorder2.Location = New System.Drawing.Point(92, 50)
        Me.CbxStyleBorder2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxStyleBorder2.Name = "CbxStyleBorder2"
        Me.CbxStyleBorder2.Size = New System.Drawing.Size(44, 25)
        Me.CbxStyleBorder2.TabIndex = 339
        Me.CbxStyleBorder2.TabStop = False
        '
        'CbxFit2
        '
        Me.CbxFit2.AutoSize = True
        Me.CbxFit2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFit2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFit2.Location = New System.Drawing.Point(446, 25)
        Me.CbxFit2.Name = "CbxFit2"
        Me.CbxFit2.Size = New System.Drawing.Size(137, 21)
        Me.CbxFit2.TabIndex = 318
        Me.CbxFit2.TabStop = False
        Me.CbxFit2.Text = "Fit note size to text"
        Me.CbxFit2.UseVisualStyleBackColor = True
        '
        'TxtFontName2
        '
        Me.TxtFontName2.BackColor = System.Drawing.Color.White
        Me.TxtFontName2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontName2.Location = New System.Drawing.Point(92, 22)
        Me.TxtFontName2.Name = "TxtFontName2"
        Me.TxtFontName2.ReadOnly = True
        Me.TxtFontName2.Size = New System.Drawing.Size(189, 25)
        Me.TxtFontName2.TabIndex = 319
        Me.TxtFontName2.TabStop = False
        '
        'CbxFontBold2
        '
        Me.CbxFontBold2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontBold2.AutoCheck = False
        Me.CbxFontBold2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold2.FlatAppearance.BorderSize = 0
        Me.CbxFontBold2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontBold2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontBold2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontBold2.ForeColor = System.Drawing.Color.White
        Me.CbxFontBold2.Location = New System.Drawing.Point(329, 22)
        Me.CbxFontBold2.Name = "CbxFontBold2"
        Me.CbxFontBold2.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontBold2.TabIndex = 320
        Me.CbxFontBold2.TabStop = False
        Me.CbxFontBold2.Text = "B"
        Me.CbxFontBold2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontBold2.UseVisualStyleBackColor = False
        '
        'CbxFontItalic2
        '
        Me.CbxFontItalic2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontItalic2.AutoCheck = False
        Me.CbxFontItalic2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic2.FlatAppearance.BorderSize = 0
        Me.CbxFontItalic2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontItalic2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontItalic2.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontItalic2.ForeColor = System.Drawing.Color.White
        Me.CbxFontItalic2.Location = New System.Drawing.Point(357, 22)
        Me.CbxFontItalic2.Name = "CbxFontItalic2"
        Me.CbxFontItalic2.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontItalic2.TabIndex = 321
        Me.CbxFontItalic2.TabStop = False
        Me.CbxFontItalic2.Text = "I"
        Me.CbxFontItalic2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontItalic2.UseVisualStyleBackColor = False
        '
        'CbxFontUnderline2
        '
        Me.CbxFontUnderline2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontUnderline2.AutoCheck = False
        Me.CbxFontUnderline2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline2.FlatAppearance.BorderSize = 0
        Me.CbxFontUnderline2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontUnderline2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontUnderline2.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontUnderline2.ForeColor = System.Drawing.Color.White
        Me.CbxFontUnderline2.Location = New System.Drawing.Point(385, 22)
        Me.CbxFontUnderline2.Name = "CbxFontUnderline2"
        Me.CbxFontUnderline2.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontUnderline2.TabIndex = 322
        Me.CbxFontUnderline2.TabStop = False
        Me.CbxFontUnderline2.Text = "U"
        Me.CbxFontUnderline2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontUnderline2.UseVisualStyleBackColor = False
        '
        'LblFill2
        '
        Me.LblFill2.AutoSize = True
        Me.LblFill2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFill2.ForeColor = System.Drawing.Color.Black
        Me.LblFill2.Location = New System.Drawing.Point(23, 83)
        Me.LblFill2.Name = "LblFill2"
        Me.LblFill2.Size = New System.Drawing.Size(26, 17)
        Me.LblFill2.TabIndex = 340
        Me.LblFill2.Text = "Fill:"
        '
        'CbxFontStrike2
        '
        Me.CbxFontStrike2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontStrike2.AutoCheck = False
        Me.CbxFontStrike2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike2.FlatAppearance.BorderSize = 0
        Me.CbxFontStrike2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontStrike2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontStrike2.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontStrike2.ForeColor = System.Drawing.Color.White
        Me.CbxFontStrike2.Location = New System.Drawing.Point(413, 22)
        Me.CbxFontStrike2.Name = "CbxFontStrike2"
        Me.CbxFontStrike2.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontStrike2.TabIndex = 323
        Me.CbxFontStrike2.TabStop = False
        Me.CbxFontStrike2.Text = "S"
        Me.CbxFontStrike2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontStrike2.UseVisualStyleBackColor = False
        '
        'LblLine2
        '
        Me.LblLine2.AutoSize = True
        Me.LblLine2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLine2.ForeColor = System.Drawing.Color.Black
        Me.LblLine2.Location = New System.Drawing.Point(23, 54)
        Me.LblLine2.Name = "LblLine2"
        Me.LblLine2.Size = New System.Drawing.Size(34, 17)
        Me.LblLine2.TabIndex = 339
        Me.LblLine2.Text = "Line:"
        '
        'TxtFontSize2
        '
        Me.TxtFontSize2.BackColor = System.Drawing.Color.White
        Me.TxtFontSize2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontSize2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontSize2.Location = New System.Drawing.Point(287, 22)
        Me.TxtFontSize2.Name = "TxtFontSize2"
        Me.TxtFontSize2.ReadOnly = True
        Me.TxtFontSize2.Size = New System.Drawing.Size(36, 25)
        Me.TxtFontSize2.TabIndex = 324
        Me.TxtFontSize2.TabStop = False
        '
        'BtnColorFill2
        '
        Me.BtnColorFill2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFill2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFill2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFill2.Location = New System.Drawing.Point(63, 79)
        Me.BtnColorFill2.Name = "BtnColorFill2"
        Me.BtnColorFill2.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFill2.TabIndex = 325
        Me.BtnColorFill2.TabStop = False
        Me.BtnColorFill2.UseVisualStyleBackColor = True
        '
        'BtnColorFont2
        '
        Me.BtnColorFont2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFont2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFont2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFont2.Location = New System.Drawing.Point(63, 22)
        Me.BtnColorFont2.Name = "BtnColorFont2"
        Me.BtnColorFont2.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFont2.TabIndex = 337
        Me.BtnColorFont2.TabStop = False
        Me.BtnColorFont2.UseVisualStyleBackColor = True
        '
        'BtnColorBorder2
        '
        Me.BtnColorBorder2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorBorder2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorBorder2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorBorder2.Location = New System.Drawing.Point(63, 50)
        Me.BtnColorBorder2.Name = "BtnColorBorder2"
        Me.BtnColorBorder2.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorBorder2.TabIndex = 326
        Me.BtnColorBorder2.TabStop = False
        Me.BtnColorBorder2.UseVisualStyleBackColor = True
        '
        'GBoxStyle1
        '
        Me.GBoxStyle1.Controls.Add(Me.BtnFontEdit1)
        Me.GBoxStyle1.Controls.Add(Me.UpDownLineWeight1)
        Me.GBoxStyle1.Controls.Add(Me.CbxPatternFill1)
        Me.GBoxStyle1.Controls.Add(Me.CbxStyleBorder1)
        Me.GBoxStyle1.Controls.Add(Me.LblFont1)
        Me.GBoxStyle1.Controls.Add(Me.CbxFit1)
        Me.GBoxStyle1.Controls.Add(Me.TxtFontName1)
        Me.GBoxStyle1.Controls.Add(Me.CbxFontBold1)
        Me.GBoxStyle1.Controls.Add(Me.CbxFontItalic1)
        Me.GBoxStyle1.Controls.Add(Me.CbxFontUnderline1)
        Me.GBoxStyle1.Controls.Add(Me.CbxFontStrike1)
        Me.GBoxStyle1.Controls.Add(Me.TxtFontSize1)
        Me.GBoxStyle1.Controls.Add(Me.BtnColorFill1)
        Me.GBoxStyle1.Controls.Add(Me.LblFill1)
        Me.GBoxStyle1.Controls.Add(Me.BtnColorFont1)
        Me.GBoxStyle1.Controls.Add(Me.LblLine1)
        Me.GBoxStyle1.Controls.Add(Me.BtnColorBorder1)
        Me.GBoxStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxStyle1.Location = New System.Drawing.Point(7, 22)
        Me.GBoxStyle1.Name = "GBoxStyle1"
        Me.GBoxStyle1.Size = New System.Drawing.Size(587, 115)
        Me.GBoxStyle1.TabIndex = 344
        Me.GBoxStyle1.TabStop = False
        Me.GBoxStyle1.Text = "Style 1"
        '
        'BtnFontEdit1
        '
        Me.BtnFontEdit1.FlatAppearance.BorderSize = 0
        Me.BtnFontEdit1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEdit1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEdit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEdit1.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEdit1.Location = New System.Drawing.Point(257, 23)
        Me.BtnFontEdit1.Name = "BtnFontEdit1"
        Me.BtnFontEdit1.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEdit1.TabIndex = 339
        Me.BtnFontEdit1.TabStop = False
        Me.BtnFontEdit1.UseVisualStyleBackColor = True
        '
        'UpDownLineWeight1
        '
        Me.UpDownLineWeight1.BackColor = System.Drawing.Color.White
        Me.UpDownLineWeight1.DecimalPlaces = 2
        Me.UpDownLineWeight1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownLineWeight1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownLineWeight1.Location = New System.Drawing.Point(142, 50)
        Me.UpDownLineWeight1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownLineWeight1.Name = "UpDownLineWeight1"
        Me.UpDownLineWeight1.Size = New System.Drawing.Size(60, 25)
        Me.UpDownLineWeight1.TabIndex = 303
        Me.UpDownLineWeight1.TabStop = False
        Me.UpDownLineWeight1.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'CbxPatternFill1
        '
        Me.CbxPatternFill1.BackColor = System.Drawing.Color.White
        Me.CbxPatternFill1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPatternFill1.FormattingEnabled = True
        Me.CbxPatternFill1.Location = New System.Drawing.Point(92, 79)
        Me.CbxPatternFill1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxPatternFill1.Name = "CbxPatternFill1"
        Me.CbxPatternFill1.Size = New System.Drawing.Size(44, 25)
        Me.CbxPatternFill1.TabIndex = 338
        Me.CbxPatternFill1.TabStop = False
        '
        'CbxStyleBorder1
        '
        Me.CbxStyleBorder1.BackColor = System.Drawing.Color.White
        Me.CbxStyleBorder1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxStyleBorder1.FormattingEnabled = True
        Me.CbxStyleBorder1.Location = New System.Drawing.Point(92, 50)
        Me.CbxStyleBorder1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CbxStyleBorder1.Name = "CbxStyleBorder1"
        Me.CbxStyleBorder1.Size = New System.Drawing.Size(44, 25)
        Me.CbxStyleBorder1.TabIndex = 337
        Me.CbxStyleBorder1.TabStop = False
        '
        'LblFont1
        '
        Me.LblFont1.AutoSize = True
        Me.LblFont1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFont1.ForeColor = System.Drawing.Color.Black
        Me.LblFont1.Location = New System.Drawing.Point(23, 25)
        Me.LblFont1.Name = "LblFont1"
        Me.LblFont1.Size = New System.Drawing.Size(36, 17)
        Me.LblFont1.TabIndex = 302
        Me.LblFont1.Text = "Font:"
        '
        'CbxFit1
        '
        Me.CbxFit1.AutoSize = True
        Me.CbxFit1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFit1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFit1.Location = New System.Drawing.Point(446, 25)
        Me.CbxFit1.Name = "CbxFit1"
        Me.CbxFit1.Size = New System.Drawing.Size(137, 21)
        Me.CbxFit1.TabIndex = 304
        Me.CbxFit1.TabStop = False
        Me.CbxFit1.Text = "Fit note size to text"
        Me.CbxFit1.UseVisualStyleBackColor = True
        '
        'TxtFontName1
        '
        Me.TxtFontName1.BackColor = System.Drawing.Color.White
        Me.TxtFontName1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontName1.Location = New System.Drawing.Point(92, 22)
        Me.TxtFontName1.Name = "TxtFontName1"
        Me.TxtFontName1.ReadOnly = True
        Me.TxtFontName1.Size = New System.Drawing.Size(189, 25)
        Me.TxtFontName1.TabIndex = 305
        Me.TxtFontName1.TabStop = False
        '
        'CbxFontBold1
        '
        Me.CbxFontBold1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontBold1.AutoCheck = False
        Me.CbxFontBold1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold1.FlatAppearance.BorderSize = 0
        Me.CbxFontBold1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontBold1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontBold1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontBold1.ForeColor = System.Drawing.Color.White
        Me.CbxFontBold1.Location = New System.Drawing.Point(329, 22)
        Me.CbxFontBold1.Name = "CbxFontBold1"
        Me.CbxFontBold1.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontBold1.TabIndex = 306
        Me.CbxFontBold1.TabStop = False
        Me.CbxFontBold1.Text = "B"
        Me.CbxFontBold1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontBold1.UseVisualStyleBackColor = False
        '
        'CbxFontItalic1
        '
        Me.CbxFontItalic1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontItalic1.AutoCheck = False
        Me.CbxFontItalic1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic1.FlatAppearance.BorderSize = 0
        Me.CbxFontItalic1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontItalic1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontItalic1.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontItalic1.ForeColor = System.Drawing.Color.White
        Me.CbxFontItalic1.Location = New System.Drawing.Point(357, 22)
        Me.CbxFontItalic1.Name = "CbxFontItalic1"
        Me.CbxFontItalic1.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontItalic1.TabIndex = 307
        Me.CbxFontItalic1.TabStop = False
        Me.CbxFontItalic1.Text = "I"
        Me.CbxFontItalic1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontItalic1.UseVisualStyleBackColor = False
        '
        'CbxFontUnderline1
        '
        Me.CbxFontUnderline1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontUnderline1.AutoCheck = False
        Me.CbxFontUnderline1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline1.FlatAppearance.BorderSize = 0
        Me.CbxFontUnderline1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontUnderline1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontUnderline1.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontUnderline1.ForeColor = System.Drawing.Color.White
        Me.CbxFontUnderline1.Location = New System.Drawing.Point(385, 22)
        Me.CbxFontUnderline1.Name = "CbxFontUnderline1"
        Me.CbxFontUnderline1.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontUnderline1.TabIndex = 308
        Me.CbxFontUnderline1.TabStop = False
        Me.CbxFontUnderline1.Text = "U"
        Me.CbxFontUnderline1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontUnderline1.UseVisualStyleBackColor = False
        '
        'CbxFontStrike1
        '
        Me.CbxFontStrike1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontStrike1.AutoCheck = False
        Me.CbxFontStrike1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike1.FlatAppearance.BorderSize = 0
        Me.CbxFontStrike1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontStrike1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontStrike1.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontStrike1.ForeColor = System.Drawing.Color.White
        Me.CbxFontStrike1.Location = New System.Drawing.Point(413, 22)
        Me.CbxFontStrike1.Name = "CbxFontStrike1"
        Me.CbxFontStrike1.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontStrike1.TabIndex = 309
        Me.CbxFontStrike1.TabStop = False
        Me.CbxFontStrike1.Text = "S"
        Me.CbxFontStrike1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontStrike1.UseVisualStyleBackColor = False
        '
        'TxtFontSize1
        '
        Me.TxtFontSize1.BackColor = System.Drawing.Color.White
        Me.TxtFontSize1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontSize1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontSize1.Location = New System.Drawing.Point(287, 22)
        Me.TxtFontSize1.Name = "TxtFontSize1"
        Me.TxtFontSize1.ReadOnly = True
        Me.TxtFontSize1.Size = New System.Drawing.Size(36, 25)
        Me.TxtFontSize1.TabIndex = 310
        Me.TxtFontSize1.TabStop = False
        '
        'BtnColorFill1
        '
        Me.BtnColorFill1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFill1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFill1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFill1.Location = New System.Drawing.Point(63, 79)
        Me.BtnColorFill1.Name = "BtnColorFill1"
        Me.BtnColorFill1.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFill1.TabIndex = 314
        Me.BtnColorFill1.TabStop = False
        Me.BtnColorFill1.UseVisualStyleBackColor = True
        '
        'LblFill1
        '
        Me.LblFill1.AutoSize = True
        Me.LblFill1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFill1.ForeColor = System.Drawing.Color.Black
        Me.LblFill1.Location = New System.Drawing.Point(23, 83)
        Me.LblFill1.Name = "LblFill1"
        Me.LblFill1.Size = New System.Drawing.Size(26, 17)
        Me.LblFill1.TabIndex = 315
        Me.LblFill1.Text = "Fill:"
        '
        'BtnColorFont1
        '
        Me.BtnColorFont1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorFont1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorFont1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorFont1.Location = New System.Drawing.Point(63, 22)
        Me.BtnColorFont1.Name = "BtnColorFont1"
        Me.BtnColorFont1.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorFont1.TabIndex = 336
        Me.BtnColorFont1.TabStop = False
        Me.BtnColorFont1.UseVisualStyleBackColor = True
        '
        'LblLine1
        '
        Me.LblLine1.AutoSize = True
        Me.LblLine1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLine1.ForeColor = System.Drawing.Color.Black
        Me.LblLine1.Location = New System.Drawing.Point(23, 54)
        Me.LblLine1.Name = "LblLine1"
        Me.LblLine1.Size = New System.Drawing.Size(34, 17)
        Me.LblLine1.TabIndex = 316
        Me.LblLine1.Text = "Line:"
        '
        'BtnColorBorder1
        '
        Me.BtnColorBorder1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnColorBorder1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnColorBorder1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColorBorder1.Location = New System.Drawing.Point(63, 50)
        Me.BtnColorBorder1.Name = "BtnColorBorder1"
        Me.BtnColorBorder1.Size = New System.Drawing.Size(25, 25)
        Me.BtnColorBorder1.TabIndex = 317
        Me.BtnColorBorder1.TabStop = False
        Me.BtnColorBorder1.UseVisualStyleBackColor = True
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(820, 2)
        Me.Panel2.TabIndex = 294
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(639, 134)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 295
        '
        'ImageListPatternFill
        '
        Me.ImageListPatternFill.ImageStream = CType(resources.GetObject("ImageListPatternFill.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatternFill.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatternFill.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListPatternFill.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListPatternFill.Images.SetKeyName(2, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(3, "3_M_DarkHorizontal.png")
        Me.ImageListPatternFill.Images.SetKeyName(4, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(5, "5_M_DarkVertical.png")
        Me.ImageListPatternFill.Images.SetKeyName(6, "6_M_DashedDownwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(7, "7_M_DashedHorizontal.png")
        Me.ImageListPatternFill.Images.SetKeyName(8, "8_M_DashedUpwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(9, "9_M_DashedVertical.png")
        Me.ImageListPatternFill.Images.SetKeyName(10, "10_M_DiagonalBrick.png")
        Me.ImageListPatternFill.Images.SetKeyName(11, "11_M_Divot.png")
        Me.ImageListPatternFill.Images.SetKeyName(12, "12_M_DottedDiamond.png")
        Me.ImageListPatternFill.Images.SetKeyName(13, "13_M_DottedGrid.png")
        Me.ImageListPatternFill.Images.SetKeyName(14, "14_M_Horizontal.png")
        Me.ImageListPatternFill.Images.SetKeyName(15, "15_M_HorizontalBrick.png")
        Me.ImageListPatternFill.Images.SetKeyName(16, "16_M_LargeCheckerBoard.png")
        Me.ImageListPatternFill.Images.SetKeyName(17, "17_M_LargeConfetti.png")
        Me.ImageListPatternFill.Images.SetKeyName(18, "18_M_LargeGrid.png")
        Me.ImageListPatternFill.Images.SetKeyName(19, "19_M_LightDownwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(20, "20_M_LightUpwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(21, "21_M_NarrowHorizontal.png")
        Me.ImageListPatternFill.Images.SetKeyName(22, "22_M_NarrowVertical.png")
        Me.ImageListPatternFill.Images.SetKeyName(23, "23_M_OutlinedDiamond.png")
        Me.ImageListPatternFill.Images.SetKeyName(24, "24_M_Percent5.png")
        Me.ImageListPatternFill.Images.SetKeyName(25, "25_M_Percent10.png")
        Me.ImageListPatternFill.Images.SetKeyName(26, "26_M_Percent20.png")
        Me.ImageListPatternFill.Images.SetKeyName(27, "27_M_Percent25.png")
        Me.ImageListPatternFill.Images.SetKeyName(28, "28_M_Percent30.png")
        Me.ImageListPatternFill.Images.SetKeyName(29, "29_M_Percent40.png")
        Me.ImageListPatternFill.Images.SetKeyName(30, "30_M_Percent50.png")
        Me.ImageListPatternFill.Images.SetKeyName(31, "31_M_Percent60.png")
        Me.ImageListPatternFill.Images.SetKeyName(32, "32_M_Percent70.png")
        Me.ImageListPatternFill.Images.SetKeyName(33, "33_M_Percent75.png")
        Me.ImageListPatternFill.Images.SetKeyName(34, "34_M_Percent80.png")
        Me.ImageListPatternFill.Images.SetKeyName(35, "35_M_Percent90.png")
        Me.ImageListPatternFill.Images.SetKeyName(36, "36_M_Plaid.png")
        Me.ImageListPatternFill.Images.SetKeyName(37, "37_M_Shingle.png")
        Me.ImageListPatternFill.Images.SetKeyName(38, "38_M_SmallCheckerBoard.png")
        Me.ImageListPatternFill.Images.SetKeyName(39, "39_M_SmallConfetti.png")
        Me.ImageListPatternFill.Images.SetKeyName(40, "40_M_SmallGrid.png")
        Me.ImageListPatternFill.Images.SetKeyName(41, "41_M_SolidDiamond.png")
        Me.ImageListPatternFill.Images.SetKeyName(42, "42_M_Sphere.png")
        Me.ImageListPatternFill.Images.SetKeyName(43, "43_M_Trellis.png")
        Me.ImageListPatternFill.Images.SetKeyName(44, "44_M_Vertical.png")
        Me.ImageListPatternFill.Images.SetKeyName(45, "45_M_Wave.png")
        Me.ImageListPatternFill.Images.SetKeyName(46, "46_M_Weave.png")
        Me.ImageListPatternFill.Images.SetKeyName(47, "47_M_WideDownwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(48, "48_M_WideUpwardDiagonal.png")
        Me.ImageListPatternFill.Images.SetKeyName(49, "49_M_ZigZag.png")
        '
        'ImageListPatternLine
        '
        Me.ImageListPatternLine.ImageStream = CType(resources.GetObject("ImageListPatternLine.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatternLine.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatternLine.Images.SetKeyName(0, "0_Solid.png")
        Me.ImageListPatternLine.Images.SetKeyName(1, "1_Dot.png")
        Me.ImageListPatternLine.Images.SetKeyName(2, "2_Dash.png")
        Me.ImageListPatternLine.Images.SetKeyName(3, "3_Dash_dot.png")
        Me.ImageListPatternLine.Images.SetKeyName(4, "4_Dash_dot_dot.png")
        '
        'FrmToolNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GBoxNotes)
        Me.Controls.Add(Me.GBoxNoteNew)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmToolNotes"
        Me.Text = "FrmToolNotes"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxNoteNew.ResumeLayout(False)
        Me.GBoxNoteNew.PerformLayout()
        CType(Me.UpDownLineWeightNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxNotes.ResumeLayout(False)
        Me.GBoxStyle3.ResumeLayout(False)
        Me.GBoxStyle3.PerformLayout()
        CType(Me.UpDownLineWeight3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxStyle2.ResumeLayout(False)
        Me.GBoxStyle2.PerformLayout()
        CType(Me.UpDownLineWeight2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxStyle1.ResumeLayout(False)
        Me.GBoxStyle1.PerformLayout()
        CType(Me.UpDownLineWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
