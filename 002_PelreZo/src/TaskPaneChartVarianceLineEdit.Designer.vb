Partial Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CbxIndex = New System.Windows.Forms.ComboBox()
        Me.LvlVarLineIndex = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.CbxFirstPoint = New System.Windows.Forms.ComboBox()
        Me.CbxSecondPoint = New System.Windows.Forms.ComboBox()
        Me.LblPtFirst = New System.Windows.Forms.Label()
        Me.LblPtSecond = New System.Windows.Forms.Label()
        Me.BtnChangeLocation = New System.Windows.Forms.Button()
        Me.LblLabelFormatAbsolute = New System.Windows.Forms.Label()
        Me.CbxPredefinedAbsolute = New System.Windows.Forms.ComboBox()
        Me.TxtCustomAbsolute = New System.Windows.Forms.TextBox()
        Me.LblPredefinedAbsolute = New System.Windows.Forms.Label()
        Me.LblCustomAbsolute = New System.Windows.Forms.Label()
        Me.RadioPredefinedAbsolute = New System.Windows.Forms.RadioButton()
        Me.RadioCustomAbsolute = New System.Windows.Forms.RadioButton()
        Me.PanelAbsolute = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblDigitsAbsolute = New System.Windows.Forms.Label()
        Me.CheckAbsolute = New System.Windows.Forms.CheckBox()
        Me.UDPredefinedAbsolute = New System.Windows.Forms.NumericUpDown()
        Me.BtnChangeFormat = New System.Windows.Forms.Button()
        Me.CheckRelative = New System.Windows.Forms.CheckBox()
        Me.PanelRelative = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblDigitsRelative = New System.Windows.Forms.Label()
        Me.UDPredefinedRelative = New System.Windows.Forms.NumericUpDown()
        Me.TxtCustomRelative = New System.Windows.Forms.TextBox()
        Me.RadioCustomRelative = New System.Windows.Forms.RadioButton()
        Me.RadioPredefinedRelative = New System.Windows.Forms.RadioButton()
        Me.LblLabelFormatRelative = New System.Windows.Forms.Label()
        Me.CbxPredefinedRelative = New System.Windows.Forms.ComboBox()
        Me.LblCustomRelative = New System.Windows.Forms.Label()
        Me.LblPredefinedRelative = New System.Windows.Forms.Label()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblSelection = New System.Windows.Forms.Label()
        Me.LblGeneral = New System.Windows.Forms.Label()
        Me.LblFormatting = New System.Windows.Forms.Label()
        Me.LblVarSettings = New System.Windows.Forms.Label()
        Me.RadioIncreaseBad = New System.Windows.Forms.RadioButton()
        Me.RadioIncreaseNeutral = New System.Windows.Forms.RadioButton()
        Me.CbxSeriesSecond = New System.Windows.Forms.ComboBox()
        Me.CbxSeriesFirst = New System.Windows.Forms.ComboBox()
        Me.LblSettings = New System.Windows.Forms.Label()
        Me.BtnLblMoveRight = New System.Windows.Forms.Button()
        Me.BtnLblMoveUp = New System.Windows.Forms.Button()
        Me.BtnLblMoveDown = New System.Windows.Forms.Button()
        Me.BtnLblMoveLeft = New System.Windows.Forms.Button()
        Me.BtnLblDecrease = New System.Windows.Forms.Button()
        Me.BtnLblIncrease = New System.Windows.Forms.Button()
        Me.BtnRight = New System.Windows.Forms.Button()
        Me.BtnLeft = New System.Windows.Forms.Button()
        Me.BtnUpdateLineColor = New System.Windows.Forms.Button()
        Me.RadioIncreaseGood = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelFormat = New System.Windows.Forms.Panel()
        Me.PanelFormatTOP = New System.Windows.Forms.Panel()
        Me.PanelLabel = New System.Windows.Forms.Panel()
        Me.PanelLabelTOP = New System.Windows.Forms.Panel()
        Me.PanelVariance = New System.Windows.Forms.Panel()
        Me.PanelVarianceTOP = New System.Windows.Forms.Panel()
        Me.PanelGeneral = New System.Windows.Forms.Panel()
        Me.PanelGeneralTOP = New System.Windows.Forms.Panel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.BtnHighlightREL = New System.Windows.Forms.Button()
        Me.BtnHighlightABS = New System.Windows.Forms.Button()
        Me.PanelAbsolute.SuspendLayout()
        CType(Me.UDPredefinedAbsolute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRelative.SuspendLayout()
        CType(Me.UDPredefinedRelative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelFormat.SuspendLayout()
        Me.PanelLabel.SuspendLayout()
        Me.PanelVariance.SuspendLayout()
        Me.PanelGeneral.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxIndex
        '
        Me.CbxIndex.BackColor = System.Drawing.Color.White
        Me.CbxIndex.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxIndex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxIndex.FormattingEnabled = True
        Me.CbxIndex.Location = New System.Drawing.Point(132, 27)
        Me.CbxIndex.Name = "CbxIndex"
        Me.CbxIndex.Size = New System.Drawing.Size(148, 23)
        Me.CbxIndex.TabIndex = 0
        '
        'LvlVarLineIndex
        '
        Me.LvlVarLineIndex.AutoSize = True
        Me.LvlVarLineIndex.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LvlVarLineIndex.Location = New System.Drawing.Point(8, 30)
        Me.LvlVarLineIndex.Name = "LvlVarLineIndex"
        Me.LvlVarLineIndex.Size = New System.Drawing.Size(118, 15)
        Me.LvlVarLineIndex.TabIndex = 15
        Me.LvlVarLineIndex.Text = "Select marker to edit:"
        Me.LvlVarLineIndex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnDelete.FlatAppearance.BorderSize = 0
        Me.BtnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(190, 125)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(85, 27)
        Me.BtnDelete.TabIndex = 3
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'CbxFirstPoint
        '
        Me.CbxFirstPoint.BackColor = System.Drawing.Color.White
        Me.CbxFirstPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFirstPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFirstPoint.FormattingEnabled = True
        Me.CbxFirstPoint.Location = New System.Drawing.Point(99, 27)
        Me.CbxFirstPoint.Name = "CbxFirstPoint"
        Me.CbxFirstPoint.Size = New System.Drawing.Size(95, 23)
        Me.CbxFirstPoint.TabIndex = 4
        '
        'CbxSecondPoint
        '
        Me.CbxSecondPoint.BackColor = System.Drawing.Color.White
        Me.CbxSecondPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSecondPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSecondPoint.FormattingEnabled = True
        Me.CbxSecondPoint.Location = New System.Drawing.Point(99, 57)
        Me.CbxSecondPoint.Name = "CbxSecondPoint"
        Me.CbxSecondPoint.Size = New System.Drawing.Size(95, 23)
        Me.CbxSecondPoint.TabIndex = 6
        '
        'LblPtFirst
        '
        Me.LblPtFirst.AutoSize = True
        Me.LblPtFirst.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPtFirst.Location = New System.Drawing.Point(8, 30)
        Me.LblPtFirst.Name = "LblPtFirst"
        Me.LblPtFirst.Size = New System.Drawing.Size(63, 15)
        Me.LblPtFirst.TabIndex = 20
        Me.LblPtFirst.Text = "First point:"
        '
        'LblPtSecond
        '
        Me.LblPtSecond.AutoSize = True
        Me.LblPtSecond.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPtSecond.Location = New System.Drawing.Point(8, 60)
        Me.LblPtSecond.Name = "LblPtSecond"
        Me.LblPtSecond.Size = New System.Drawing.Size(80, 15)
        Me.LblPtSecond.TabIndex = 21
        Me.LblPtSecond.Text = "Second point:"
        '
        'BtnChangeLocation
        '
        Me.BtnChangeLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnChangeLocation.FlatAppearance.BorderSize = 0
        Me.BtnChangeLocation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnChangeLocation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnChangeLocation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnChangeLocation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnChangeLocation.ForeColor = System.Drawing.Color.White
        Me.BtnChangeLocation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChangeLocation.Location = New System.Drawing.Point(99, 86)
        Me.BtnChangeLocation.Name = "BtnChangeLocation"
        Me.BtnChangeLocation.Size = New System.Drawing.Size(176, 27)
        Me.BtnChangeLocation.TabIndex = 8
        Me.BtnChangeLocation.Text = "Change position"
        Me.BtnChangeLocation.UseVisualStyleBackColor = False
        '
        'LblLabelFormatAbsolute
        '
        Me.LblLabelFormatAbsolute.AutoSize = True
        Me.LblLabelFormatAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabelFormatAbsolute.Location = New System.Drawing.Point(115, 13)
        Me.LblLabelFormatAbsolute.Name = "LblLabelFormatAbsolute"
        Me.LblLabelFormatAbsolute.Size = New System.Drawing.Size(77, 15)
        Me.LblLabelFormatAbsolute.TabIndex = 26
        Me.LblLabelFormatAbsolute.Text = "Label format:"
        '
        'CbxPredefinedAbsolute
        '
        Me.CbxPredefinedAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPredefinedAbsolute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxPredefinedAbsolute.FormattingEnabled = True
        Me.CbxPredefinedAbsolute.Location = New System.Drawing.Point(113, 36)
        Me.CbxPredefinedAbsolute.Name = "CbxPredefinedAbsolute"
        Me.CbxPredefinedAbsolute.Size = New System.Drawing.Size(131, 23)
        Me.CbxPredefinedAbsolute.TabIndex = 20
        '
        'TxtCustomAbsolute
        '
        Me.TxtCustomAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCustomAbsolute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCustomAbsolute.Location = New System.Drawing.Point(113, 64)
        Me.TxtCustomAbsolute.Name = "TxtCustomAbsolute"
        Me.TxtCustomAbsolute.Size = New System.Drawing.Size(131, 23)
        Me.TxtCustomAbsolute.TabIndex = 23
        '
        'LblPredefinedAbsolute
        '
        Me.LblPredefinedAbsolute.AutoSize = True
        Me.LblPredefinedAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPredefinedAbsolute.Location = New System.Drawing.Point(10, 39)
        Me.LblPredefinedAbsolute.Name = "LblPredefinedAbsolute"
        Me.LblPredefinedAbsolute.Size = New System.Drawing.Size(67, 15)
        Me.LblPredefinedAbsolute.TabIndex = 29
        Me.LblPredefinedAbsolute.Text = "Predefined:"
        '
        'LblCustomAbsolute
        '
        Me.LblCustomAbsolute.AutoSize = True
        Me.LblCustomAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCustomAbsolute.Location = New System.Drawing.Point(10, 67)
        Me.LblCustomAbsolute.Name = "LblCustomAbsolute"
        Me.LblCustomAbsolute.Size = New System.Drawing.Size(96, 15)
        Me.LblCustomAbsolute.TabIndex = 30
        Me.LblCustomAbsolute.Text = "Custom format*:"
        '
        'RadioPredefinedAbsolute
        '
        Me.RadioPredefinedAbsolute.AutoSize = True
        Me.RadioPredefinedAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioPredefinedAbsolute.Location = New System.Drawing.Point(292, 40)
        Me.RadioPredefinedAbsolute.Name = "RadioPredefinedAbsolute"
        Me.RadioPredefinedAbsolute.Size = New System.Drawing.Size(14, 13)
        Me.RadioPredefinedAbsolute.TabIndex = 22
        Me.RadioPredefinedAbsolute.TabStop = True
        Me.RadioPredefinedAbsolute.UseVisualStyleBackColor = True
        '
        'RadioCustomAbsolute
        '
        Me.RadioCustomAbsolute.AutoSize = True
        Me.RadioCustomAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioCustomAbsolute.Location = New System.Drawing.Point(292, 68)
        Me.RadioCustomAbsolute.Name = "RadioCustomAbsolute"
        Me.RadioCustomAbsolute.Size = New System.Drawing.Size(14, 13)
        Me.RadioCustomAbsolute.TabIndex = 24
        Me.RadioCustomAbsolute.TabStop = True
        Me.RadioCustomAbsolute.UseVisualStyleBackColor = True
        '
        'PanelAbsolute
        '
        Me.PanelAbsolute.Controls.Add(Me.BtnHighlightABS)
        Me.PanelAbsolute.Controls.Add(Me.Label3)
        Me.PanelAbsolute.Controls.Add(Me.LblDigitsAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.CheckAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.UDPredefinedAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.TxtCustomAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.RadioCustomAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.RadioPredefinedAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.LblLabelFormatAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.CbxPredefinedAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.LblCustomAbsolute)
        Me.PanelAbsolute.Controls.Add(Me.LblPredefinedAbsolute)
        Me.PanelAbsolute.Location = New System.Drawing.Point(8, 30)
        Me.PanelAbsolute.Name = "PanelAbsolute"
        Me.PanelAbsolute.Size = New System.Drawing.Size(322, 130)
        Me.PanelAbsolute.TabIndex = 33
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(10, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 30)
        Me.Label3.TabIndex = 310
        Me.Label3.Text = "*Always use English convention for custom number formats"
        '
        'LblDigitsAbsolute
        '
        Me.LblDigitsAbsolute.AutoSize = True
        Me.LblDigitsAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDigitsAbsolute.Location = New System.Drawing.Point(242, 13)
        Me.LblDigitsAbsolute.Name = "LblDigitsAbsolute"
        Me.LblDigitsAbsolute.Size = New System.Drawing.Size(58, 15)
        Me.LblDigitsAbsolute.TabIndex = 35
        Me.LblDigitsAbsolute.Text = "Decimals:"
        '
        'CheckAbsolute
        '
        Me.CheckAbsolute.AutoSize = True
        Me.CheckAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAbsolute.Location = New System.Drawing.Point(3, 3)
        Me.CheckAbsolute.Name = "CheckAbsolute"
        Me.CheckAbsolute.Size = New System.Drawing.Size(101, 19)
        Me.CheckAbsolute.TabIndex = 19
        Me.CheckAbsolute.Text = "Absolute label"
        Me.CheckAbsolute.UseVisualStyleBackColor = True
        '
        'UDPredefinedAbsolute
        '
        Me.UDPredefinedAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UDPredefinedAbsolute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UDPredefinedAbsolute.Location = New System.Drawing.Point(250, 36)
        Me.UDPredefinedAbsolute.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.UDPredefinedAbsolute.Name = "UDPredefinedAbsolute"
        Me.UDPredefinedAbsolute.Size = New System.Drawing.Size(34, 23)
        Me.UDPredefinedAbsolute.TabIndex = 21
        '
        'BtnChangeFormat
        '
        Me.BtnChangeFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnChangeFormat.FlatAppearance.BorderSize = 0
        Me.BtnChangeFormat.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnChangeFormat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnChangeFormat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnChangeFormat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnChangeFormat.ForeColor = System.Drawing.Color.White
        Me.BtnChangeFormat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChangeFormat.Location = New System.Drawing.Point(8, 301)
        Me.BtnChangeFormat.Name = "BtnChangeFormat"
        Me.BtnChangeFormat.Size = New System.Drawing.Size(139, 27)
        Me.BtnChangeFormat.TabIndex = 31
        Me.BtnChangeFormat.Text = "Change label format"
        Me.BtnChangeFormat.UseVisualStyleBackColor = False
        '
        'CheckRelative
        '
        Me.CheckRelative.AutoSize = True
        Me.CheckRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckRelative.Location = New System.Drawing.Point(3, 4)
        Me.CheckRelative.Name = "CheckRelative"
        Me.CheckRelative.Size = New System.Drawing.Size(95, 19)
        Me.CheckRelative.TabIndex = 25
        Me.CheckRelative.Text = "Relative label"
        Me.CheckRelative.UseVisualStyleBackColor = True
        '
        'PanelRelative
        '
        Me.PanelRelative.Controls.Add(Me.BtnHighlightREL)
        Me.PanelRelative.Controls.Add(Me.Label1)
        Me.PanelRelative.Controls.Add(Me.LblDigitsRelative)
        Me.PanelRelative.Controls.Add(Me.CheckRelative)
        Me.PanelRelative.Controls.Add(Me.UDPredefinedRelative)
        Me.PanelRelative.Controls.Add(Me.TxtCustomRelative)
        Me.PanelRelative.Controls.Add(Me.RadioCustomRelative)
        Me.PanelRelative.Controls.Add(Me.RadioPredefinedRelative)
        Me.PanelRelative.Controls.Add(Me.LblLabelFormatRelative)
        Me.PanelRelative.Controls.Add(Me.CbxPredefinedRelative)
        Me.PanelRelative.Controls.Add(Me.LblCustomRelative)
        Me.PanelRelative.Controls.Add(Me.LblPredefinedRelative)
        Me.PanelRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelRelative.Location = New System.Drawing.Point(8, 165)
        Me.PanelRelative.Name = "PanelRelative"
        Me.PanelRelative.Size = New System.Drawing.Size(322, 130)
        Me.PanelRelative.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(10, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 30)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "*Always use English convention for custom number formats"
        '
        'LblDigitsRelative
        '
        Me.LblDigitsRelative.AutoSize = True
        Me.LblDigitsRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDigitsRelative.Location = New System.Drawing.Point(242, 13)
        Me.LblDigitsRelative.Name = "LblDigitsRelative"
        Me.LblDigitsRelative.Size = New System.Drawing.Size(58, 15)
        Me.LblDigitsRelative.TabIndex = 35
        Me.LblDigitsRelative.Text = "Decimals:"
        '
        'UDPredefinedRelative
        '
        Me.UDPredefinedRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UDPredefinedRelative.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UDPredefinedRelative.Location = New System.Drawing.Point(250, 36)
        Me.UDPredefinedRelative.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.UDPredefinedRelative.Name = "UDPredefinedRelative"
        Me.UDPredefinedRelative.Size = New System.Drawing.Size(34, 23)
        Me.UDPredefinedRelative.TabIndex = 27
        '
        'TxtCustomRelative
        '
        Me.TxtCustomRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtCustomRelative.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCustomRelative.Location = New System.Drawing.Point(113, 64)
        Me.TxtCustomRelative.Name = "TxtCustomRelative"
        Me.TxtCustomRelative.Size = New System.Drawing.Size(131, 23)
        Me.TxtCustomRelative.TabIndex = 29
        '
        'RadioCustomRelative
        '
        Me.RadioCustomRelative.AutoSize = True
        Me.RadioCustomRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioCustomRelative.Location = New System.Drawing.Point(292, 68)
        Me.RadioCustomRelative.Name = "RadioCustomRelative"
        Me.RadioCustomRelative.Size = New System.Drawing.Size(14, 13)
        Me.RadioCustomRelative.TabIndex = 30
        Me.RadioCustomRelative.TabStop = True
        Me.RadioCustomRelative.UseVisualStyleBackColor = True
        '
        'RadioPredefinedRelative
        '
        Me.RadioPredefinedRelative.AutoSize = True
        Me.RadioPredefinedRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioPredefinedRelative.Location = New System.Drawing.Point(292, 40)
        Me.RadioPredefinedRelative.Name = "RadioPredefinedRelative"
        Me.RadioPredefinedRelative.Size = New System.Drawing.Size(14, 13)
        Me.RadioPredefinedRelative.TabIndex = 28
        Me.RadioPredefinedRelative.TabStop = True
        Me.RadioPredefinedRelative.UseVisualStyleBackColor = True
        '
        'LblLabelFormatRelative
        '
        Me.LblLabelFormatRelative.AutoSize = True
        Me.LblLabelFormatRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabelFormatRelative.Location = New System.Drawing.Point(115, 13)
        Me.LblLabelFormatRelative.Name = "LblLabelFormatRelative"
        Me.LblLabelFormatRelative.Size = New System.Drawing.Size(77, 15)
        Me.LblLabelFormatRelative.TabIndex = 26
        Me.LblLabelFormatRelative.Text = "Label format:"
        '
        'CbxPredefinedRelative
        '
        Me.CbxPredefinedRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPredefinedRelative.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxPredefinedRelative.FormattingEnabled = True
        Me.CbxPredefinedRelative.Location = New System.Drawing.Point(113, 36)
        Me.CbxPredefinedRelative.Name = "CbxPredefinedRelative"
        Me.CbxPredefinedRelative.Size = New System.Drawing.Size(131, 23)
        Me.CbxPredefinedRelative.TabIndex = 26
        '
        'LblCustomRelative
        '
        Me.LblCustomRelative.AutoSize = True
        Me.LblCustomRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCustomRelative.Location = New System.Drawing.Point(10, 67)
        Me.LblCustomRelative.Name = "LblCustomRelative"
        Me.LblCustomRelative.Size = New System.Drawing.Size(96, 15)
        Me.LblCustomRelative.TabIndex = 30
        Me.LblCustomRelative.Text = "Custom format*:"
        '
        'LblPredefinedRelative
        '
        Me.LblPredefinedRelative.AutoSize = True
        Me.LblPredefinedRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPredefinedRelative.Location = New System.Drawing.Point(10, 39)
        Me.LblPredefinedRelative.Name = "LblPredefinedRelative"
        Me.LblPredefinedRelative.Size = New System.Drawing.Size(67, 15)
        Me.LblPredefinedRelative.TabIndex = 29
        Me.LblPredefinedRelative.Text = "Predefined:"
        '
        'BtnBack
        '
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = Global.PelreZo.My.Resources.Resources.TP_Back2
        Me.BtnBack.Location = New System.Drawing.Point(318, 12)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(34, 34)
        Me.BtnBack.TabIndex = 71
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.PelreZo.My.Resources.Resources.VarLineEdit_32px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(52, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(231, 34)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Difference marker editor"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSelection
        '
        Me.LblSelection.AutoSize = True
        Me.LblSelection.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblSelection.ForeColor = System.Drawing.Color.Black
        Me.LblSelection.Location = New System.Drawing.Point(2, 2)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(172, 17)
        Me.LblSelection.TabIndex = 33
        Me.LblSelection.Text = "Difference marker selection"
        '
        'LblGeneral
        '
        Me.LblGeneral.AutoSize = True
        Me.LblGeneral.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblGeneral.ForeColor = System.Drawing.Color.Black
        Me.LblGeneral.Location = New System.Drawing.Point(2, 2)
        Me.LblGeneral.Name = "LblGeneral"
        Me.LblGeneral.Size = New System.Drawing.Size(57, 17)
        Me.LblGeneral.TabIndex = 33
        Me.LblGeneral.Text = "Position"
        '
        'LblFormatting
        '
        Me.LblFormatting.AutoSize = True
        Me.LblFormatting.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblFormatting.ForeColor = System.Drawing.Color.Black
        Me.LblFormatting.Location = New System.Drawing.Point(2, 2)
        Me.LblFormatting.Name = "LblFormatting"
        Me.LblFormatting.Size = New System.Drawing.Size(108, 17)
        Me.LblFormatting.TabIndex = 33
        Me.LblFormatting.Text = "Label formatting"
        '
        'LblVarSettings
        '
        Me.LblVarSettings.AutoSize = True
        Me.LblVarSettings.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblVarSettings.ForeColor = System.Drawing.Color.Black
        Me.LblVarSettings.Location = New System.Drawing.Point(2, 2)
        Me.LblVarSettings.Name = "LblVarSettings"
        Me.LblVarSettings.Size = New System.Drawing.Size(110, 17)
        Me.LblVarSettings.TabIndex = 33
        Me.LblVarSettings.Text = "Variance settings"
        '
        'RadioIncreaseBad
        '
        Me.RadioIncreaseBad.AutoSize = True
        Me.RadioIncreaseBad.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseBad.Location = New System.Drawing.Point(11, 56)
        Me.RadioIncreaseBad.Name = "RadioIncreaseBad"
        Me.RadioIncreaseBad.Size = New System.Drawing.Size(102, 19)
        Me.RadioIncreaseBad.TabIndex = 10
        Me.RadioIncreaseBad.TabStop = True
        Me.RadioIncreaseBad.Text = "Increase is bad"
        Me.RadioIncreaseBad.UseVisualStyleBackColor = True
        '
        'RadioIncreaseNeutral
        '
        Me.RadioIncreaseNeutral.AutoSize = True
        Me.RadioIncreaseNeutral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseNeutral.Location = New System.Drawing.Point(11, 82)
        Me.RadioIncreaseNeutral.Name = "RadioIncreaseNeutral"
        Me.RadioIncreaseNeutral.Size = New System.Drawing.Size(119, 19)
        Me.RadioIncreaseNeutral.TabIndex = 11
        Me.RadioIncreaseNeutral.TabStop = True
        Me.RadioIncreaseNeutral.Text = "Increase is neutral"
        Me.RadioIncreaseNeutral.UseVisualStyleBackColor = True
        '
        'CbxSeriesSecond
        '
        Me.CbxSeriesSecond.BackColor = System.Drawing.Color.White
        Me.CbxSeriesSecond.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesSecond.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesSecond.FormattingEnabled = True
        Me.CbxSeriesSecond.Location = New System.Drawing.Point(200, 57)
        Me.CbxSeriesSecond.Name = "CbxSeriesSecond"
        Me.CbxSeriesSecond.Size = New System.Drawing.Size(121, 23)
        Me.CbxSeriesSecond.TabIndex = 7
        '
        'CbxSeriesFirst
        '
        Me.CbxSeriesFirst.BackColor = System.Drawing.Color.White
        Me.CbxSeriesFirst.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesFirst.FormattingEnabled = True
        Me.CbxSeriesFirst.Location = New System.Drawing.Point(200, 27)
        Me.CbxSeriesFirst.Name = "CbxSeriesFirst"
        Me.CbxSeriesFirst.Size = New System.Drawing.Size(121, 23)
        Me.CbxSeriesFirst.TabIndex = 5
        '
        'LblSettings
        '
        Me.LblSettings.AutoSize = True
        Me.LblSettings.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblSettings.ForeColor = System.Drawing.Color.Black
        Me.LblSettings.Location = New System.Drawing.Point(2, 2)
        Me.LblSettings.Name = "LblSettings"
        Me.LblSettings.Size = New System.Drawing.Size(145, 17)
        Me.LblSettings.TabIndex = 33
        Me.LblSettings.Text = "Label size and position"
        '
        'BtnLblMoveRight
        '
        Me.BtnLblMoveRight.FlatAppearance.BorderSize = 0
        Me.BtnLblMoveRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblMoveRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblMoveRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblMoveRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLblMoveRight.ForeColor = System.Drawing.Color.Black
        Me.BtnLblMoveRight.Image = Global.PelreZo.My.Resources.Resources.ArrowRight_32px
        Me.BtnLblMoveRight.Location = New System.Drawing.Point(216, 34)
        Me.BtnLblMoveRight.Name = "BtnLblMoveRight"
        Me.BtnLblMoveRight.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblMoveRight.TabIndex = 18
        Me.BtnLblMoveRight.UseVisualStyleBackColor = False
        '
        'BtnLblMoveUp
        '
        Me.BtnLblMoveUp.FlatAppearance.BorderSize = 0
        Me.BtnLblMoveUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblMoveUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblMoveUp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLblMoveUp.ForeColor = System.Drawing.Color.Black
        Me.BtnLblMoveUp.Image = Global.PelreZo.My.Resources.Resources.ArrowUp_32px
        Me.BtnLblMoveUp.Location = New System.Drawing.Point(175, 34)
        Me.BtnLblMoveUp.Name = "BtnLblMoveUp"
        Me.BtnLblMoveUp.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblMoveUp.TabIndex = 17
        Me.BtnLblMoveUp.UseVisualStyleBackColor = False
        '
        'BtnLblMoveDown
        '
        Me.BtnLblMoveDown.FlatAppearance.BorderSize = 0
        Me.BtnLblMoveDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblMoveDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblMoveDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLblMoveDown.ForeColor = System.Drawing.Color.Black
        Me.BtnLblMoveDown.Image = Global.PelreZo.My.Resources.Resources.ArrowDown_32px
        Me.BtnLblMoveDown.Location = New System.Drawing.Point(134, 34)
        Me.BtnLblMoveDown.Name = "BtnLblMoveDown"
        Me.BtnLblMoveDown.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblMoveDown.TabIndex = 16
        Me.BtnLblMoveDown.UseVisualStyleBackColor = False
        '
        'BtnLblMoveLeft
        '
        Me.BtnLblMoveLeft.FlatAppearance.BorderSize = 0
        Me.BtnLblMoveLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblMoveLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblMoveLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblMoveLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLblMoveLeft.ForeColor = System.Drawing.Color.Black
        Me.BtnLblMoveLeft.Image = Global.PelreZo.My.Resources.Resources.ArrowLeft_32px
        Me.BtnLblMoveLeft.Location = New System.Drawing.Point(93, 34)
        Me.BtnLblMoveLeft.Name = "BtnLblMoveLeft"
        Me.BtnLblMoveLeft.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblMoveLeft.TabIndex = 15
        Me.BtnLblMoveLeft.UseVisualStyleBackColor = False
        '
        'BtnLblDecrease
        '
        Me.BtnLblDecrease.FlatAppearance.BorderSize = 0
        Me.BtnLblDecrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblDecrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblDecrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblDecrease.ForeColor = System.Drawing.Color.Black
        Me.BtnLblDecrease.Image = Global.PelreZo.My.Resources.Resources.FontDecrease_32px
        Me.BtnLblDecrease.Location = New System.Drawing.Point(52, 33)
        Me.BtnLblDecrease.Name = "BtnLblDecrease"
        Me.BtnLblDecrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblDecrease.TabIndex = 14
        Me.BtnLblDecrease.UseVisualStyleBackColor = True
        '
        'BtnLblIncrease
        '
        Me.BtnLblIncrease.FlatAppearance.BorderSize = 0
        Me.BtnLblIncrease.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnLblIncrease.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLblIncrease.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLblIncrease.ForeColor = System.Drawing.Color.Black
        Me.BtnLblIncrease.Image = Global.PelreZo.My.Resources.Resources.FontIncrease_32px
        Me.BtnLblIncrease.Location = New System.Drawing.Point(11, 33)
        Me.BtnLblIncrease.Name = "BtnLblIncrease"
        Me.BtnLblIncrease.Size = New System.Drawing.Size(32, 32)
        Me.BtnLblIncrease.TabIndex = 13
        Me.BtnLblIncrease.UseVisualStyleBackColor = True
        '
        'BtnRight
        '
        Me.BtnRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnRight.FlatAppearance.BorderSize = 0
        Me.BtnRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnRight.ForeColor = System.Drawing.Color.White
        Me.BtnRight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRight.Location = New System.Drawing.Point(99, 125)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(85, 27)
        Me.BtnRight.TabIndex = 2
        Me.BtnRight.Text = "Move out"
        Me.BtnRight.UseVisualStyleBackColor = False
        '
        'BtnLeft
        '
        Me.BtnLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLeft.FlatAppearance.BorderSize = 0
        Me.BtnLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLeft.ForeColor = System.Drawing.Color.White
        Me.BtnLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLeft.Location = New System.Drawing.Point(8, 125)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(85, 27)
        Me.BtnLeft.TabIndex = 1
        Me.BtnLeft.Text = "Move in"
        Me.BtnLeft.UseVisualStyleBackColor = False
        '
        'BtnUpdateLineColor
        '
        Me.BtnUpdateLineColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnUpdateLineColor.FlatAppearance.BorderSize = 0
        Me.BtnUpdateLineColor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnUpdateLineColor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnUpdateLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdateLineColor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnUpdateLineColor.ForeColor = System.Drawing.Color.White
        Me.BtnUpdateLineColor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpdateLineColor.Location = New System.Drawing.Point(159, 40)
        Me.BtnUpdateLineColor.Name = "BtnUpdateLineColor"
        Me.BtnUpdateLineColor.Size = New System.Drawing.Size(96, 53)
        Me.BtnUpdateLineColor.TabIndex = 12
        Me.BtnUpdateLineColor.Text = "Update marker color"
        Me.BtnUpdateLineColor.UseVisualStyleBackColor = False
        '
        'RadioIncreaseGood
        '
        Me.RadioIncreaseGood.AutoSize = True
        Me.RadioIncreaseGood.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseGood.Location = New System.Drawing.Point(11, 30)
        Me.RadioIncreaseGood.Name = "RadioIncreaseGood"
        Me.RadioIncreaseGood.Size = New System.Drawing.Size(110, 19)
        Me.RadioIncreaseGood.TabIndex = 9
        Me.RadioIncreaseGood.TabStop = True
        Me.RadioIncreaseGood.Text = "Increase is good"
        Me.RadioIncreaseGood.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PanelFormat)
        Me.Panel1.Controls.Add(Me.PanelFormatTOP)
        Me.Panel1.Controls.Add(Me.PanelLabel)
        Me.Panel1.Controls.Add(Me.PanelLabelTOP)
        Me.Panel1.Controls.Add(Me.PanelVariance)
        Me.Panel1.Controls.Add(Me.PanelVarianceTOP)
        Me.Panel1.Controls.Add(Me.PanelGeneral)
        Me.Panel1.Controls.Add(Me.PanelGeneralTOP)
        Me.Panel1.Controls.Add(Me.PanelMain)
        Me.Panel1.Location = New System.Drawing.Point(12, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel1.Size = New System.Drawing.Size(340, 800)
        Me.Panel1.TabIndex = 72
        '
        'PanelFormat
        '
        Me.PanelFormat.BackColor = System.Drawing.Color.White
        Me.PanelFormat.Controls.Add(Me.LblFormatting)
        Me.PanelFormat.Controls.Add(Me.PanelAbsolute)
        Me.PanelFormat.Controls.Add(Me.PanelRelative)
        Me.PanelFormat.Controls.Add(Me.BtnChangeFormat)
        Me.PanelFormat.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormat.Location = New System.Drawing.Point(1, 451)
        Me.PanelFormat.Name = "PanelFormat"
        Me.PanelFormat.Size = New System.Drawing.Size(338, 342)
        Me.PanelFormat.TabIndex = 8
        '
        'PanelFormatTOP
        '
        Me.PanelFormatTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormatTOP.Location = New System.Drawing.Point(1, 441)
        Me.PanelFormatTOP.Name = "PanelFormatTOP"
        Me.PanelFormatTOP.Size = New System.Drawing.Size(338, 10)
        Me.PanelFormatTOP.TabIndex = 7
        '
        'PanelLabel
        '
        Me.PanelLabel.BackColor = System.Drawing.Color.White
        Me.PanelLabel.Controls.Add(Me.LblSettings)
        Me.PanelLabel.Controls.Add(Me.BtnLblIncrease)
        Me.PanelLabel.Controls.Add(Me.BtnLblMoveLeft)
        Me.PanelLabel.Controls.Add(Me.BtnLblMoveDown)
        Me.PanelLabel.Controls.Add(Me.BtnLblMoveUp)
        Me.PanelLabel.Controls.Add(Me.BtnLblDecrease)
        Me.PanelLabel.Controls.Add(Me.BtnLblMoveRight)
        Me.PanelLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLabel.Location = New System.Drawing.Point(1, 361)
        Me.PanelLabel.Name = "PanelLabel"
        Me.PanelLabel.Size = New System.Drawing.Size(338, 80)
        Me.PanelLabel.TabIndex = 6
        '
        'PanelLabelTOP
        '
        Me.PanelLabelTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLabelTOP.Location = New System.Drawing.Point(1, 351)
        Me.PanelLabelTOP.Name = "PanelLabelTOP"
        Me.PanelLabelTOP.Size = New System.Drawing.Size(338, 10)
        Me.PanelLabelTOP.TabIndex = 5
        '
        'PanelVariance
        '
        Me.PanelVariance.BackColor = System.Drawing.Color.White
        Me.PanelVariance.Controls.Add(Me.LblVarSettings)
        Me.PanelVariance.Controls.Add(Me.RadioIncreaseBad)
        Me.PanelVariance.Controls.Add(Me.RadioIncreaseGood)
        Me.PanelVariance.Controls.Add(Me.RadioIncreaseNeutral)
        Me.PanelVariance.Controls.Add(Me.BtnUpdateLineColor)
        Me.PanelVariance.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVariance.Location = New System.Drawing.Point(1, 241)
        Me.PanelVariance.Name = "PanelVariance"
        Me.PanelVariance.Size = New System.Drawing.Size(338, 110)
        Me.PanelVariance.TabIndex = 4
        '
        'PanelVarianceTOP
        '
        Me.PanelVarianceTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVarianceTOP.Location = New System.Drawing.Point(1, 231)
        Me.PanelVarianceTOP.Name = "PanelVarianceTOP"
        Me.PanelVarianceTOP.Size = New System.Drawing.Size(338, 10)
        Me.PanelVarianceTOP.TabIndex = 3
        '
        'PanelGeneral
        '
        Me.PanelGeneral.BackColor = System.Drawing.Color.White
        Me.PanelGeneral.Controls.Add(Me.LblGeneral)
        Me.PanelGeneral.Controls.Add(Me.LblPtFirst)
        Me.PanelGeneral.Controls.Add(Me.CbxFirstPoint)
        Me.PanelGeneral.Controls.Add(Me.CbxSecondPoint)
        Me.PanelGeneral.Controls.Add(Me.LblPtSecond)
        Me.PanelGeneral.Controls.Add(Me.CbxSeriesFirst)
        Me.PanelGeneral.Controls.Add(Me.CbxSeriesSecond)
        Me.PanelGeneral.Controls.Add(Me.BtnChangeLocation)
        Me.PanelGeneral.Controls.Add(Me.BtnDelete)
        Me.PanelGeneral.Controls.Add(Me.BtnLeft)
        Me.PanelGeneral.Controls.Add(Me.BtnRight)
        Me.PanelGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGeneral.Location = New System.Drawing.Point(1, 71)
        Me.PanelGeneral.Name = "PanelGeneral"
        Me.PanelGeneral.Size = New System.Drawing.Size(338, 160)
        Me.PanelGeneral.TabIndex = 2
        '
        'PanelGeneralTOP
        '
        Me.PanelGeneralTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGeneralTOP.Location = New System.Drawing.Point(1, 61)
        Me.PanelGeneralTOP.Name = "PanelGeneralTOP"
        Me.PanelGeneralTOP.Size = New System.Drawing.Size(338, 10)
        Me.PanelGeneralTOP.TabIndex = 1
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.LblSelection)
        Me.PanelMain.Controls.Add(Me.LvlVarLineIndex)
        Me.PanelMain.Controls.Add(Me.CbxIndex)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.Location = New System.Drawing.Point(1, 1)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(338, 60)
        Me.PanelMain.TabIndex = 0
        '
        'BtnHighlightREL
        '
        Me.BtnHighlightREL.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnHighlightREL.FlatAppearance.BorderSize = 0
        Me.BtnHighlightREL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlightREL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlightREL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlightREL.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlightREL.ForeColor = System.Drawing.Color.White
        Me.BtnHighlightREL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHighlightREL.Location = New System.Drawing.Point(216, 95)
        Me.BtnHighlightREL.Name = "BtnHighlightREL"
        Me.BtnHighlightREL.Size = New System.Drawing.Size(90, 27)
        Me.BtnHighlightREL.TabIndex = 38
        Me.BtnHighlightREL.Text = "Highlight"
        Me.BtnHighlightREL.UseVisualStyleBackColor = False
        '
        'BtnHighlightABS
        '
        Me.BtnHighlightABS.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnHighlightABS.FlatAppearance.BorderSize = 0
        Me.BtnHighlightABS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlightABS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlightABS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlightABS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlightABS.ForeColor = System.Drawing.Color.White
        Me.BtnHighlightABS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHighlightABS.Location = New System.Drawing.Point(216, 95)
        Me.BtnHighlightABS.Name = "BtnHighlightABS"
        Me.BtnHighlightABS.Size = New System.Drawing.Size(90, 27)
        Me.BtnHighlightABS.TabIndex = 39
        Me.BtnHighlightABS.Text = "Highlight"
        Me.BtnHighlightABS.UseVisualStyleBackColor = False
        '
        'TaskPaneChartVarianceLineEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(380, 871)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitle)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPaneChartVarianceLineEdit"
        Me.ShowIcon = False
        Me.Text = "Variance line editor"
        Me.PanelAbsolute.ResumeLayout(False)
        Me.PanelAbsolute.PerformLayout()
        CType(Me.UDPredefinedAbsolute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRelative.ResumeLayout(False)
        Me.PanelRelative.PerformLayout()
        CType(Me.UDPredefinedRelative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelFormat.ResumeLayout(False)
        Me.PanelFormat.PerformLayout()
        Me.PanelLabel.ResumeLayout(False)
        Me.PanelLabel.PerformLayout()
        Me.PanelVariance.ResumeLayout(False)
        Me.PanelVariance.PerformLayout()
        Me.PanelGeneral.ResumeLayout(False)
        Me.PanelGeneral.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
