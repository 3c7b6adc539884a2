Partial Class FrmTable
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTable))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanelLoading = New System.Windows.Forms.Panel()
        Me.CbxSettings = New System.Windows.Forms.ComboBox()
        Me.GBoxSettings = New System.Windows.Forms.GroupBox()
        Me.TxtNumberFormat = New System.Windows.Forms.TextBox()
        Me.LblAlign = New System.Windows.Forms.Label()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.LblHor = New System.Windows.Forms.Label()
        Me.CbxBorderStyleMiddle = New System.Windows.Forms.ComboBox()
        Me.CheckBorderMiddle = New System.Windows.Forms.CheckBox()
        Me.LblBorderMiddle = New System.Windows.Forms.Label()
        Me.BtnBorderColorMiddle = New System.Windows.Forms.Button()
        Me.CbxBorderStyleBottom = New System.Windows.Forms.ComboBox()
        Me.CbxBorderStyleTop = New System.Windows.Forms.ComboBox()
        Me.CbxBorderStyleRight = New System.Windows.Forms.ComboBox()
        Me.CbxBorderStyleLeft = New System.Windows.Forms.ComboBox()
        Me.CbxNumberFormat = New System.Windows.Forms.ComboBox()
        Me.LblNumberFormat = New System.Windows.Forms.Label()
        Me.CheckBorderBottom = New System.Windows.Forms.CheckBox()
        Me.CheckBorderTop = New System.Windows.Forms.CheckBox()
        Me.CheckBorderRight = New System.Windows.Forms.CheckBox()
        Me.CheckBorderLeft = New System.Windows.Forms.CheckBox()
        Me.LblFill = New System.Windows.Forms.Label()
        Me.LblBorderRight = New System.Windows.Forms.Label()
        Me.LblBorderLeft = New System.Windows.Forms.Label()
        Me.LblBorderBottom = New System.Windows.Forms.Label()
        Me.LblBorderTop = New System.Windows.Forms.Label()
        Me.LblFont = New System.Windows.Forms.Label()
        Me.BtnBorderColorRight = New System.Windows.Forms.Button()
        Me.CbxFillPattern = New System.Windows.Forms.ComboBox()
        Me.BtnBorderColorLeft = New System.Windows.Forms.Button()
        Me.BtnFillColor = New System.Windows.Forms.Button()
        Me.BtnBorderColorBottom = New System.Windows.Forms.Button()
        Me.BtnBorderColorTop = New System.Windows.Forms.Button()
        Me.CbxFontAlignVertical = New System.Windows.Forms.ComboBox()
        Me.CbxFontAlignHorizontal = New System.Windows.Forms.ComboBox()
        Me.BtnFontColor = New System.Windows.Forms.Button()
        Me.BtnFontEdit = New System.Windows.Forms.Button()
        Me.TxtFontSize = New System.Windows.Forms.TextBox()
        Me.CbxFontStrike = New System.Windows.Forms.CheckBox()
        Me.CbxFontUnderline = New System.Windows.Forms.CheckBox()
        Me.CbxFontItalic = New System.Windows.Forms.CheckBox()
        Me.CbxFontBold = New System.Windows.Forms.CheckBox()
        Me.TxtFontName = New System.Windows.Forms.TextBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelTable = New System.Windows.Forms.Panel()
        Me.GBoxRows = New System.Windows.Forms.GroupBox()
        Me.LblRow1 = New System.Windows.Forms.Label()
        Me.UpDownRowStandard = New System.Windows.Forms.NumericUpDown()
        Me.LblRow2 = New System.Windows.Forms.Label()
        Me.UpDownRowHeader = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowHeaderGap = New System.Windows.Forms.NumericUpDown()
        Me.LblRow3 = New System.Windows.Forms.Label()
        Me.LblRow4 = New System.Windows.Forms.Label()
        Me.UpDownRowTotal = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowTotalGap = New System.Windows.Forms.NumericUpDown()
        Me.LblRow5 = New System.Windows.Forms.Label()
        Me.LblRow6 = New System.Windows.Forms.Label()
        Me.UpDownRowGrandTotal = New System.Windows.Forms.NumericUpDown()
        Me.UpDownRowGrandTotalGap = New System.Windows.Forms.NumericUpDown()
        Me.LblRow7 = New System.Windows.Forms.Label()
        Me.GBoxColumns = New System.Windows.Forms.GroupBox()
        Me.LblCol5 = New System.Windows.Forms.Label()
        Me.LblCol7 = New System.Windows.Forms.Label()
        Me.LblCol8 = New System.Windows.Forms.Label()
        Me.LblCol6 = New System.Windows.Forms.Label()
        Me.LblCol4 = New System.Windows.Forms.Label()
        Me.UpDownColREL = New System.Windows.Forms.NumericUpDown()
        Me.LblCol3 = New System.Windows.Forms.Label()
        Me.LblCol2 = New System.Windows.Forms.Label()
        Me.LblCol1 = New System.Windows.Forms.Label()
        Me.LblCol10 = New System.Windows.Forms.Label()
        Me.LblCol9 = New System.Windows.Forms.Label()
        Me.UpDownColVarAbsRelGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColVarSectionsGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColDataVarGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColDataSectionsGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColDataGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColData = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColCategoriesGap = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColCategories = New System.Windows.Forms.NumericUpDown()
        Me.UpDownColABS = New System.Windows.Forms.NumericUpDown()
        Me.CbxColumnsRows = New System.Windows.Forms.ComboBox()
        Me.ImageListPatterns = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListPatternScenarios = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxSettings.SuspendLayout()
        Me.GBoxRows.SuspendLayout()
        CType(Me.UpDownRowStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowHeaderGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowTotalGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRowGrandTotalGap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxColumns.SuspendLayout()
        CType(Me.UpDownColREL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColVarAbsRelGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColVarSectionsGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColDataVarGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColDataSectionsGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColDataGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColCategoriesGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownColABS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(824, 50)
        Me.Panel1.TabIndex = 19
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Table_32
        Me.PictureBox1.Location = New System.Drawing.Point(20, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 295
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
        Me.LblTitle.TabIndex = 2
        Me.LblTitle.Text = "Tables"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelLoading
        '
        Me.PanelLoading.Location = New System.Drawing.Point(497, 56)
        Me.PanelLoading.Name = "PanelLoading"
        Me.PanelLoading.Size = New System.Drawing.Size(29, 32)
        Me.PanelLoading.TabIndex = 295
        '
        'CbxSettings
        '
        Me.CbxSettings.BackColor = System.Drawing.Color.White
        Me.CbxSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSettings.FormattingEnabled = True
        Me.CbxSettings.Items.AddRange(New Object() {"Header Category", "Header 1", "Header 2", "Header 3", "Header 4", "Header ABS", "Header REL", "Header gap Category", "Header gap 1", "Header gap 2", "Header gap 3", "Header gap 4", "Header gap ABS", "Header gap REL", "Category", "Data 1", "Data 2", "Data 3", "Data 4", "Data ABS", "Data REL", "Total Category", "Total Data 1", "Total Data 2", "Total Data 3", "Total Data 4", "Total Data ABS", "Total Data REL", "Grand total Category", "Grand total Data 1", "Grand total Data 2", "Grand total Data 3", "Grand total Data 4", "Grand total Data ABS", "Grand total Data REL"})
        Me.CbxSettings.Location = New System.Drawing.Point(12, 417)
        Me.CbxSettings.MaxDropDownItems = 5
        Me.CbxSettings.Name = "CbxSettings"
        Me.CbxSettings.Size = New System.Drawing.Size(275, 25)
        Me.CbxSettings.TabIndex = 303
        Me.CbxSettings.TabStop = False
        '
        'GBoxSettings
        '
        Me.GBoxSettings.Controls.Add(Me.TxtNumberFormat)
        Me.GBoxSettings.Controls.Add(Me.LblAlign)
        Me.GBoxSettings.Controls.Add(Me.LblVer)
        Me.GBoxSettings.Controls.Add(Me.LblHor)
        Me.GBoxSettings.Controls.Add(Me.CbxBorderStyleMiddle)
        Me.GBoxSettings.Controls.Add(Me.CheckBorderMiddle)
        Me.GBoxSettings.Controls.Add(Me.LblBorderMiddle)
        Me.GBoxSettings.Controls.Add(Me.BtnBorderColorMiddle)
        Me.GBoxSettings.Controls.Add(Me.CbxBorderStyleBottom)
        Me.GBoxSettings.Controls.Add(Me.CbxBorderStyleTop)
        Me.GBoxSettings.Controls.Add(Me.CbxBorderStyleRight)
        Me.GBoxSettings.Controls.Add(Me.CbxBorderStyleLeft)
        Me.GBoxSettings.Controls.Add(Me.CbxNumberFormat)
        Me.GBoxSettings.Controls.Add(Me.LblNumberFormat)
        Me.GBoxSettings.Controls.Add(Me.CheckBorderBottom)
        Me.GBoxSettings.Controls.Add(Me.CheckBorderTop)
        Me.GBoxSettings.Controls.Add(Me.CheckBorderRight)
        Me.GBoxSettings.Controls.Add(Me.CheckBorderLeft)
        Me.GBoxSettings.Controls.Add(Me.LblFill)
        Me.GBoxSettings.Controls.Add(Me.LblBorderRight)
        Me.GBoxSettings.Controls.Add(Me.LblBorderLeft)
        Me.GBoxSettings.Controls.Add(Me.LblBorderBottom)
        Me.GBoxSettings.Controls.Add(Me.LblBorderTop)
        Me.GBoxSettings.Controls.Add(Me.LblFont)
        Me.GBoxSettings.Controls.Add(Me.BtnBorderColorRight)
        Me.GBoxSettings.Controls.Add(Me.CbxFillPattern)
        Me.GBoxSettings.Controls.Add(Me.BtnBorderColorLeft)
        Me.GBoxSettings.Controls.Add(Me.BtnFillColor)
        Me.GBoxSettings.Controls.Add(Me.BtnBorderColorBottom)
        Me.GBoxSettings.Controls.Add(Me.BtnBorderColorTop)
        Me.GBoxSettings.Controls.Add(Me.CbxFontAlignVertical)
        Me.GBoxSettings.Controls.Add(Me.CbxFontAlignHorizontal)
        Me.GBoxSettings.Controls.Add(Me.BtnFontColor)
        Me.GBoxSettings.Controls.Add(Me.BtnFontEdit)
        Me.GBoxSettings.Controls.Add(Me.TxtFontSize)
        Me.GBoxSettings.Controls.Add(Me.CbxFontStrike)
        Me.GBoxSettings.Controls.Add(Me.CbxFontUnderline)
        Me.GBoxSettings.Controls.Add(Me.CbxFontItalic)
        Me.GBoxSettings.Controls.Add(Me.CbxFontBold)
        Me.GBoxSettings.Controls.Add(Me.TxtFontName)
        Me.GBoxSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.GBoxSettings.Location = New System.Drawing.Point(12, 446)
        Me.GBoxSettings.Name = "GBoxSettings"
        Me.GBoxSettings.Size = New System.Drawing.Size(801, 167)
        Me.GBoxSettings.TabIndex = 22
        Me.GBoxSettings.TabStop = False
        '
        'TxtNumberFormat
        '
        Me.TxtNumberFormat.BackColor = System.Drawing.Color.White
        Me.TxtNumberFormat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtNumberFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtNumberFormat.Location = New System.Drawing.Point(504, 28)
        Me.TxtNumberFormat.Name = "TxtNumberFormat"
        Me.TxtNumberFormat.Size = New System.Drawing.Size(127, 25)
        Me.TxtNumberFormat.TabIndex = 418
        Me.TxtNumberFormat.TabStop = False
        '
        'LblAlign
        '
        Me.LblAlign.AutoSize = True
        Me.LblAlign.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblAlign.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblAlign.Location = New System.Drawing.Point(521, 125)
        Me.LblAlign.Name = "LblAlign"
        Me.LblAlign.Size = New System.Drawing.Size(69, 17)
        Me.LblAlign.TabIndex = 417
        Me.LblAlign.Text = "Alignment:"
        '
        'LblVer
        '
        Me.LblVer.AutoSize = True
        Me.LblVer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblVer.Location = New System.Drawing.Point(696, 97)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(53, 17)
        Me.LblVer.TabIndex = 416
        Me.LblVer.Text = "Vertical:"
        '
        'LblHor
        '
        Me.LblHor.AutoSize = True
        Me.LblHor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblHor.Location = New System.Drawing.Point(602, 97)
        Me.LblHor.Name = "LblHor"
        Me.LblHor.Size = New System.Drawing.Size(71, 17)
        Me.LblHor.TabIndex = 415
        Me.LblHor.Text = "Horizontal:"
        '
        'CbxBorderStyleMiddle
        '
        Me.CbxBorderStyleMiddle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxBorderStyleMiddle.FormattingEnabled = True
        Me.CbxBorderStyleMiddle.Location = New System.Drawing.Point(668, 61)
        Me.CbxBorderStyleMiddle.Name = "CbxBorderStyleMiddle"
        Me.CbxBorderStyleMiddle.Size = New System.Drawing.Size(80, 25)
        Me.CbxBorderStyleMiddle.TabIndex = 414
        Me.CbxBorderStyleMiddle.TabStop = False
        '
        'CheckBorderMiddle
        '
        Me.CheckBorderMiddle.AutoSize = True
        Me.CheckBorderMiddle.Location = New System.Drawing.Point(754, 68)
        Me.CheckBorderMiddle.Name = "CheckBorderMiddle"
        Me.CheckBorderMiddle.Size = New System.Drawing.Size(15, 14)
        Me.CheckBorderMiddle.TabIndex = 413
        Me.CheckBorderMiddle.UseVisualStyleBackColor = True
        '
        'LblBorderMiddle
        '
        Me.LblBorderMiddle.AutoSize = True
        Me.LblBorderMiddle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBorderMiddle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBorderMiddle.Location = New System.Drawing.Point(528, 64)
        Me.LblBorderMiddle.Name = "LblBorderMiddle"
        Me.LblBorderMiddle.Size = New System.Drawing.Size(103, 17)
        Me.LblBorderMiddle.TabIndex = 412
        Me.LblBorderMiddle.Text = "Border (middle):"
        '
        'BtnBorderColorMiddle
        '
        Me.BtnBorderColorMiddle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColorMiddle.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColorMiddle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColorMiddle.ForeColor = System.Drawing.Color.Black
        Me.BtnBorderColorMiddle.Location = New System.Drawing.Point(637, 61)
        Me.BtnBorderColorMiddle.Name = "BtnBorderColorMiddle"
        Me.BtnBorderColorMiddle.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColorMiddle.TabIndex = 411
        Me.BtnBorderColorMiddle.TabStop = False
        Me.BtnBorderColorMiddle.UseVisualStyleBackColor = True
        '
        'CbxBorderStyleBottom
        '
        Me.CbxBorderStyleBottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxBorderStyleBottom.FormattingEnabled = True
        Me.CbxBorderStyleBottom.Location = New System.Drawing.Point(418, 90)
        Me.CbxBorderStyleBottom.Name = "CbxBorderStyleBottom"
        Me.CbxBorderStyleBottom.Size = New System.Drawing.Size(80, 25)
        Me.CbxBorderStyleBottom.TabIndex = 410
        Me.CbxBorderStyleBottom.TabStop = False
        '
        'CbxBorderStyleTop
        '
        Me.CbxBorderStyleTop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxBorderStyleTop.FormattingEnabled = True
        Me.CbxBorderStyleTop.Location = New System.Drawing.Point(418, 59)
        Me.CbxBorderStyleTop.Name = "CbxBorderStyleTop"
        Me.CbxBorderStyleTop.Size = New System.Drawing.Size(80, 25)
        Me.CbxBorderStyleTop.TabIndex = 409
        Me.CbxBorderStyleTop.TabStop = False
        '
        'CbxBorderStyleRight
        '
        Me.CbxBorderStyleRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxBorderStyleRight.FormattingEnabled = True
        Me.CbxBorderStyleRight.Location = New System.Drawing.Point(152, 90)
        Me.CbxBorderStyleRight.Name = "CbxBorderStyleRight"
        Me.CbxBorderStyleRight.Size = New System.Drawing.Size(80, 25)
        Me.CbxBorderStyleRight.TabIndex = 408
        Me.CbxBorderStyleRight.TabStop = False
        '
        'CbxBorderStyleLeft
        '
        Me.CbxBorderStyleLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxBorderStyleLeft.FormattingEnabled = True
        Me.CbxBorderStyleLeft.Location = New System.Drawing.Point(152, 59)
        Me.CbxBorderStyleLeft.Name = "CbxBorderStyleLeft"
        Me.CbxBorderStyleLeft.Size = New System.Drawing.Size(80, 25)
        Me.CbxBorderStyleLeft.TabIndex = 407
        Me.CbxBorderStyleLeft.TabStop = False
        '
        'CbxNumberFormat
        '
        Me.CbxNumberFormat.BackColor = System.Drawing.Color.White
        Me.CbxNumberFormat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxNumberFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxNumberFormat.FormattingEnabled = True
        Me.CbxNumberFormat.Items.AddRange(New Object() {"1 000", "1 000.0", "1 000.00", "1 000k", "1 000.0k", "1 000.00k", "1M", "1.0M", "1.00M", "100%", "100.0%", "100.00%", "Custom"})
        Me.CbxNumberFormat.Location = New System.Drawing.Point(387, 28)
        Me.CbxNumberFormat.MaxDropDownItems = 5
        Me.CbxNumberFormat.Name = "CbxNumberFormat"
        Me.CbxNumberFormat.Size = New System.Drawing.Size(111, 25)
        Me.CbxNumberFormat.TabIndex = 406
        Me.CbxNumberFormat.TabStop = False
        '
        'LblNumberFormat
        '
        Me.LblNumberFormat.AutoSize = True
        Me.LblNumberFormat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNumberFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNumberFormat.Location = New System.Drawing.Point(279, 31)
        Me.LblNumberFormat.Name = "LblNumberFormat"
        Me.LblNumberFormat.Size = New System.Drawing.Size(102, 17)
        Me.LblNumberFormat.TabIndex = 405
        Me.LblNumberFormat.Text = "Number format:"
        '
        'CheckBorderBottom
        '
        Me.CheckBorderBottom.AutoSize = True
        Me.CheckBorderBottom.Location = New System.Drawing.Point(504, 96)
        Me.CheckBorderBottom.Name = "CheckBorderBottom"
        Me.CheckBorderBottom.Size = New System.Drawing.Size(15, 14)
        Me.CheckBorderBottom.TabIndex = 403
        Me.CheckBorderBottom.UseVisualStyleBackColor = True
        '
        'CheckBorderTop
        '
        Me.CheckBorderTop.AutoSize = True
        Me.CheckBorderTop.Location = New System.Drawing.Point(504, 66)
        Me.CheckBorderTop.Name = "CheckBorderTop"
        Me.CheckBorderTop.Size = New System.Drawing.Size(15, 14)
        Me.CheckBorderTop.TabIndex = 402
        Me.CheckBorderTop.UseVisualStyleBackColor = True
        '
        'CheckBorderRight
        '
        Me.CheckBorderRight.AutoSize = True
        Me.CheckBorderRight.Location = New System.Drawing.Point(238, 94)
        Me.CheckBorderRight.Name = "CheckBorderRight"
        Me.CheckBorderRight.Size = New System.Drawing.Size(15, 14)
        Me.CheckBorderRight.TabIndex = 401
        Me.CheckBorderRight.UseVisualStyleBackColor = True
        '
        'CheckBorderLeft
        '
        Me.CheckBorderLeft.AutoSize = True
        Me.CheckBorderLeft.Location = New System.Drawing.Point(238, 66)
        Me.CheckBorderLeft.Name = "CheckBorderLeft"
        Me.CheckBorderLeft.Size = New System.Drawing.Size(15, 14)
        Me.CheckBorderLeft.TabIndex = 400
        Me.CheckBorderLeft.UseVisualStyleBackColor = True
        '
        'LblFill
        '
        Me.LblFill.AutoSize = True
        Me.LblFill.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFill.Location = New System.Drawing.Point(18, 31)
        Me.LblFill.Name = "LblFill"
        Me.LblFill.Size = New System.Drawing.Size(97, 17)
        Me.LblFill.TabIndex = 399
        Me.LblFill.Text = "Background fill:"
        '
        'LblBorderRight
        '
        Me.LblBorderRight.AutoSize = True
        Me.LblBorderRight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBorderRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBorderRight.Location = New System.Drawing.Point(25, 94)
        Me.LblBorderRight.Name = "LblBorderRight"
        Me.LblBorderRight.Size = New System.Drawing.Size(90, 17)
        Me.LblBorderRight.TabIndex = 398
        Me.LblBorderRight.Text = "Border (right):"
        '
        'LblBorderLeft
        '
        Me.LblBorderLeft.AutoSize = True
        Me.LblBorderLeft.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBorderLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBorderLeft.Location = New System.Drawing.Point(34, 63)
        Me.LblBorderLeft.Name = "LblBorderLeft"
        Me.LblBorderLeft.Size = New System.Drawing.Size(81, 17)
        Me.LblBorderLeft.TabIndex = 397
        Me.LblBorderLeft.Text = "Border (left):"
        '
        'LblBorderBottom
        '
        Me.LblBorderBottom.AutoSize = True
        Me.LblBorderBottom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBorderBottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBorderBottom.Location = New System.Drawing.Point(275, 94)
        Me.LblBorderBottom.Name = "LblBorderBottom"
        Me.LblBorderBottom.Size = New System.Drawing.Size(106, 17)
        Me.LblBorderBottom.TabIndex = 396
        Me.LblBorderBottom.Text = "Border (bottom):"
        '
        'LblBorderTop
        '
        Me.LblBorderTop.AutoSize = True
        Me.LblBorderTop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBorderTop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBorderTop.Location = New System.Drawing.Point(298, 62)
        Me.LblBorderTop.Name = "LblBorderTop"
        Me.LblBorderTop.Size = New System.Drawing.Size(83, 17)
        Me.LblBorderTop.TabIndex = 395
        Me.LblBorderTop.Text = "Border (top):"
        '
        'LblFont
        '
        Me.LblFont.AutoSize = True
        Me.LblFont.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblFont.Location = New System.Drawing.Point(79, 125)
        Me.LblFont.Name = "LblFont"
        Me.LblFont.Size = New System.Drawing.Size(36, 17)
        Me.LblFont.TabIndex = 394
        Me.LblFont.Text = "Font:"
        '
        'BtnBorderColorRight
        '
        Me.BtnBorderColorRight.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColorRight.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColorRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColorRight.ForeColor = System.Drawing.Color.Black
        Me.BtnBorderColorRight.Location = New System.Drawing.Point(121, 90)
        Me.BtnBorderColorRight.Name = "BtnBorderColorRight"
        Me.BtnBorderColorRight.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColorRight.TabIndex = 391
        Me.BtnBorderColorRight.TabStop = False
        Me.BtnBorderColorRight.UseVisualStyleBackColor = True
        '
        'CbxFillPattern
        '
        Me.CbxFillPattern.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFillPattern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFillPattern.FormattingEnabled = True
        Me.CbxFillPattern.Location = New System.Drawing.Point(152, 28)
        Me.CbxFillPattern.Name = "CbxFillPattern"
        Me.CbxFillPattern.Size = New System.Drawing.Size(44, 25)
        Me.CbxFillPattern.TabIndex = 393
        '
        'BtnBorderColorLeft
        '
        Me.BtnBorderColorLeft.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColorLeft.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColorLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColorLeft.ForeColor = System.Drawing.Color.Black
        Me.BtnBorderColorLeft.Location = New System.Drawing.Point(121, 59)
        Me.BtnBorderColorLeft.Name = "BtnBorderColorLeft"
        Me.BtnBorderColorLeft.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColorLeft.TabIndex = 388
        Me.BtnBorderColorLeft.TabStop = False
        Me.BtnBorderColorLeft.UseVisualStyleBackColor = True
        '
        'BtnFillColor
        '
        Me.BtnFillColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFillColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFillColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFillColor.ForeColor = System.Drawing.Color.Black
        Me.BtnFillColor.Location = New System.Drawing.Point(121, 28)
        Me.BtnFillColor.Name = "BtnFillColor"
        Me.BtnFillColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnFillColor.TabIndex = 392
        Me.BtnFillColor.TabStop = False
        Me.BtnFillColor.UseVisualStyleBackColor = True
        '
        'BtnBorderColorBottom
        '
        Me.BtnBorderColorBottom.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColorBottom.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColorBottom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColorBottom.ForeColor = System.Drawing.Color.Black
        Me.BtnBorderColorBottom.Location = New System.Drawing.Point(387, 90)
        Me.BtnBorderColorBottom.Name = "BtnBorderColorBottom"
        Me.BtnBorderColorBottom.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColorBottom.TabIndex = 385
        Me.BtnBorderColorBottom.TabStop = False
        Me.BtnBorderColorBottom.UseVisualStyleBackColor = True
        '
        'BtnBorderColorTop
        '
        Me.BtnBorderColorTop.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnBorderColorTop.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnBorderColorTop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBorderColorTop.ForeColor = System.Drawing.Color.Black
        Me.BtnBorderColorTop.Location = New System.Drawing.Point(387, 59)
        Me.BtnBorderColorTop.Name = "BtnBorderColorTop"
        Me.BtnBorderColorTop.Size = New System.Drawing.Size(25, 25)
        Me.BtnBorderColorTop.TabIndex = 382
        Me.BtnBorderColorTop.TabStop = False
        Me.BtnBorderColorTop.UseVisualStyleBackColor = True
        '
        'CbxFontAlignVertical
        '
        Me.CbxFontAlignVertical.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontAlignVertical.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFontAlignVertical.FormattingEnabled = True
        Me.CbxFontAlignVertical.Items.AddRange(New Object() {"Top", "Center", "Bottom"})
        Me.CbxFontAlignVertical.Location = New System.Drawing.Point(691, 120)
        Me.CbxFontAlignVertical.Name = "CbxFontAlignVertical"
        Me.CbxFontAlignVertical.Size = New System.Drawing.Size(90, 25)
        Me.CbxFontAlignVertical.TabIndex = 380
        '
        'CbxFontAlignHorizontal
        '
        Me.CbxFontAlignHorizontal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontAlignHorizontal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFontAlignHorizontal.FormattingEnabled = True
        Me.CbxFontAlignHorizontal.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.CbxFontAlignHorizontal.Location = New System.Drawing.Point(595, 120)
        Me.CbxFontAlignHorizontal.Name = "CbxFontAlignHorizontal"
        Me.CbxFontAlignHorizontal.Size = New System.Drawing.Size(90, 25)
        Me.CbxFontAlignHorizontal.TabIndex = 379
        '
        'BtnFontColor
        '
        Me.BtnFontColor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnFontColor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontColor.ForeColor = System.Drawing.Color.Black
        Me.BtnFontColor.Location = New System.Drawing.Point(121, 121)
        Me.BtnFontColor.Name = "BtnFontColor"
        Me.BtnFontColor.Size = New System.Drawing.Size(25, 25)
        Me.BtnFontColor.TabIndex = 298
        Me.BtnFontColor.TabStop = False
        Me.BtnFontColor.UseVisualStyleBackColor = True
        '
        'BtnFontEdit
        '
        Me.BtnFontEdit.FlatAppearance.BorderSize = 0
        Me.BtnFontEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFontEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFontEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontEdit.Image = My.Resources.Resources.EditPencil_16px
        Me.BtnFontEdit.Location = New System.Drawing.Point(317, 122)
        Me.BtnFontEdit.Name = "BtnFontEdit"
        Me.BtnFontEdit.Size = New System.Drawing.Size(23, 23)
        Me.BtnFontEdit.TabIndex = 297
        Me.BtnFontEdit.TabStop = False
        Me.BtnFontEdit.UseVisualStyleBackColor = True
        '
        'TxtFontSize
        '
        Me.TxtFontSize.BackColor = System.Drawing.Color.White
        Me.TxtFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontSize.Location = New System.Drawing.Point(347, 121)
        Me.TxtFontSize.Name = "TxtFontSize"
        Me.TxtFontSize.ReadOnly = True
        Me.TxtFontSize.Size = New System.Drawing.Size(36, 25)
        Me.TxtFontSize.TabIndex = 279
        Me.TxtFontSize.TabStop = False
        '
        'CbxFontStrike
        '
        Me.CbxFontStrike.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontStrike.AutoCheck = False
        Me.CbxFontStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike.FlatAppearance.BorderSize = 0
        Me.CbxFontStrike.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontStrike.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontStrike.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontStrike.ForeColor = System.Drawing.Color.White
        Me.CbxFontStrike.Location = New System.Drawing.Point(473, 121)
        Me.CbxFontStrike.Name = "CbxFontStrike"
        Me.CbxFontStrike.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontStrike.TabIndex = 251
        Me.CbxFontStrike.TabStop = False
        Me.CbxFontStrike.Text = "S"
        Me.CbxFontStrike.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontStrike.UseVisualStyleBackColor = False
        '
        'CbxFontUnderline
        '
        Me.CbxFontUnderline.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontUnderline.AutoCheck = False
        Me.CbxFontUnderline.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline.FlatAppearance.BorderSize = 0
        Me.CbxFontUnderline.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontUnderline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontUnderline.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontUnderline.ForeColor = System.Drawing.Color.White
        Me.CbxFontUnderline.Location = New System.Drawing.Point(445, 121)
        Me.CbxFontUnderline.Name = "CbxFontUnderline"
        Me.CbxFontUnderline.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontUnderline.TabIndex = 250
        Me.CbxFontUnderline.TabStop = False
        Me.CbxFontUnderline.Text = "U"
        Me.CbxFontUnderline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontUnderline.UseVisualStyleBackColor = False
        '
        'CbxFontItalic
        '
        Me.CbxFontItalic.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontItalic.AutoCheck = False
        Me.CbxFontItalic.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic.FlatAppearance.BorderSize = 0
        Me.CbxFontItalic.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontItalic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontItalic.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontItalic.ForeColor = System.Drawing.Color.White
        Me.CbxFontItalic.Location = New System.Drawing.Point(417, 121)
        Me.CbxFontItalic.Name = "CbxFontItalic"
        Me.CbxFontItalic.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontItalic.TabIndex = 249
        Me.CbxFontItalic.TabStop = False
        Me.CbxFontItalic.Text = "I"
        Me.CbxFontItalic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontItalic.UseVisualStyleBackColor = False
        '
        'CbxFontBold
        '
        Me.CbxFontBold.Appearance = System.Windows.Forms.Appearance.Button
        Me.CbxFontBold.AutoCheck = False
        Me.CbxFontBold.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold.FlatAppearance.BorderSize = 0
        Me.CbxFontBold.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.CbxFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CbxFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbxFontBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFontBold.ForeColor = System.Drawing.Color.White
        Me.CbxFontBold.Location = New System.Drawing.Point(389, 121)
        Me.CbxFontBold.Name = "CbxFontBold"
        Me.CbxFontBold.Size = New System.Drawing.Size(25, 25)
        Me.CbxFontBold.TabIndex = 248
        Me.CbxFontBold.TabStop = False
        Me.CbxFontBold.Text = "B"
        Me.CbxFontBold.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbxFontBold.UseVisualStyleBackColor = False
        '
        'TxtFontName
        '
        Me.TxtFontName.BackColor = System.Drawing.Color.White
        Me.TxtFontName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFontName.Location = New System.Drawing.Point(152, 121)
        Me.TxtFontName.Name = "TxtFontName"
        Me.TxtFontName.ReadOnly = True
        Me.TxtFontName.Size = New System.Drawing.Size(189, 25)
        Me.TxtFontName.TabIndex = 246
        Me.TxtFontName.TabStop = False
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
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(824, 2)
        Me.Panel2.TabIndex = 294
        '
        'PanelTable
        '
        Me.PanelTable.Location = New System.Drawing.Point(12, 71)
        Me.PanelTable.Name = "PanelTable"
        Me.PanelTable.Size = New System.Drawing.Size(514, 330)
        Me.PanelTable.TabIndex = 296
        '
        'GBoxRows
        '
        Me.GBoxRows.Controls.Add(Me.LblRow1)
        Me.GBoxRows.Controls.Add(Me.UpDownRowStandard)
        Me.GBoxRows.Controls.Add(Me.LblRow2)
        Me.GBoxRows.Controls.Add(Me.UpDownRowHeader)
        Me.GBoxRows.Controls.Add(Me.UpDownRowHeaderGap)
        Me.GBoxRows.Controls.Add(Me.LblRow3)
        Me.GBoxRows.Controls.Add(Me.LblRow4)
        Me.GBoxRows.Controls.Add(Me.UpDownRowTotal)
        Me.GBoxRows.Controls.Add(Me.UpDownRowTotalGap)
        Me.GBoxRows.Controls.Add(Me.LblRow5)
        Me.GBoxRows.Controls.Add(Me.LblRow6)
        Me.GBoxRows.Controls.Add(Me.UpDownRowGrandTotal)
        Me.GBoxRows.Controls.Add(Me.UpDownRowGrandTotalGap)
        Me.GBoxRows.Controls.Add(Me.LblRow7)
        Me.GBoxRows.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxRows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.GBoxRows.Location = New System.Drawing.Point(395, 3)
        Me.GBoxRows.Name = "GBoxRows"
        Me.GBoxRows.Size = New System.Drawing.Size(285, 336)
        Me.GBoxRows.TabIndex = 0
        Me.GBoxRows.TabStop = False
        '
        'LblRow1
        '
        Me.LblRow1.AutoSize = True
        Me.LblRow1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow1.Location = New System.Drawing.Point(71, 20)
        Me.LblRow1.Name = "LblRow1"
        Me.LblRow1.Size = New System.Drawing.Size(87, 17)
        Me.LblRow1.TabIndex = 320
        Me.LblRow1.Text = "Standard row"
        '
        'UpDownRowStandard
        '
        Me.UpDownRowStandard.DecimalPlaces = 2
        Me.UpDownRowStandard.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowStandard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowStandard.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowStandard.Location = New System.Drawing.Point(6, 18)
        Me.UpDownRowStandard.Name = "UpDownRowStandard"
        Me.UpDownRowStandard.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowStandard.TabIndex = 315
        '
        'LblRow2
        '
        Me.LblRow2.AutoSize = True
        Me.LblRow2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow2.Location = New System.Drawing.Point(71, 51)
        Me.LblRow2.Name = "LblRow2"
        Me.LblRow2.Size = New System.Drawing.Size(51, 17)
        Me.LblRow2.TabIndex = 317
        Me.LblRow2.Text = "Header"
        '
        'UpDownRowHeader
        '
        Me.UpDownRowHeader.DecimalPlaces = 2
        Me.UpDownRowHeader.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowHeader.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowHeader.Location = New System.Drawing.Point(6, 49)
        Me.UpDownRowHeader.Name = "UpDownRowHeader"
        Me.UpDownRowHeader.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowHeader.TabIndex = 316
        '
        'UpDownRowHeaderGap
        '
        Me.UpDownRowHeaderGap.DecimalPlaces = 2
        Me.UpDownRowHeaderGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowHeaderGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowHeaderGap.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowHeaderGap.Location = New System.Drawing.Point(6, 80)
        Me.UpDownRowHeaderGap.Name = "UpDownRowHeaderGap"
        Me.UpDownRowHeaderGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowHeaderGap.TabIndex = 319
        '
        'LblRow3
        '
        Me.LblRow3.AutoSize = True
        Me.LblRow3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow3.Location = New System.Drawing.Point(71, 82)
        Me.LblRow3.Name = "LblRow3"
        Me.LblRow3.Size = New System.Drawing.Size(78, 17)
        Me.LblRow3.TabIndex = 318
        Me.LblRow3.Text = "Header gap"
        '
        'LblRow4
        '
        Me.LblRow4.AutoSize = True
        Me.LblRow4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow4.Location = New System.Drawing.Point(71, 113)
        Me.LblRow4.Name = "LblRow4"
        Me.LblRow4.Size = New System.Drawing.Size(56, 17)
        Me.LblRow4.TabIndex = 324
        Me.LblRow4.Text = "Subtotal"
        '
        'UpDownRowTotal
        '
        Me.UpDownRowTotal.DecimalPlaces = 2
        Me.UpDownRowTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowTotal.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowTotal.Location = New System.Drawing.Point(6, 111)
        Me.UpDownRowTotal.Name = "UpDownRowTotal"
        Me.UpDownRowTotal.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowTotal.TabIndex = 323
        '
        'UpDownRowTotalGap
        '
        Me.UpDownRowTotalGap.DecimalPlaces = 2
        Me.UpDownRowTotalGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowTotalGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowTotalGap.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowTotalGap.Location = New System.Drawing.Point(6, 142)
        Me.UpDownRowTotalGap.Name = "UpDownRowTotalGap"
        Me.UpDownRowTotalGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowTotalGap.TabIndex = 326
        '
        'LblRow5
        '
        Me.LblRow5.AutoSize = True
        Me.LblRow5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow5.Location = New System.Drawing.Point(71, 144)
        Me.LblRow5.Name = "LblRow5"
        Me.LblRow5.Size = New System.Drawing.Size(83, 17)
        Me.LblRow5.TabIndex = 325
        Me.LblRow5.Text = "Subtotal gap"
        '
        'LblRow6
        '
        Me.LblRow6.AutoSize = True
        Me.LblRow6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow6.Location = New System.Drawing.Point(71, 175)
        Me.LblRow6.Name = "LblRow6"
        Me.LblRow6.Size = New System.Drawing.Size(74, 17)
        Me.LblRow6.TabIndex = 328
        Me.LblRow6.Text = "Grand total"
        '
        'UpDownRowGrandTotal
        '
        Me.UpDownRowGrandTotal.DecimalPlaces = 2
        Me.UpDownRowGrandTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowGrandTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowGrandTotal.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowGrandTotal.Location = New System.Drawing.Point(6, 173)
        Me.UpDownRowGrandTotal.Name = "UpDownRowGrandTotal"
        Me.UpDownRowGrandTotal.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowGrandTotal.TabIndex = 327
        '
        'UpDownRowGrandTotalGap
        '
        Me.UpDownRowGrandTotalGap.DecimalPlaces = 2
        Me.UpDownRowGrandTotalGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownRowGrandTotalGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownRowGrandTotalGap.Increment = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.UpDownRowGrandTotalGap.Location = New System.Drawing.Point(6, 204)
        Me.UpDownRowGrandTotalGap.Name = "UpDownRowGrandTotalGap"
        Me.UpDownRowGrandTotalGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownRowGrandTotalGap.TabIndex = 330
        '
        'LblRow7
        '
        Me.LblRow7.AutoSize = True
        Me.LblRow7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblRow7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRow7.Location = New System.Drawing.Point(71, 206)
        Me.LblRow7.Name = "LblRow7"
        Me.LblRow7.Size = New System.Drawing.Size(101, 17)
        Me.LblRow7.TabIndex = 329
        Me.LblRow7.Text = "Grand total gap"
        '
        'GBoxColumns
        '
        Me.GBoxColumns.Controls.Add(Me.LblCol5)
        Me.GBoxColumns.Controls.Add(Me.LblCol7)
        Me.GBoxColumns.Controls.Add(Me.LblCol8)
        Me.GBoxColumns.Controls.Add(Me.LblCol6)
        Me.GBoxColumns.Controls.Add(Me.LblCol4)
        Me.GBoxColumns.Controls.Add(Me.UpDownColREL)
        Me.GBoxColumns.Controls.Add(Me.LblCol3)
        Me.GBoxColumns.Controls.Add(Me.LblCol2)
        Me.GBoxColumns.Controls.Add(Me.LblCol1)
        Me.GBoxColumns.Controls.Add(Me.LblCol10)
        Me.GBoxColumns.Controls.Add(Me.LblCol9)
        Me.GBoxColumns.Controls.Add(Me.UpDownColVarAbsRelGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColVarSectionsGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColDataVarGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColDataSectionsGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColDataGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColData)
        Me.GBoxColumns.Controls.Add(Me.UpDownColCategoriesGap)
        Me.GBoxColumns.Controls.Add(Me.UpDownColCategories)
        Me.GBoxColumns.Controls.Add(Me.UpDownColABS)
        Me.GBoxColumns.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GBoxColumns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.GBoxColumns.Location = New System.Drawing.Point(3, 3)
        Me.GBoxColumns.Name = "GBoxColumns"
        Me.GBoxColumns.Size = New System.Drawing.Size(285, 336)
        Me.GBoxColumns.TabIndex = 342
        Me.GBoxColumns.TabStop = False
        '
        'LblCol5
        '
        Me.LblCol5.AutoSize = True
        Me.LblCol5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol5.Location = New System.Drawing.Point(70, 136)
        Me.LblCol5.Name = "LblCol5"
        Me.LblCol5.Size = New System.Drawing.Size(166, 17)
        Me.LblCol5.TabIndex = 345
        Me.LblCol5.Text = "Gap between data sections"
        '
        'LblCol7
        '
        Me.LblCol7.AutoSize = True
        Me.LblCol7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol7.Location = New System.Drawing.Point(70, 205)
        Me.LblCol7.Name = "LblCol7"
        Me.LblCol7.Size = New System.Drawing.Size(188, 17)
        Me.LblCol7.TabIndex = 344
        Me.LblCol7.Text = "Gap between variance sections"
        '
        'LblCol8
        '
        Me.LblCol8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol8.Location = New System.Drawing.Point(70, 235)
        Me.LblCol8.Name = "LblCol8"
        Me.LblCol8.Size = New System.Drawing.Size(193, 36)
        Me.LblCol8.TabIndex = 343
        Me.LblCol8.Text = "Gap between absolute and relative variance"
        '
        'LblCol6
        '
        Me.LblCol6.AutoSize = True
        Me.LblCol6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol6.Location = New System.Drawing.Point(70, 174)
        Me.LblCol6.Name = "LblCol6"
        Me.LblCol6.Size = New System.Drawing.Size(193, 17)
        Me.LblCol6.TabIndex = 342
        Me.LblCol6.Text = "Gap between data and variance"
        '
        'LblCol4
        '
        Me.LblCol4.AutoSize = True
        Me.LblCol4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol4.Location = New System.Drawing.Point(70, 107)
        Me.LblCol4.Name = "LblCol4"
        Me.LblCol4.Size = New System.Drawing.Size(167, 17)
        Me.LblCol4.TabIndex = 336
        Me.LblCol4.Text = "Gap between data columns"
        '
        'UpDownColREL
        '
        Me.UpDownColREL.DecimalPlaces = 2
        Me.UpDownColREL.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColREL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColREL.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColREL.Location = New System.Drawing.Point(6, 305)
        Me.UpDownColREL.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColREL.Name = "UpDownColREL"
        Me.UpDownColREL.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColREL.TabIndex = 332
        '
        'LblCol3
        '
        Me.LblCol3.AutoSize = True
        Me.LblCol3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol3.Location = New System.Drawing.Point(70, 78)
        Me.LblCol3.Name = "LblCol3"
        Me.LblCol3.Size = New System.Drawing.Size(35, 17)
        Me.LblCol3.TabIndex = 335
        Me.LblCol3.Text = "Data"
        '
        'LblCol2
        '
        Me.LblCol2.AutoSize = True
        Me.LblCol2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol2.Location = New System.Drawing.Point(70, 49)
        Me.LblCol2.Name = "LblCol2"
        Me.LblCol2.Size = New System.Drawing.Size(196, 17)
        Me.LblCol2.TabIndex = 334
        Me.LblCol2.Text = "Gap between category and data"
        '
        'LblCol1
        '
        Me.LblCol1.AutoSize = True
        Me.LblCol1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol1.Location = New System.Drawing.Point(70, 20)
        Me.LblCol1.Name = "LblCol1"
        Me.LblCol1.Size = New System.Drawing.Size(71, 17)
        Me.LblCol1.TabIndex = 333
        Me.LblCol1.Text = "Categories"
        '
        'LblCol10
        '
        Me.LblCol10.AutoSize = True
        Me.LblCol10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol10.Location = New System.Drawing.Point(70, 307)
        Me.LblCol10.Name = "LblCol10"
        Me.LblCol10.Size = New System.Drawing.Size(105, 17)
        Me.LblCol10.TabIndex = 341
        Me.LblCol10.Text = "Relative variance"
        '
        'LblCol9
        '
        Me.LblCol9.AutoSize = True
        Me.LblCol9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCol9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCol9.Location = New System.Drawing.Point(70, 278)
        Me.LblCol9.Name = "LblCol9"
        Me.LblCol9.Size = New System.Drawing.Size(111, 17)
        Me.LblCol9.TabIndex = 338
        Me.LblCol9.Text = "Absolute variance"
        '
        'UpDownColVarAbsRelGap
        '
        Me.UpDownColVarAbsRelGap.DecimalPlaces = 2
        Me.UpDownColVarAbsRelGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColVarAbsRelGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColVarAbsRelGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColVarAbsRelGap.Location = New System.Drawing.Point(6, 239)
        Me.UpDownColVarAbsRelGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColVarAbsRelGap.Name = "UpDownColVarAbsRelGap"
        Me.UpDownColVarAbsRelGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColVarAbsRelGap.TabIndex = 319
        '
        'UpDownColVarSectionsGap
        '
        Me.UpDownColVarSectionsGap.DecimalPlaces = 2
        Me.UpDownColVarSectionsGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColVarSectionsGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColVarSectionsGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColVarSectionsGap.Location = New System.Drawing.Point(6, 203)
        Me.UpDownColVarSectionsGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColVarSectionsGap.Name = "UpDownColVarSectionsGap"
        Me.UpDownColVarSectionsGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColVarSectionsGap.TabIndex = 318
        '
        'UpDownColDataVarGap
        '
        Me.UpDownColDataVarGap.DecimalPlaces = 2
        Me.UpDownColDataVarGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColDataVarGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColDataVarGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColDataVarGap.Location = New System.Drawing.Point(6, 172)
        Me.UpDownColDataVarGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColDataVarGap.Name = "UpDownColDataVarGap"
        Me.UpDownColDataVarGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColDataVarGap.TabIndex = 317
        '
        'UpDownColDataSectionsGap
        '
        Me.UpDownColDataSectionsGap.DecimalPlaces = 2
        Me.UpDownColDataSectionsGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColDataSectionsGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColDataSectionsGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColDataSectionsGap.Location = New System.Drawing.Point(6, 134)
        Me.UpDownColDataSectionsGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColDataSectionsGap.Name = "UpDownColDataSectionsGap"
        Me.UpDownColDataSectionsGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColDataSectionsGap.TabIndex = 316
        '
        'UpDownColDataGap
        '
        Me.UpDownColDataGap.DecimalPlaces = 2
        Me.UpDownColDataGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColDataGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColDataGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColDataGap.Location = New System.Drawing.Point(6, 105)
        Me.UpDownColDataGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColDataGap.Name = "UpDownColDataGap"
        Me.UpDownColDataGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColDataGap.TabIndex = 315
        '
        'UpDownColData
        '
        Me.UpDownColData.DecimalPlaces = 2
        Me.UpDownColData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColData.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColData.Location = New System.Drawing.Point(6, 76)
        Me.UpDownColData.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColData.Name = "UpDownColData"
        Me.UpDownColData.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColData.TabIndex = 314
        '
        'UpDownColCategoriesGap
        '
        Me.UpDownColCategoriesGap.DecimalPlaces = 2
        Me.UpDownColCategoriesGap.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColCategoriesGap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColCategoriesGap.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColCategoriesGap.Location = New System.Drawing.Point(6, 47)
        Me.UpDownColCategoriesGap.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColCategoriesGap.Name = "UpDownColCategoriesGap"
        Me.UpDownColCategoriesGap.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColCategoriesGap.TabIndex = 313
        '
        'UpDownColCategories
        '
        Me.UpDownColCategories.DecimalPlaces = 2
        Me.UpDownColCategories.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColCategories.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColCategories.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColCategories.Location = New System.Drawing.Point(6, 18)
        Me.UpDownColCategories.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColCategories.Name = "UpDownColCategories"
        Me.UpDownColCategories.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColCategories.TabIndex = 312
        '
        'UpDownColABS
        '
        Me.UpDownColABS.DecimalPlaces = 2
        Me.UpDownColABS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownColABS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownColABS.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.UpDownColABS.Location = New System.Drawing.Point(6, 276)
        Me.UpDownColABS.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.UpDownColABS.Name = "UpDownColABS"
        Me.UpDownColABS.Size = New System.Drawing.Size(60, 25)
        Me.UpDownColABS.TabIndex = 312
        '
        'CbxColumnsRows
        '
        Me.CbxColumnsRows.BackColor = System.Drawing.Color.White
        Me.CbxColumnsRows.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxColumnsRows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxColumnsRows.FormattingEnabled = True
        Me.CbxColumnsRows.Items.AddRange(New Object() {"Columns width settings", "Rows height settings"})
        Me.CbxColumnsRows.Location = New System.Drawing.Point(528, 71)
        Me.CbxColumnsRows.MaxDropDownItems = 5
        Me.CbxColumnsRows.Name = "CbxColumnsRows"
        Me.CbxColumnsRows.Size = New System.Drawing.Size(285, 25)
        Me.CbxColumnsRows.TabIndex = 343
        Me.CbxColumnsRows.TabStop = False
        '
        'ImageListPatterns
        '
        Me.ImageListPatterns.ImageStream = CType(resources.GetObject("ImageListPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatterns.Images.SetKeyName(0, "Border0.png")
        Me.ImageListPatterns.Images.SetKeyName(1, "Border1.png")
        Me.ImageListPatterns.Images.SetKeyName(2, "Border2.png")
        Me.ImageListPatterns.Images.SetKeyName(3, "Border3.png")
        Me.ImageListPatterns.Images.SetKeyName(4, "Border4.png")
        Me.ImageListPatterns.Images.SetKeyName(5, "Border5.png")
        Me.ImageListPatterns.Images.SetKeyName(6, "Border6.png")
        Me.ImageListPatterns.Images.SetKeyName(7, "Border7.png")
        Me.ImageListPatterns.Images.SetKeyName(8, "Border8.png")
        Me.ImageListPatterns.Images.SetKeyName(9, "Border9.png")
        Me.ImageListPatterns.Images.SetKeyName(10, "Border10.png")
        Me.ImageListPatterns.Images.SetKeyName(11, "Border11.png")
        Me.ImageListPatterns.Images.SetKeyName(12, "Border12.png")
        Me.ImageListPatterns.Images.SetKeyName(13, "Border13.png")
        '
        'ImageListPatternScenarios
        '
        Me.ImageListPatternScenarios.ImageStream = CType(resources.GetObject("ImageListPatternScenarios.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPatternScenarios.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPatternScenarios.Images.SetKeyName(0, "0_M_Solid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(1, "1_M_Empty.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(2, "32_M_Percent70.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(3, "30_M_Percent50.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(4, "27_M_Percent25.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(5, "26_M_Percent20.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(6, "25_M_Percent10.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(7, "3_M_DarkHorizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(8, "5_M_DarkVertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(9, "2_M_DarkDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(10, "4_M_DarkUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(11, "38_M_SmallCheckerBoard.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(12, "43_M_Trellis.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(13, "14_M_Horizontal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(14, "44_M_Vertical.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(15, "19_M_LightDownwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(16, "20_M_LightUpwardDiagonal.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(17, "40_M_SmallGrid.png")
        Me.ImageListPatternScenarios.Images.SetKeyName(18, "28_M_Percent30.png")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GBoxRows)
        Me.Panel3.Controls.Add(Me.GBoxColumns)
        Me.Panel3.Location = New System.Drawing.Point(527, 98)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(739, 341)
        Me.Panel3.TabIndex = 344
        '
        'FrmTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(824, 623)
        Me.Controls.Add(Me.PanelLoading)
        Me.Controls.Add(Me.CbxColumnsRows)
        Me.Controls.Add(Me.PanelTable)
        Me.Controls.Add(Me.CbxSettings)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GBoxSettings)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmTable"
        Me.Text = "FrmTable"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxSettings.ResumeLayout(False)
        Me.GBoxSettings.PerformLayout()
        Me.GBoxRows.ResumeLayout(False)
        Me.GBoxRows.PerformLayout()
        CType(Me.UpDownRowStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowHeaderGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowTotalGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRowGrandTotalGap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxColumns.ResumeLayout(False)
        Me.GBoxColumns.PerformLayout()
        CType(Me.UpDownColREL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColVarAbsRelGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColVarSectionsGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColDataVarGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColDataSectionsGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColDataGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColCategoriesGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownColABS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
