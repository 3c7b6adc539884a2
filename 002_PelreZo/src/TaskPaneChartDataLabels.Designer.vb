Partial Class TaskPanechartDataLabels
    Inherits ObroVik.XL.ADXExcelTaskPane

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CbxSeries = New System.Windows.Forms.ComboBox()
        Me.LblSeries = New System.Windows.Forms.Label()
        Me.CbxPoint = New System.Windows.Forms.ComboBox()
        Me.CbxViewMode = New System.Windows.Forms.ComboBox()
        Me.LblViewMode = New System.Windows.Forms.Label()
        Me.TxtCustomFormat = New System.Windows.Forms.TextBox()
        Me.LblCustomFormat = New System.Windows.Forms.Label()
        Me.LblSelection = New System.Windows.Forms.Label()
        Me.LblPoint = New System.Windows.Forms.Label()
        Me.BtnResetPosition = New System.Windows.Forms.Button()
        Me.BtnReplaceMissing = New System.Windows.Forms.Button()
        Me.LblVisibility = New System.Windows.Forms.Label()
        Me.LblPosition = New System.Windows.Forms.Label()
        Me.LblNumberFormat = New System.Windows.Forms.Label()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.UpDownDecimals = New System.Windows.Forms.NumericUpDown()
        Me.BtnDefaultFormat = New System.Windows.Forms.Button()
        Me.BtnXHide = New System.Windows.Forms.Button()
        Me.BtnXShow = New System.Windows.Forms.Button()
        Me.CbxCustomFormat = New System.Windows.Forms.ComboBox()
        Me.BtnHighlight = New System.Windows.Forms.Button()
        Me.BtnXDecrease = New System.Windows.Forms.Button()
        Me.BtnXIncrease = New System.Windows.Forms.Button()
        Me.BtnXDefault = New System.Windows.Forms.Button()
        Me.BtnHide = New System.Windows.Forms.Button()
        Me.BtnDecrease = New System.Windows.Forms.Button()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnIncrease = New System.Windows.Forms.Button()
        Me.BtnDefaultSize = New System.Windows.Forms.Button()
        Me.BtnOrientRight = New System.Windows.Forms.Button()
        Me.BtnOrientLeft = New System.Windows.Forms.Button()
        Me.BtnMoveRight = New System.Windows.Forms.Button()
        Me.BtnMoveUp = New System.Windows.Forms.Button()
        Me.BtnMoveDown = New System.Windows.Forms.Button()
        Me.BtnApplyFormatDataLabels = New System.Windows.Forms.Button()
        Me.BtnMoveLeft = New System.Windows.Forms.Button()
        Me.BtnXorientLeft = New System.Windows.Forms.Button()
        Me.BtnXorientRight = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelBack = New System.Windows.Forms.Panel()
        Me.PanelCategory = New System.Windows.Forms.Panel()
        Me.PanelCategoryTop = New System.Windows.Forms.Panel()
        Me.PanelSplitter = New System.Windows.Forms.Panel()
        Me.PanelCategoryTOPTOP = New System.Windows.Forms.Panel()
        Me.PanelTopValsNumberFormat = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CbxCustomFormatTopVals = New System.Windows.Forms.ComboBox()
        Me.UpDownDecimalsTopVals = New System.Windows.Forms.NumericUpDown()
        Me.BtnApplyFormatTopLabels = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCustomFormatTopVals = New System.Windows.Forms.TextBox()
        Me.PanelTopValsNumberFormatTOP = New System.Windows.Forms.Panel()
        Me.PanelNumberFormat = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelNumberFormatTOP = New System.Windows.Forms.Panel()
        Me.PanelFormatting = New System.Windows.Forms.Panel()
        Me.BtnFontBold = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelFormattingTOP = New System.Windows.Forms.Panel()
        Me.PanelPosition = New System.Windows.Forms.Panel()
        Me.PanelPositionTOP = New System.Windows.Forms.Panel()
        Me.PanelVisibility = New System.Windows.Forms.Panel()
        Me.PanelVisibilityTOP = New System.Windows.Forms.Panel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnTopValuesShow = New System.Windows.Forms.Button()
        Me.BtnTopValuesHide = New System.Windows.Forms.Button()
        CType(Me.UpDownDecimals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBack.SuspendLayout()
        Me.PanelCategory.SuspendLayout()
        Me.PanelTopValsNumberFormat.SuspendLayout()
        CType(Me.UpDownDecimalsTopVals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNumberFormat.SuspendLayout()
        Me.PanelFormatting.SuspendLayout()
        Me.PanelPosition.SuspendLayout()
        Me.PanelVisibility.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxSeries
        '
        Me.CbxSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CbxSeries.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeries.FormattingEnabled = True
        Me.CbxSeries.Location = New System.Drawing.Point(65, 49)
        Me.CbxSeries.Name = "CbxSeries"
        Me.CbxSeries.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeries.TabIndex = 0
        '
        'LblSeries
        '
        Me.LblSeries.AutoSize = True
        Me.LblSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblSeries.Location = New System.Drawing.Point(9, 27)
        Me.LblSeries.Name = "LblSeries"
        Me.LblSeries.Size = New System.Drawing.Size(180, 15)
        Me.LblSeries.TabIndex = 7
        Me.LblSeries.Text = "Which label do you want to edit?"
        '
        'CbxPoint
        '
        Me.CbxPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CbxPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxPoint.FormattingEnabled = True
        Me.CbxPoint.Location = New System.Drawing.Point(65, 79)
        Me.CbxPoint.Name = "CbxPoint"
        Me.CbxPoint.Size = New System.Drawing.Size(146, 23)
        Me.CbxPoint.TabIndex = 1
        '
        'CbxViewMode
        '
        Me.CbxViewMode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CbxViewMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxViewMode.FormattingEnabled = True
        Me.CbxViewMode.Location = New System.Drawing.Point(134, 26)
        Me.CbxViewMode.Name = "CbxViewMode"
        Me.CbxViewMode.Size = New System.Drawing.Size(130, 23)
        Me.CbxViewMode.TabIndex = 2
        '
        'LblViewMode
        '
        Me.LblViewMode.AutoSize = True
        Me.LblViewMode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblViewMode.Location = New System.Drawing.Point(9, 30)
        Me.LblViewMode.Name = "LblViewMode"
        Me.LblViewMode.Size = New System.Drawing.Size(105, 15)
        Me.LblViewMode.TabIndex = 12
        Me.LblViewMode.Text = "Density (all labels):"
        '
        'TxtCustomFormat
        '
        Me.TxtCustomFormat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCustomFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCustomFormat.Location = New System.Drawing.Point(111, 59)
        Me.TxtCustomFormat.Name = "TxtCustomFormat"
        Me.TxtCustomFormat.Size = New System.Drawing.Size(153, 25)
        Me.TxtCustomFormat.TabIndex = 16
        '
        'LblCustomFormat
        '
        Me.LblCustomFormat.AutoSize = True
        Me.LblCustomFormat.BackColor = System.Drawing.Color.Transparent
        Me.LblCustomFormat.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblCustomFormat.Location = New System.Drawing.Point(9, 65)
        Me.LblCustomFormat.Name = "LblCustomFormat"
        Me.LblCustomFormat.Size = New System.Drawing.Size(96, 15)
        Me.LblCustomFormat.TabIndex = 17
        Me.LblCustomFormat.Text = "Custom format*:"
        '
        'LblSelection
        '
        Me.LblSelection.AutoSize = True
        Me.LblSelection.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblSelection.ForeColor = System.Drawing.Color.Black
        Me.LblSelection.Location = New System.Drawing.Point(3, 3)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(159, 17)
        Me.LblSelection.TabIndex = 33
        Me.LblSelection.Text = "Series and label selection"
        '
        'LblPoint
        '
        Me.LblPoint.AutoSize = True
        Me.LblPoint.BackColor = System.Drawing.Color.Transparent
        Me.LblPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblPoint.Location = New System.Drawing.Point(9, 84)
        Me.LblPoint.Name = "LblPoint"
        Me.LblPoint.Size = New System.Drawing.Size(38, 15)
        Me.LblPoint.TabIndex = 25
        Me.LblPoint.Text = "Label:"
        '
        'BtnResetPosition
        '
        Me.BtnResetPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnResetPosition.FlatAppearance.BorderSize = 0
        Me.BtnResetPosition.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnResetPosition.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnResetPosition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnResetPosition.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnResetPosition.ForeColor = System.Drawing.Color.White
        Me.BtnResetPosition.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnResetPosition.Location = New System.Drawing.Point(12, 68)
        Me.BtnResetPosition.Name = "BtnResetPosition"
        Me.BtnResetPosition.Size = New System.Drawing.Size(120, 27)
        Me.BtnResetPosition.TabIndex = 14
        Me.BtnResetPosition.Text = "Reset position"
        Me.BtnResetPosition.UseVisualStyleBackColor = False
        '
        'BtnReplaceMissing
        '
        Me.BtnReplaceMissing.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnReplaceMissing.FlatAppearance.BorderSize = 0
        Me.BtnReplaceMissing.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnReplaceMissing.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnReplaceMissing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReplaceMissing.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnReplaceMissing.ForeColor = System.Drawing.Color.White
        Me.BtnReplaceMissing.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReplaceMissing.Location = New System.Drawing.Point(144, 68)
        Me.BtnReplaceMissing.Name = "BtnReplaceMissing"
        Me.BtnReplaceMissing.Size = New System.Drawing.Size(120, 27)
        Me.BtnReplaceMissing.TabIndex = 15
        Me.BtnReplaceMissing.Text = "Replace missing"
        Me.BtnReplaceMissing.UseVisualStyleBackColor = False
        '
        'LblVisibility
        '
        Me.LblVisibility.AutoSize = True
        Me.LblVisibility.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblVisibility.ForeColor = System.Drawing.Color.Black
        Me.LblVisibility.Location = New System.Drawing.Point(3, 3)
        Me.LblVisibility.Name = "LblVisibility"
        Me.LblVisibility.Size = New System.Drawing.Size(109, 17)
        Me.LblVisibility.TabIndex = 33
        Me.LblVisibility.Text = "Visibility settings"
        '
        'LblPosition
        '
        Me.LblPosition.AutoSize = True
        Me.LblPosition.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblPosition.ForeColor = System.Drawing.Color.Black
        Me.LblPosition.Location = New System.Drawing.Point(3, 3)
        Me.LblPosition.Name = "LblPosition"
        Me.LblPosition.Size = New System.Drawing.Size(146, 17)
        Me.LblPosition.TabIndex = 33
        Me.LblPosition.Text = "Data labels positioning"
        '
        'LblNumberFormat
        '
        Me.LblNumberFormat.AutoSize = True
        Me.LblNumberFormat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblNumberFormat.ForeColor = System.Drawing.Color.Black
        Me.LblNumberFormat.Location = New System.Drawing.Point(3, 3)
        Me.LblNumberFormat.Name = "LblNumberFormat"
        Me.LblNumberFormat.Size = New System.Drawing.Size(177, 17)
        Me.LblNumberFormat.TabIndex = 33
        Me.LblNumberFormat.Text = "Data labels number formats"
        '
        'LblCategory
        '
        Me.LblCategory.AutoSize = True
        Me.LblCategory.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblCategory.ForeColor = System.Drawing.Color.Black
        Me.LblCategory.Location = New System.Drawing.Point(3, 3)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(102, 17)
        Me.LblCategory.TabIndex = 33
        Me.LblCategory.Text = "Category labels"
        '
        'UpDownDecimals
        '
        Me.UpDownDecimals.BackColor = System.Drawing.Color.White
        Me.UpDownDecimals.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownDecimals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownDecimals.Location = New System.Drawing.Point(211, 26)
        Me.UpDownDecimals.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.UpDownDecimals.Name = "UpDownDecimals"
        Me.UpDownDecimals.Size = New System.Drawing.Size(53, 25)
        Me.UpDownDecimals.TabIndex = 308
        Me.UpDownDecimals.TabStop = False
        '
        'BtnDefaultFormat
        '
        Me.BtnDefaultFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnDefaultFormat.FlatAppearance.BorderSize = 0
        Me.BtnDefaultFormat.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnDefaultFormat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnDefaultFormat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDefaultFormat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnDefaultFormat.ForeColor = System.Drawing.Color.White
        Me.BtnDefaultFormat.Location = New System.Drawing.Point(144, 57)
        Me.BtnDefaultFormat.Name = "BtnDefaultFormat"
        Me.BtnDefaultFormat.Size = New System.Drawing.Size(120, 27)
        Me.BtnDefaultFormat.TabIndex = 129
        Me.BtnDefaultFormat.Text = "Default format"
        Me.BtnDefaultFormat.UseVisualStyleBackColor = False
        '
        'BtnXHide
        '
        Me.BtnXHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnXHide.FlatAppearance.BorderSize = 0
        Me.BtnXHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnXHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnXHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnXHide.ForeColor = System.Drawing.Color.White
        Me.BtnXHide.Location = New System.Drawing.Point(98, 82)
        Me.BtnXHide.Name = "BtnXHide"
        Me.BtnXHide.Size = New System.Drawing.Size(80, 27)
        Me.BtnXHide.TabIndex = 128
        Me.BtnXHide.Text = "Hide"
        Me.BtnXHide.UseVisualStyleBackColor = False
        '
        'BtnXShow
        '
        Me.BtnXShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnXShow.FlatAppearance.BorderSize = 0
        Me.BtnXShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnXShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnXShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnXShow.ForeColor = System.Drawing.Color.White
        Me.BtnXShow.Location = New System.Drawing.Point(12, 82)
        Me.BtnXShow.Name = "BtnXShow"
        Me.BtnXShow.Size = New System.Drawing.Size(80, 27)
        Me.BtnXShow.TabIndex = 127
        Me.BtnXShow.Text = "Show"
        Me.BtnXShow.UseVisualStyleBackColor = False
        '
        'CbxCustomFormat
        '
        Me.CbxCustomFormat.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CbxCustomFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxCustomFormat.FormattingEnabled = True
        Me.CbxCustomFormat.Location = New System.Drawing.Point(12, 27)
        Me.CbxCustomFormat.Name = "CbxCustomFormat"
        Me.CbxCustomFormat.Size = New System.Drawing.Size(193, 23)
        Me.CbxCustomFormat.TabIndex = 125
        '
        'BtnHighlight
        '
        Me.BtnHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnHighlight.FlatAppearance.BorderSize = 0
        Me.BtnHighlight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlight.ForeColor = System.Drawing.Color.White
        Me.BtnHighlight.Location = New System.Drawing.Point(184, 59)
        Me.BtnHighlight.Name = "BtnHighlight"
        Me.BtnHighlight.Size = New System.Drawing.Size(80, 27)
        Me.BtnHighlight.TabIndex = 124
        Me.BtnHighlight.Text = "Highlight"
        Me.BtnHighlight.UseVisualStyleBackColor = False
        '
        'BtnXDecrease
        '
        Me.BtnXDecrease.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnXDecrease.FlatAppearance.BorderSize = 0
        Me.BtnXDecrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnXDecrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnXDecrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXDecrease.ForeColor = System.Drawing.Color.Black
        Me.BtnXDecrease.Image = My.Resources.Resources.FontDecrease_32px
        Me.BtnXDecrease.Location = New System.Drawing.Point(79, 32)
        Me.BtnXDecrease.Name = "BtnXDecrease"
        Me.BtnXDecrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnXDecrease.TabIndex = 19
        Me.BtnXDecrease.UseVisualStyleBackColor = True
        '
        'BtnXIncrease
        '
        Me.BtnXIncrease.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnXIncrease.FlatAppearance.BorderSize = 0
        Me.BtnXIncrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnXIncrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnXIncrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXIncrease.ForeColor = System.Drawing.Color.Black
        Me.BtnXIncrease.Image = My.Resources.Resources.FontIncrease_32px
        Me.BtnXIncrease.Location = New System.Drawing.Point(29, 32)
        Me.BtnXIncrease.Name = "BtnXIncrease"
        Me.BtnXIncrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnXIncrease.TabIndex = 18
        Me.BtnXIncrease.UseVisualStyleBackColor = True
        '
        'BtnXDefault
        '
        Me.BtnXDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnXDefault.FlatAppearance.BorderSize = 0
        Me.BtnXDefault.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnXDefault.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnXDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXDefault.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnXDefault.ForeColor = System.Drawing.Color.White
        Me.BtnXDefault.Location = New System.Drawing.Point(144, 37)
        Me.BtnXDefault.Name = "BtnXDefault"
        Me.BtnXDefault.Size = New System.Drawing.Size(120, 27)
        Me.BtnXDefault.TabIndex = 20
        Me.BtnXDefault.Text = "Default size"
        Me.BtnXDefault.UseVisualStyleBackColor = False
        '
        'BtnHide
        '
        Me.BtnHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnHide.FlatAppearance.BorderSize = 0
        Me.BtnHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHide.ForeColor = System.Drawing.Color.White
        Me.BtnHide.Location = New System.Drawing.Point(98, 59)
        Me.BtnHide.Name = "BtnHide"
        Me.BtnHide.Size = New System.Drawing.Size(80, 27)
        Me.BtnHide.TabIndex = 7
        Me.BtnHide.Text = "Hide"
        Me.BtnHide.UseVisualStyleBackColor = False
        '
        'BtnDecrease
        '
        Me.BtnDecrease.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnDecrease.FlatAppearance.BorderSize = 0
        Me.BtnDecrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnDecrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnDecrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDecrease.ForeColor = System.Drawing.Color.Black
        Me.BtnDecrease.Image = My.Resources.Resources.FontDecrease_32px
        Me.BtnDecrease.Location = New System.Drawing.Point(60, 37)
        Me.BtnDecrease.Name = "BtnDecrease"
        Me.BtnDecrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnDecrease.TabIndex = 4
        Me.BtnDecrease.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnShow.FlatAppearance.BorderSize = 0
        Me.BtnShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnShow.ForeColor = System.Drawing.Color.White
        Me.BtnShow.Location = New System.Drawing.Point(12, 59)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(80, 27)
        Me.BtnShow.TabIndex = 6
        Me.BtnShow.Text = "Show"
        Me.BtnShow.UseVisualStyleBackColor = False
        '
        'BtnIncrease
        '
        Me.BtnIncrease.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnIncrease.FlatAppearance.BorderSize = 0
        Me.BtnIncrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnIncrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnIncrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnIncrease.ForeColor = System.Drawing.Color.Black
        Me.BtnIncrease.Image = My.Resources.Resources.FontIncrease_32px
        Me.BtnIncrease.Location = New System.Drawing.Point(15, 37)
        Me.BtnIncrease.Name = "BtnIncrease"
        Me.BtnIncrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnIncrease.TabIndex = 3
        Me.BtnIncrease.UseVisualStyleBackColor = True
        '
        'BtnDefaultSize
        '
        Me.BtnDefaultSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnDefaultSize.FlatAppearance.BorderSize = 0
        Me.BtnDefaultSize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnDefaultSize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnDefaultSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDefaultSize.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnDefaultSize.ForeColor = System.Drawing.Color.White
        Me.BtnDefaultSize.Location = New System.Drawing.Point(144, 24)
        Me.BtnDefaultSize.Name = "BtnDefaultSize"
        Me.BtnDefaultSize.Size = New System.Drawing.Size(120, 27)
        Me.BtnDefaultSize.TabIndex = 5
        Me.BtnDefaultSize.Text = "Default size"
        Me.BtnDefaultSize.UseVisualStyleBackColor = False
        '
        'BtnOrientRight
        '
        Me.BtnOrientRight.BackColor = System.Drawing.Color.White
        Me.BtnOrientRight.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnOrientRight.FlatAppearance.BorderSize = 0
        Me.BtnOrientRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnOrientRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnOrientRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOrientRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnOrientRight.ForeColor = System.Drawing.Color.Black
        Me.BtnOrientRight.Image = My.Resources.Resources.ArrowOrientRight_32px
        Me.BtnOrientRight.Location = New System.Drawing.Point(232, 30)
        Me.BtnOrientRight.Name = "BtnOrientRight"
        Me.BtnOrientRight.Size = New System.Drawing.Size(32, 32)
        Me.BtnOrientRight.TabIndex = 13
        Me.BtnOrientRight.UseVisualStyleBackColor = False
        '
        'BtnOrientLeft
        '
        Me.BtnOrientLeft.BackColor = System.Drawing.Color.White
        Me.BtnOrientLeft.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnOrientLeft.FlatAppearance.BorderSize = 0
        Me.BtnOrientLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnOrientLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnOrientLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOrientLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnOrientLeft.ForeColor = System.Drawing.Color.Black
        Me.BtnOrientLeft.Image = My.Resources.Resources.ArrowOrientLeft_32px
        Me.BtnOrientLeft.Location = New System.Drawing.Point(188, 30)
        Me.BtnOrientLeft.Name = "BtnOrientLeft"
        Me.BtnOrientLeft.Size = New System.Drawing.Size(32, 32)
        Me.BtnOrientLeft.TabIndex = 12
        Me.BtnOrientLeft.UseVisualStyleBackColor = False
        '
        'BtnMoveRight
        '
        Me.BtnMoveRight.BackColor = System.Drawing.Color.White
        Me.BtnMoveRight.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnMoveRight.FlatAppearance.BorderSize = 0
        Me.BtnMoveRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnMoveRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnMoveRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMoveRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMoveRight.ForeColor = System.Drawing.Color.Black
        Me.BtnMoveRight.Image = My.Resources.Resources.ArrowRight_32px
        Me.BtnMoveRight.Location = New System.Drawing.Point(144, 30)
        Me.BtnMoveRight.Name = "BtnMoveRight"
        Me.BtnMoveRight.Size = New System.Drawing.Size(32, 32)
        Me.BtnMoveRight.TabIndex = 11
        Me.BtnMoveRight.UseVisualStyleBackColor = False
        '
        'BtnMoveUp
        '
        Me.BtnMoveUp.BackColor = System.Drawing.Color.White
        Me.BtnMoveUp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnMoveUp.FlatAppearance.BorderSize = 0
        Me.BtnMoveUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnMoveUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMoveUp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMoveUp.ForeColor = System.Drawing.Color.Black
        Me.BtnMoveUp.Image = My.Resources.Resources.ArrowUp_32px
        Me.BtnMoveUp.Location = New System.Drawing.Point(100, 30)
        Me.BtnMoveUp.Name = "BtnMoveUp"
        Me.BtnMoveUp.Size = New System.Drawing.Size(32, 32)
        Me.BtnMoveUp.TabIndex = 10
        Me.BtnMoveUp.UseVisualStyleBackColor = False
        '
        'BtnMoveDown
        '
        Me.BtnMoveDown.BackColor = System.Drawing.Color.White
        Me.BtnMoveDown.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnMoveDown.FlatAppearance.BorderSize = 0
        Me.BtnMoveDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnMoveDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMoveDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMoveDown.ForeColor = System.Drawing.Color.Black
        Me.BtnMoveDown.Image = My.Resources.Resources.ArrowDown_32px
        Me.BtnMoveDown.Location = New System.Drawing.Point(56, 30)
        Me.BtnMoveDown.Name = "BtnMoveDown"
        Me.BtnMoveDown.Size = New System.Drawing.Size(32, 32)
        Me.BtnMoveDown.TabIndex = 9
        Me.BtnMoveDown.UseVisualStyleBackColor = False
        '
        'BtnApplyFormatDataLabels
        '
        Me.BtnApplyFormatDataLabels.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnApplyFormatDataLabels.FlatAppearance.BorderSize = 0
        Me.BtnApplyFormatDataLabels.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnApplyFormatDataLabels.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnApplyFormatDataLabels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnApplyFormatDataLabels.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnApplyFormatDataLabels.ForeColor = System.Drawing.Color.White
        Me.BtnApplyFormatDataLabels.Location = New System.Drawing.Point(98, 133)
        Me.BtnApplyFormatDataLabels.Name = "BtnApplyFormatDataLabels"
        Me.BtnApplyFormatDataLabels.Size = New System.Drawing.Size(166, 27)
        Me.BtnApplyFormatDataLabels.TabIndex = 17
        Me.BtnApplyFormatDataLabels.Text = "Apply number format"
        Me.BtnApplyFormatDataLabels.UseVisualStyleBackColor = False
        '
        'BtnMoveLeft
        '
        Me.BtnMoveLeft.BackColor = System.Drawing.Color.White
        Me.BtnMoveLeft.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnMoveLeft.FlatAppearance.BorderSize = 0
        Me.BtnMoveLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnMoveLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnMoveLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMoveLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMoveLeft.ForeColor = System.Drawing.Color.Black
        Me.BtnMoveLeft.Image = My.Resources.Resources.ArrowLeft_32px
        Me.BtnMoveLeft.Location = New System.Drawing.Point(12, 30)
        Me.BtnMoveLeft.Name = "BtnMoveLeft"
        Me.BtnMoveLeft.Size = New System.Drawing.Size(32, 32)
        Me.BtnMoveLeft.TabIndex = 8
        Me.BtnMoveLeft.UseVisualStyleBackColor = False
        '
        'BtnXorientLeft
        '
        Me.BtnXorientLeft.BackColor = System.Drawing.Color.White
        Me.BtnXorientLeft.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnXorientLeft.FlatAppearance.BorderSize = 0
        Me.BtnXorientLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnXorientLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnXorientLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXorientLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnXorientLeft.ForeColor = System.Drawing.Color.Black
        Me.BtnXorientLeft.Image = My.Resources.Resources.ArrowOrientLeft_32px
        Me.BtnXorientLeft.Location = New System.Drawing.Point(232, 79)
        Me.BtnXorientLeft.Name = "BtnXorientLeft"
        Me.BtnXorientLeft.Size = New System.Drawing.Size(32, 32)
        Me.BtnXorientLeft.TabIndex = 21
        Me.BtnXorientLeft.UseVisualStyleBackColor = False
        '
        'BtnXorientRight
        '
        Me.BtnXorientRight.BackColor = System.Drawing.Color.White
        Me.BtnXorientRight.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnXorientRight.FlatAppearance.BorderSize = 0
        Me.BtnXorientRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnXorientRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnXorientRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnXorientRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnXorientRight.ForeColor = System.Drawing.Color.Black
        Me.BtnXorientRight.Image = My.Resources.Resources.ArrowOrientRight_32px
        Me.BtnXorientRight.Location = New System.Drawing.Point(188, 79)
        Me.BtnXorientRight.Name = "BtnXorientRight"
        Me.BtnXorientRight.Size = New System.Drawing.Size(32, 32)
        Me.BtnXorientRight.TabIndex = 22
        Me.BtnXorientRight.UseVisualStyleBackColor = False
        '
        'BtnBack
        '
        Me.BtnBack.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = My.Resources.Resources.TP_Back2
        Me.BtnBack.Location = New System.Drawing.Point(278, 12)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(34, 34)
        Me.BtnBack.TabIndex = 71
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(52, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(206, 34)
        Me.LblTitle.TabIndex = 18
        Me.LblTitle.Text = "Labels editor"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Labels_32px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PanelBack
        '
        Me.PanelBack.Controls.Add(Me.PanelCategory)
        Me.PanelBack.Controls.Add(Me.PanelCategoryTop)
        Me.PanelBack.Controls.Add(Me.PanelSplitter)
        Me.PanelBack.Controls.Add(Me.PanelCategoryTOPTOP)
        Me.PanelBack.Controls.Add(Me.PanelTopValsNumberFormat)
        Me.PanelBack.Controls.Add(Me.PanelTopValsNumberFormatTOP)
        Me.PanelBack.Controls.Add(Me.PanelNumberFormat)
        Me.PanelBack.Controls.Add(Me.PanelNumberFormatTOP)
        Me.PanelBack.Controls.Add(Me.PanelFormatting)
        Me.PanelBack.Controls.Add(Me.PanelFormattingTOP)
        Me.PanelBack.Controls.Add(Me.PanelPosition)
        Me.PanelBack.Controls.Add(Me.PanelPositionTOP)
        Me.PanelBack.Controls.Add(Me.PanelVisibility)
        Me.PanelBack.Controls.Add(Me.PanelVisibilityTOP)
        Me.PanelBack.Controls.Add(Me.PanelMain)
        Me.PanelBack.Location = New System.Drawing.Point(12, 62)
        Me.PanelBack.Name = "PanelBack"
        Me.PanelBack.Size = New System.Drawing.Size(300, 1006)
        Me.PanelBack.TabIndex = 309
        '
        'PanelCategory
        '
        Me.PanelCategory.BackColor = System.Drawing.Color.White
        Me.PanelCategory.Controls.Add(Me.LblCategory)
        Me.PanelCategory.Controls.Add(Me.BtnXIncrease)
        Me.PanelCategory.Controls.Add(Me.BtnXHide)
        Me.PanelCategory.Controls.Add(Me.BtnXDecrease)
        Me.PanelCategory.Controls.Add(Me.BtnXDefault)
        Me.PanelCategory.Controls.Add(Me.BtnXShow)
        Me.PanelCategory.Controls.Add(Me.BtnXorientLeft)
        Me.PanelCategory.Controls.Add(Me.BtnXorientRight)
        Me.PanelCategory.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCategory.Location = New System.Drawing.Point(0, 872)
        Me.PanelCategory.Name = "PanelCategory"
        Me.PanelCategory.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelCategory.Size = New System.Drawing.Size(300, 130)
        Me.PanelCategory.TabIndex = 11
        '
        'PanelCategoryTop
        '
        Me.PanelCategoryTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCategoryTop.Location = New System.Drawing.Point(0, 862)
        Me.PanelCategoryTop.Name = "PanelCategoryTop"
        Me.PanelCategoryTop.Size = New System.Drawing.Size(300, 10)
        Me.PanelCategoryTop.TabIndex = 10
        '
        'PanelSplitter
        '
        Me.PanelSplitter.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.PanelSplitter.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSplitter.Location = New System.Drawing.Point(0, 859)
        Me.PanelSplitter.Name = "PanelSplitter"
        Me.PanelSplitter.Size = New System.Drawing.Size(300, 3)
        Me.PanelSplitter.TabIndex = 9
        '
        'PanelCategoryTOPTOP
        '
        Me.PanelCategoryTOPTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCategoryTOPTOP.Location = New System.Drawing.Point(0, 849)
        Me.PanelCategoryTOPTOP.Name = "PanelCategoryTOPTOP"
        Me.PanelCategoryTOPTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelCategoryTOPTOP.TabIndex = 8
        '
        'PanelTopValsNumberFormat
        '
        Me.PanelTopValsNumberFormat.BackColor = System.Drawing.Color.White
        Me.PanelTopValsNumberFormat.Controls.Add(Me.BtnTopValuesShow)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.BtnTopValuesHide)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.Label4)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.Label5)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.CbxCustomFormatTopVals)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.UpDownDecimalsTopVals)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.BtnApplyFormatTopLabels)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.Label6)
        Me.PanelTopValsNumberFormat.Controls.Add(Me.TxtCustomFormatTopVals)
        Me.PanelTopValsNumberFormat.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopValsNumberFormat.Location = New System.Drawing.Point(0, 647)
        Me.PanelTopValsNumberFormat.Name = "PanelTopValsNumberFormat"
        Me.PanelTopValsNumberFormat.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelTopValsNumberFormat.Size = New System.Drawing.Size(300, 202)
        Me.PanelTopValsNumberFormat.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(9, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 30)
        Me.Label4.TabIndex = 309
        Me.Label4.Text = "*Always use English convention for custom number formats"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 17)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Top values settings"
        '
        'CbxCustomFormatTopVals
        '
        Me.CbxCustomFormatTopVals.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CbxCustomFormatTopVals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxCustomFormatTopVals.FormattingEnabled = True
        Me.CbxCustomFormatTopVals.Location = New System.Drawing.Point(12, 27)
        Me.CbxCustomFormatTopVals.Name = "CbxCustomFormatTopVals"
        Me.CbxCustomFormatTopVals.Size = New System.Drawing.Size(193, 23)
        Me.CbxCustomFormatTopVals.TabIndex = 125
        '
        'UpDownDecimalsTopVals
        '
        Me.UpDownDecimalsTopVals.BackColor = System.Drawing.Color.White
        Me.UpDownDecimalsTopVals.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownDecimalsTopVals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownDecimalsTopVals.Location = New System.Drawing.Point(211, 26)
        Me.UpDownDecimalsTopVals.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.UpDownDecimalsTopVals.Name = "UpDownDecimalsTopVals"
        Me.UpDownDecimalsTopVals.Size = New System.Drawing.Size(53, 25)
        Me.UpDownDecimalsTopVals.TabIndex = 308
        Me.UpDownDecimalsTopVals.TabStop = False
        '
        'BtnApplyFormatTopLabels
        '
        Me.BtnApplyFormatTopLabels.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnApplyFormatTopLabels.FlatAppearance.BorderSize = 0
        Me.BtnApplyFormatTopLabels.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnApplyFormatTopLabels.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnApplyFormatTopLabels.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnApplyFormatTopLabels.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnApplyFormatTopLabels.ForeColor = System.Drawing.Color.White
        Me.BtnApplyFormatTopLabels.Location = New System.Drawing.Point(98, 159)
        Me.BtnApplyFormatTopLabels.Name = "BtnApplyFormatTopLabels"
        Me.BtnApplyFormatTopLabels.Size = New System.Drawing.Size(166, 27)
        Me.BtnApplyFormatTopLabels.TabIndex = 17
        Me.BtnApplyFormatTopLabels.Text = "Apply number format"
        Me.BtnApplyFormatTopLabels.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(9, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Custom format*:"
        '
        'TxtCustomFormatTopVals
        '
        Me.TxtCustomFormatTopVals.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCustomFormatTopVals.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCustomFormatTopVals.Location = New System.Drawing.Point(111, 59)
        Me.TxtCustomFormatTopVals.Name = "TxtCustomFormatTopVals"
        Me.TxtCustomFormatTopVals.Size = New System.Drawing.Size(153, 25)
        Me.TxtCustomFormatTopVals.TabIndex = 16
        '
        'PanelTopValsNumberFormatTOP
        '
        Me.PanelTopValsNumberFormatTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopValsNumberFormatTOP.Location = New System.Drawing.Point(0, 637)
        Me.PanelTopValsNumberFormatTOP.Name = "PanelTopValsNumberFormatTOP"
        Me.PanelTopValsNumberFormatTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelTopValsNumberFormatTOP.TabIndex = 12
        '
        'PanelNumberFormat
        '
        Me.PanelNumberFormat.BackColor = System.Drawing.Color.White
        Me.PanelNumberFormat.Controls.Add(Me.Label3)
        Me.PanelNumberFormat.Controls.Add(Me.LblNumberFormat)
        Me.PanelNumberFormat.Controls.Add(Me.CbxCustomFormat)
        Me.PanelNumberFormat.Controls.Add(Me.UpDownDecimals)
        Me.PanelNumberFormat.Controls.Add(Me.BtnApplyFormatDataLabels)
        Me.PanelNumberFormat.Controls.Add(Me.LblCustomFormat)
        Me.PanelNumberFormat.Controls.Add(Me.TxtCustomFormat)
        Me.PanelNumberFormat.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNumberFormat.Location = New System.Drawing.Point(0, 460)
        Me.PanelNumberFormat.Name = "PanelNumberFormat"
        Me.PanelNumberFormat.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelNumberFormat.Size = New System.Drawing.Size(300, 177)
        Me.PanelNumberFormat.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(9, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 30)
        Me.Label3.TabIndex = 309
        Me.Label3.Text = "*Always use English convention for custom number formats"
        '
        'PanelNumberFormatTOP
        '
        Me.PanelNumberFormatTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelNumberFormatTOP.Location = New System.Drawing.Point(0, 450)
        Me.PanelNumberFormatTOP.Name = "PanelNumberFormatTOP"
        Me.PanelNumberFormatTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelNumberFormatTOP.TabIndex = 6
        '
        'PanelFormatting
        '
        Me.PanelFormatting.BackColor = System.Drawing.Color.White
        Me.PanelFormatting.Controls.Add(Me.BtnFontBold)
        Me.PanelFormatting.Controls.Add(Me.Label2)
        Me.PanelFormatting.Controls.Add(Me.BtnDefaultSize)
        Me.PanelFormatting.Controls.Add(Me.BtnDefaultFormat)
        Me.PanelFormatting.Controls.Add(Me.BtnIncrease)
        Me.PanelFormatting.Controls.Add(Me.BtnDecrease)
        Me.PanelFormatting.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormatting.Location = New System.Drawing.Point(0, 350)
        Me.PanelFormatting.Name = "PanelFormatting"
        Me.PanelFormatting.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelFormatting.Size = New System.Drawing.Size(300, 100)
        Me.PanelFormatting.TabIndex = 4
        '
        'BtnFontBold
        '
        Me.BtnFontBold.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnFontBold.FlatAppearance.BorderSize = 0
        Me.BtnFontBold.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnFontBold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnFontBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFontBold.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnFontBold.ForeColor = System.Drawing.Color.Black
        Me.BtnFontBold.Image = My.Resources.Resources.FontBoldNew2_32
        Me.BtnFontBold.Location = New System.Drawing.Point(100, 38)
        Me.BtnFontBold.Name = "BtnFontBold"
        Me.BtnFontBold.Size = New System.Drawing.Size(32, 32)
        Me.BtnFontBold.TabIndex = 130
        Me.BtnFontBold.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 17)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Formatting"
        '
        'PanelFormattingTOP
        '
        Me.PanelFormattingTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormattingTOP.Location = New System.Drawing.Point(0, 340)
        Me.PanelFormattingTOP.Name = "PanelFormattingTOP"
        Me.PanelFormattingTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelFormattingTOP.TabIndex = 5
        '
        'PanelPosition
        '
        Me.PanelPosition.BackColor = System.Drawing.Color.White
        Me.PanelPosition.Controls.Add(Me.LblPosition)
        Me.PanelPosition.Controls.Add(Me.BtnMoveLeft)
        Me.PanelPosition.Controls.Add(Me.BtnMoveDown)
        Me.PanelPosition.Controls.Add(Me.BtnMoveUp)
        Me.PanelPosition.Controls.Add(Me.BtnMoveRight)
        Me.PanelPosition.Controls.Add(Me.BtnResetPosition)
        Me.PanelPosition.Controls.Add(Me.BtnOrientLeft)
        Me.PanelPosition.Controls.Add(Me.BtnReplaceMissing)
        Me.PanelPosition.Controls.Add(Me.BtnOrientRight)
        Me.PanelPosition.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPosition.Location = New System.Drawing.Point(0, 230)
        Me.PanelPosition.Name = "PanelPosition"
        Me.PanelPosition.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelPosition.Size = New System.Drawing.Size(300, 110)
        Me.PanelPosition.TabIndex = 4
        '
        'PanelPositionTOP
        '
        Me.PanelPositionTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPositionTOP.Location = New System.Drawing.Point(0, 220)
        Me.PanelPositionTOP.Name = "PanelPositionTOP"
        Me.PanelPositionTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelPositionTOP.TabIndex = 3
        '
        'PanelVisibility
        '
        Me.PanelVisibility.BackColor = System.Drawing.Color.White
        Me.PanelVisibility.Controls.Add(Me.LblVisibility)
        Me.PanelVisibility.Controls.Add(Me.LblViewMode)
        Me.PanelVisibility.Controls.Add(Me.CbxViewMode)
        Me.PanelVisibility.Controls.Add(Me.BtnShow)
        Me.PanelVisibility.Controls.Add(Me.BtnHide)
        Me.PanelVisibility.Controls.Add(Me.BtnHighlight)
        Me.PanelVisibility.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVisibility.Location = New System.Drawing.Point(0, 120)
        Me.PanelVisibility.Name = "PanelVisibility"
        Me.PanelVisibility.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelVisibility.Size = New System.Drawing.Size(300, 100)
        Me.PanelVisibility.TabIndex = 2
        '
        'PanelVisibilityTOP
        '
        Me.PanelVisibilityTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVisibilityTOP.Location = New System.Drawing.Point(0, 110)
        Me.PanelVisibilityTOP.Name = "PanelVisibilityTOP"
        Me.PanelVisibilityTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelVisibilityTOP.TabIndex = 1
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.LblPoint)
        Me.PanelMain.Controls.Add(Me.LblSelection)
        Me.PanelMain.Controls.Add(Me.LblSeries)
        Me.PanelMain.Controls.Add(Me.CbxSeries)
        Me.PanelMain.Controls.Add(Me.CbxPoint)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelMain.Size = New System.Drawing.Size(300, 110)
        Me.PanelMain.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Series:"
        '
        'BtnTopValuesShow
        '
        Me.BtnTopValuesShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopValuesShow.FlatAppearance.BorderSize = 0
        Me.BtnTopValuesShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopValuesShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopValuesShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopValuesShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopValuesShow.ForeColor = System.Drawing.Color.White
        Me.BtnTopValuesShow.Location = New System.Drawing.Point(98, 126)
        Me.BtnTopValuesShow.Name = "BtnTopValuesShow"
        Me.BtnTopValuesShow.Size = New System.Drawing.Size(80, 27)
        Me.BtnTopValuesShow.TabIndex = 310
        Me.BtnTopValuesShow.Text = "Show"
        Me.BtnTopValuesShow.UseVisualStyleBackColor = False
        '
        'BtnTopValuesHide
        '
        Me.BtnTopValuesHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopValuesHide.FlatAppearance.BorderSize = 0
        Me.BtnTopValuesHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopValuesHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopValuesHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopValuesHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopValuesHide.ForeColor = System.Drawing.Color.White
        Me.BtnTopValuesHide.Location = New System.Drawing.Point(184, 126)
        Me.BtnTopValuesHide.Name = "BtnTopValuesHide"
        Me.BtnTopValuesHide.Size = New System.Drawing.Size(80, 27)
        Me.BtnTopValuesHide.TabIndex = 311
        Me.BtnTopValuesHide.Text = "Hide"
        Me.BtnTopValuesHide.UseVisualStyleBackColor = False
        '
        'TaskPanechartDataLabels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(340, 1069)
        Me.Controls.Add(Me.PanelBack)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPanechartDataLabels"
        Me.ShowIcon = False
        Me.Text = "Labels editor"
        CType(Me.UpDownDecimals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBack.ResumeLayout(False)
        Me.PanelCategory.ResumeLayout(False)
        Me.PanelCategory.PerformLayout()
        Me.PanelTopValsNumberFormat.ResumeLayout(False)
        Me.PanelTopValsNumberFormat.PerformLayout()
        CType(Me.UpDownDecimalsTopVals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNumberFormat.ResumeLayout(False)
        Me.PanelNumberFormat.PerformLayout()
        Me.PanelFormatting.ResumeLayout(False)
        Me.PanelFormatting.PerformLayout()
        Me.PanelPosition.ResumeLayout(False)
        Me.PanelPosition.PerformLayout()
        Me.PanelVisibility.ResumeLayout(False)
        Me.PanelVisibility.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
