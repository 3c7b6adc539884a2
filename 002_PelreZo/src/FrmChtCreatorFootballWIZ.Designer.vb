Partial Class FrmChtCreatorFootballWIZ
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtCreatorFootballWIZ))
        Me.CbxFront4 = New System.Windows.Forms.ComboBox()
        Me.TxtXaxis4 = New System.Windows.Forms.TextBox()
        Me.TxtFront4 = New System.Windows.Forms.TextBox()
        Me.CbxFront3 = New System.Windows.Forms.ComboBox()
        Me.TxtXaxis3 = New System.Windows.Forms.TextBox()
        Me.TxtFront3 = New System.Windows.Forms.TextBox()
        Me.CbxFront2 = New System.Windows.Forms.ComboBox()
        Me.TxtXaxis2 = New System.Windows.Forms.TextBox()
        Me.TxtFront2 = New System.Windows.Forms.TextBox()
        Me.LblScenariosFront = New System.Windows.Forms.Label()
        Me.CbxFront1 = New System.Windows.Forms.ComboBox()
        Me.LblXlabelsFront = New System.Windows.Forms.Label()
        Me.TxtXaxis1 = New System.Windows.Forms.TextBox()
        Me.LblChartDataFront = New System.Windows.Forms.Label()
        Me.TxtFront1 = New System.Windows.Forms.TextBox()
        Me.TxtDest = New System.Windows.Forms.TextBox()
        Me.BtnAxisAdd4 = New System.Windows.Forms.Button()
        Me.BtnAxisCancel4 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd3 = New System.Windows.Forms.Button()
        Me.BtnAxisCancel3 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd2 = New System.Windows.Forms.Button()
        Me.BtnAxisCancel2 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd1 = New System.Windows.Forms.Button()
        Me.BtnAxisCancel1 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd4 = New System.Windows.Forms.Button()
        Me.BtnFrontCancel4 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd3 = New System.Windows.Forms.Button()
        Me.BtnFrontCancel3 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd2 = New System.Windows.Forms.Button()
        Me.BtnFrontCancel2 = New System.Windows.Forms.Button()
        Me.CheckFront4 = New System.Windows.Forms.CheckBox()
        Me.CheckFront3 = New System.Windows.Forms.CheckBox()
        Me.CheckFront2 = New System.Windows.Forms.CheckBox()
        Me.BtnDestAdd = New System.Windows.Forms.Button()
        Me.BtnDestCancel = New System.Windows.Forms.Button()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelCenter = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanelLineTop = New System.Windows.Forms.Panel()
        Me.PanelLineBottom = New System.Windows.Forms.Panel()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PboxArrow = New System.Windows.Forms.PictureBox()
        Me.LblStep4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LblStep1 = New System.Windows.Forms.Label()
        Me.LblStep0 = New System.Windows.Forms.Label()
        Me.LblStep3 = New System.Windows.Forms.Label()
        Me.LblStep2 = New System.Windows.Forms.Label()
        Me.PanelOutlineBottom = New System.Windows.Forms.Panel()
        Me.PanelOutlineTop = New System.Windows.Forms.Panel()
        Me.PanelOutlineRight = New System.Windows.Forms.Panel()
        Me.PanelStep1 = New System.Windows.Forms.Panel()
        Me.RadioPivot = New System.Windows.Forms.RadioButton()
        Me.RadioStandard = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelStep2_1 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelStep21_1 = New System.Windows.Forms.Panel()
        Me.BtnBackCancel4 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnBackAdd1 = New System.Windows.Forms.Button()
        Me.TxtBack4 = New System.Windows.Forms.TextBox()
        Me.BtnBackAdd3 = New System.Windows.Forms.Button()
        Me.BtnBackAdd2 = New System.Windows.Forms.Button()
        Me.BtnBackAdd4 = New System.Windows.Forms.Button()
        Me.TxtBack1 = New System.Windows.Forms.TextBox()
        Me.BtnBackCancel1 = New System.Windows.Forms.Button()
        Me.TxtBack3 = New System.Windows.Forms.TextBox()
        Me.BtnBackCancel2 = New System.Windows.Forms.Button()
        Me.TxtBack2 = New System.Windows.Forms.TextBox()
        Me.BtnBackCancel3 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd1 = New System.Windows.Forms.Button()
        Me.BtnFrontCancel1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.PanelStep4 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelStep3_1 = New System.Windows.Forms.Panel()
        Me.CheckAxis4 = New System.Windows.Forms.CheckBox()
        Me.CheckAxis3 = New System.Windows.Forms.CheckBox()
        Me.CheckAxis2 = New System.Windows.Forms.CheckBox()
        Me.CheckAxis1 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelStep2_2 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckAxisPivot = New System.Windows.Forms.CheckBox()
        Me.CbxDataBackColumnName = New System.Windows.Forms.ComboBox()
        Me.CheckGrandTotal = New System.Windows.Forms.CheckBox()
        Me.CheckSmartSort = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CbxDataFrontPivotFormat = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CbxDataFrontColumnName = New System.Windows.Forms.ComboBox()
        Me.CbxDataPivotName = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanelMain.SuspendLayout()
        Me.PanelCenter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PboxArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStep1.SuspendLayout()
        Me.PanelStep2_1.SuspendLayout()
        Me.PanelStep21_1.SuspendLayout()
        Me.PanelStep4.SuspendLayout()
        Me.PanelStep3_1.SuspendLayout()
        Me.PanelStep2_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxFront4
        '
        Me.CbxFront4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront4.FormattingEnabled = True
        Me.CbxFront4.Location = New System.Drawing.Point(504, 152)
        Me.CbxFront4.Name = "CbxFront4"
        Me.CbxFront4.Size = New System.Drawing.Size(150, 25)
        Me.CbxFront4.TabIndex = 61
        Me.CbxFront4.TabStop = False
        '
        'TxtXaxis4
        '
        Me.TxtXaxis4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis4.Location = New System.Drawing.Point(49, 188)
        Me.TxtXaxis4.Name = "TxtXaxis4"
        Me.TxtXaxis4.ReadOnly = True
        Me.TxtXaxis4.Size = New System.Drawing.Size(150, 25)
        Me.TxtXaxis4.TabIndex = 58
        Me.TxtXaxis4.TabStop = False
        '
        'TxtFront4
        '
        Me.TxtFront4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront4.Location = New System.Drawing.Point(49, 152)
        Me.TxtFront4.Name = "TxtFront4"
        Me.TxtFront4.ReadOnly = True
        Me.TxtFront4.Size = New System.Drawing.Size(150, 25)
        Me.TxtFront4.TabIndex = 55
        Me.TxtFront4.TabStop = False
        '
        'CbxFront3
        '
        Me.CbxFront3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront3.FormattingEnabled = True
        Me.CbxFront3.Location = New System.Drawing.Point(504, 121)
        Me.CbxFront3.Name = "CbxFront3"
        Me.CbxFront3.Size = New System.Drawing.Size(150, 25)
        Me.CbxFront3.TabIndex = 54
        Me.CbxFront3.TabStop = False
        '
        'TxtXaxis3
        '
        Me.TxtXaxis3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis3.Location = New System.Drawing.Point(49, 157)
        Me.TxtXaxis3.Name = "TxtXaxis3"
        Me.TxtXaxis3.ReadOnly = True
        Me.TxtXaxis3.Size = New System.Drawing.Size(150, 25)
        Me.TxtXaxis3.TabIndex = 51
        Me.TxtXaxis3.TabStop = False
        '
        'TxtFront3
        '
        Me.TxtFront3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront3.Location = New System.Drawing.Point(49, 121)
        Me.TxtFront3.Name = "TxtFront3"
        Me.TxtFront3.ReadOnly = True
        Me.TxtFront3.Size = New System.Drawing.Size(150, 25)
        Me.TxtFront3.TabIndex = 48
        Me.TxtFront3.TabStop = False
        '
        'CbxFront2
        '
        Me.CbxFront2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront2.FormattingEnabled = True
        Me.CbxFront2.Location = New System.Drawing.Point(504, 90)
        Me.CbxFront2.Name = "CbxFront2"
        Me.CbxFront2.Size = New System.Drawing.Size(150, 25)
        Me.CbxFront2.TabIndex = 47
        Me.CbxFront2.TabStop = False
        '
        'TxtXaxis2
        '
        Me.TxtXaxis2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis2.Location = New System.Drawing.Point(49, 126)
        Me.TxtXaxis2.Name = "TxtXaxis2"
        Me.TxtXaxis2.ReadOnly = True
        Me.TxtXaxis2.Size = New System.Drawing.Size(150, 25)
        Me.TxtXaxis2.TabIndex = 44
        Me.TxtXaxis2.TabStop = False
        '
        'TxtFront2
        '
        Me.TxtFront2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront2.Location = New System.Drawing.Point(49, 90)
        Me.TxtFront2.Name = "TxtFront2"
        Me.TxtFront2.ReadOnly = True
        Me.TxtFront2.Size = New System.Drawing.Size(150, 25)
        Me.TxtFront2.TabIndex = 41
        Me.TxtFront2.TabStop = False
        '
        'LblScenariosFront
        '
        Me.LblScenariosFront.AutoSize = True
        Me.LblScenariosFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenariosFront.Location = New System.Drawing.Point(501, 33)
        Me.LblScenariosFront.Name = "LblScenariosFront"
        Me.LblScenariosFront.Size = New System.Drawing.Size(127, 17)
        Me.LblScenariosFront.TabIndex = 40
        Me.LblScenariosFront.Text = "Formatting scenario:"
        '
        'CbxFront1
        '
        Me.CbxFront1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront1.FormattingEnabled = True
        Me.CbxFront1.Location = New System.Drawing.Point(504, 59)
        Me.CbxFront1.Name = "CbxFront1"
        Me.CbxFront1.Size = New System.Drawing.Size(150, 25)
        Me.CbxFront1.TabIndex = 39
        Me.CbxFront1.TabStop = False
        '
        'LblXlabelsFront
        '
        Me.LblXlabelsFront.AutoSize = True
        Me.LblXlabelsFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblXlabelsFront.Location = New System.Drawing.Point(46, 72)
        Me.LblXlabelsFront.Name = "LblXlabelsFront"
        Me.LblXlabelsFront.Size = New System.Drawing.Size(138, 17)
        Me.LblXlabelsFront.TabIndex = 38
        Me.LblXlabelsFront.Text = "Select category labels:"
        '
        'TxtXaxis1
        '
        Me.TxtXaxis1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis1.Location = New System.Drawing.Point(49, 95)
        Me.TxtXaxis1.Name = "TxtXaxis1"
        Me.TxtXaxis1.ReadOnly = True
        Me.TxtXaxis1.Size = New System.Drawing.Size(150, 25)
        Me.TxtXaxis1.TabIndex = 35
        Me.TxtXaxis1.TabStop = False
        '
        'LblChartDataFront
        '
        Me.LblChartDataFront.AutoSize = True
        Me.LblChartDataFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblChartDataFront.Location = New System.Drawing.Point(46, 33)
        Me.LblChartDataFront.Name = "LblChartDataFront"
        Me.LblChartDataFront.Size = New System.Drawing.Size(86, 17)
        Me.LblChartDataFront.TabIndex = 10
        Me.LblChartDataFront.Text = "Lower values:"
        '
        'TxtFront1
        '
        Me.TxtFront1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront1.Location = New System.Drawing.Point(49, 59)
        Me.TxtFront1.Name = "TxtFront1"
        Me.TxtFront1.ReadOnly = True
        Me.TxtFront1.Size = New System.Drawing.Size(150, 25)
        Me.TxtFront1.TabIndex = 7
        Me.TxtFront1.TabStop = False
        '
        'TxtDest
        '
        Me.TxtDest.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDest.Location = New System.Drawing.Point(28, 49)
        Me.TxtDest.Name = "TxtDest"
        Me.TxtDest.ReadOnly = True
        Me.TxtDest.Size = New System.Drawing.Size(150, 25)
        Me.TxtDest.TabIndex = 11
        Me.TxtDest.TabStop = False
        '
        'BtnAxisAdd4
        '
        Me.BtnAxisAdd4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd4.Image = CType(resources.GetObject("BtnAxisAdd4.Image"), System.Drawing.Image)
        Me.BtnAxisAdd4.Location = New System.Drawing.Point(205, 188)
        Me.BtnAxisAdd4.Name = "BtnAxisAdd4"
        Me.BtnAxisAdd4.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisAdd4.TabIndex = 101
        Me.BtnAxisAdd4.TabStop = False
        Me.BtnAxisAdd4.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel4
        '
        Me.BtnAxisCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel4.Image = CType(resources.GetObject("BtnAxisCancel4.Image"), System.Drawing.Image)
        Me.BtnAxisCancel4.Location = New System.Drawing.Point(236, 188)
        Me.BtnAxisCancel4.Name = "BtnAxisCancel4"
        Me.BtnAxisCancel4.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisCancel4.TabIndex = 100
        Me.BtnAxisCancel4.TabStop = False
        Me.BtnAxisCancel4.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd3
        '
        Me.BtnAxisAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd3.Image = CType(resources.GetObject("BtnAxisAdd3.Image"), System.Drawing.Image)
        Me.BtnAxisAdd3.Location = New System.Drawing.Point(205, 157)
        Me.BtnAxisAdd3.Name = "BtnAxisAdd3"
        Me.BtnAxisAdd3.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisAdd3.TabIndex = 99
        Me.BtnAxisAdd3.TabStop = False
        Me.BtnAxisAdd3.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel3
        '
        Me.BtnAxisCancel3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel3.Image = CType(resources.GetObject("BtnAxisCancel3.Image"), System.Drawing.Image)
        Me.BtnAxisCancel3.Location = New System.Drawing.Point(236, 157)
        Me.BtnAxisCancel3.Name = "BtnAxisCancel3"
        Me.BtnAxisCancel3.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisCancel3.TabIndex = 98
        Me.BtnAxisCancel3.TabStop = False
        Me.BtnAxisCancel3.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd2
        '
        Me.BtnAxisAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd2.Image = CType(resources.GetObject("BtnAxisAdd2.Image"), System.Drawing.Image)
        Me.BtnAxisAdd2.Location = New System.Drawing.Point(205, 126)
        Me.BtnAxisAdd2.Name = "BtnAxisAdd2"
        Me.BtnAxisAdd2.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisAdd2.TabIndex = 97
        Me.BtnAxisAdd2.TabStop = False
        Me.BtnAxisAdd2.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel2
        '
        Me.BtnAxisCancel2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel2.Image = CType(resources.GetObject("BtnAxisCancel2.Image"), System.Drawing.Image)
        Me.BtnAxisCancel2.Location = New System.Drawing.Point(236, 126)
        Me.BtnAxisCancel2.Name = "BtnAxisCancel2"
        Me.BtnAxisCancel2.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisCancel2.TabIndex = 96
        Me.BtnAxisCancel2.TabStop = False
        Me.BtnAxisCancel2.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd1
        '
        Me.BtnAxisAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd1.Image = CType(resources.GetObject("BtnAxisAdd1.Image"), System.Drawing.Image)
        Me.BtnAxisAdd1.Location = New System.Drawing.Point(205, 95)
        Me.BtnAxisAdd1.Name = "BtnAxisAdd1"
        Me.BtnAxisAdd1.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisAdd1.TabIndex = 95
        Me.BtnAxisAdd1.TabStop = False
        Me.BtnAxisAdd1.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel1
        '
        Me.BtnAxisCancel1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnAxisCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnAxisCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAxisCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel1.Image = CType(resources.GetObject("BtnAxisCancel1.Image"), System.Drawing.Image)
        Me.BtnAxisCancel1.Location = New System.Drawing.Point(236, 95)
        Me.BtnAxisCancel1.Name = "BtnAxisCancel1"
        Me.BtnAxisCancel1.Size = New System.Drawing.Size(25, 25)
        Me.BtnAxisCancel1.TabIndex = 94
        Me.BtnAxisCancel1.TabStop = False
        Me.BtnAxisCancel1.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd4
        '
        Me.BtnFrontAdd4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd4.Image = CType(resources.GetObject("BtnFrontAdd4.Image"), System.Drawing.Image)
        Me.BtnFrontAdd4.Location = New System.Drawing.Point(205, 152)
        Me.BtnFrontAdd4.Name = "BtnFrontAdd4"
        Me.BtnFrontAdd4.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontAdd4.TabIndex = 93
        Me.BtnFrontAdd4.TabStop = False
        Me.BtnFrontAdd4.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel4
        '
        Me.BtnFrontCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel4.Image = CType(resources.GetObject("BtnFrontCancel4.Image"), System.Drawing.Image)
        Me.BtnFrontCancel4.Location = New System.Drawing.Point(236, 152)
        Me.BtnFrontCancel4.Name = "BtnFrontCancel4"
        Me.BtnFrontCancel4.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontCancel4.TabIndex = 92
        Me.BtnFrontCancel4.TabStop = False
        Me.BtnFrontCancel4.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd3
        '
        Me.BtnFrontAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd3.Image = CType(resources.GetObject("BtnFrontAdd3.Image"), System.Drawing.Image)
        Me.BtnFrontAdd3.Location = New System.Drawing.Point(205, 121)
        Me.BtnFrontAdd3.Name = "BtnFrontAdd3"
        Me.BtnFrontAdd3.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontAdd3.TabIndex = 91
        Me.BtnFrontAdd3.TabStop = False
        Me.BtnFrontAdd3.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel3
        '
        Me.BtnFrontCancel3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel3.Image = CType(resources.GetObject("BtnFrontCancel3.Image"), System.Drawing.Image)
        Me.BtnFrontCancel3.Location = New System.Drawing.Point(236, 121)
        Me.BtnFrontCancel3.Name = "BtnFrontCancel3"
        Me.BtnFrontCancel3.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontCancel3.TabIndex = 90
        Me.BtnFrontCancel3.TabStop = False
        Me.BtnFrontCancel3.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd2
        '
        Me.BtnFrontAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd2.Image = CType(resources.GetObject("BtnFrontAdd2.Image"), System.Drawing.Image)
        Me.BtnFrontAdd2.Location = New System.Drawing.Point(205, 90)
        Me.BtnFrontAdd2.Name = "BtnFrontAdd2"
        Me.BtnFrontAdd2.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontAdd2.TabIndex = 89
        Me.BtnFrontAdd2.TabStop = False
        Me.BtnFrontAdd2.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel2
        '
        Me.BtnFrontCancel2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel2.Image = CType(resources.GetObject("BtnFrontCancel2.Image"), System.Drawing.Image)
        Me.BtnFrontCancel2.Location = New System.Drawing.Point(236, 90)
        Me.BtnFrontCancel2.Name = "BtnFrontCancel2"
        Me.BtnFrontCancel2.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontCancel2.TabIndex = 88
        Me.BtnFrontCancel2.TabStop = False
        Me.BtnFrontCancel2.UseVisualStyleBackColor = True
        '
        'CheckFront4
        '
        Me.CheckFront4.AutoSize = True
        Me.CheckFront4.Location = New System.Drawing.Point(28, 157)
        Me.CheckFront4.Name = "CheckFront4"
        Me.CheckFront4.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront4.TabIndex = 68
        Me.CheckFront4.TabStop = False
        Me.CheckFront4.UseVisualStyleBackColor = True
        '
        'CheckFront3
        '
        Me.CheckFront3.AutoSize = True
        Me.CheckFront3.Location = New System.Drawing.Point(28, 126)
        Me.CheckFront3.Name = "CheckFront3"
        Me.CheckFront3.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront3.TabIndex = 67
        Me.CheckFront3.TabStop = False
        Me.CheckFront3.UseVisualStyleBackColor = True
        '
        'CheckFront2
        '
        Me.CheckFront2.AutoSize = True
        Me.CheckFront2.Location = New System.Drawing.Point(28, 95)
        Me.CheckFront2.Name = "CheckFront2"
        Me.CheckFront2.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront2.TabIndex = 66
        Me.CheckFront2.TabStop = False
        Me.CheckFront2.UseVisualStyleBackColor = True
        '
        'BtnDestAdd
        '
        Me.BtnDestAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnDestAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnDestAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnDestAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), System.Drawing.Image)
        Me.BtnDestAdd.Location = New System.Drawing.Point(184, 49)
        Me.BtnDestAdd.Name = "BtnDestAdd"
        Me.BtnDestAdd.Size = New System.Drawing.Size(25, 25)
        Me.BtnDestAdd.TabIndex = 97
        Me.BtnDestAdd.TabStop = False
        Me.BtnDestAdd.UseVisualStyleBackColor = True
        '
        'BtnDestCancel
        '
        Me.BtnDestCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnDestCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnDestCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnDestCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), System.Drawing.Image)
        Me.BtnDestCancel.Location = New System.Drawing.Point(215, 49)
        Me.BtnDestCancel.Name = "BtnDestCancel"
        Me.BtnDestCancel.Size = New System.Drawing.Size(25, 25)
        Me.BtnDestCancel.TabIndex = 96
        Me.BtnDestCancel.TabStop = False
        Me.BtnDestCancel.UseVisualStyleBackColor = True
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.PanelCenter)
        Me.PanelMain.Controls.Add(Me.LblTitle)
        Me.PanelMain.Controls.Add(Me.PanelLineTop)
        Me.PanelMain.Controls.Add(Me.PanelLineBottom)
        Me.PanelMain.Controls.Add(Me.BtnCancel)
        Me.PanelMain.Controls.Add(Me.BtnBack)
        Me.PanelMain.Controls.Add(Me.BtnNext)
        Me.PanelMain.Controls.Add(Me.Panel8)
        Me.PanelMain.Location = New System.Drawing.Point(12, 12)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(960, 588)
        Me.PanelMain.TabIndex = 99
        '
        'PanelCenter
        '
        Me.PanelCenter.Controls.Add(Me.PictureBox1)
        Me.PanelCenter.Controls.Add(Me.Label3)
        Me.PanelCenter.Location = New System.Drawing.Point(208, 93)
        Me.PanelCenter.Name = "PanelCenter"
        Me.PanelCenter.Size = New System.Drawing.Size(740, 442)
        Me.PanelCenter.TabIndex = 110
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.PelreZo.My.Resources.Resources.velbenoFOOTHOR
        Me.PictureBox1.Location = New System.Drawing.Point(28, 128)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(700, 300)
        Me.PictureBox1.TabIndex = 117
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(25, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(655, 105)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.Black
        Me.LblTitle.Location = New System.Drawing.Point(213, 32)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(735, 31)
        Me.LblTitle.TabIndex = 109
        Me.LblTitle.Text = "Football field chart creator"
        '
        'PanelLineTop
        '
        Me.PanelLineTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelLineTop.Location = New System.Drawing.Point(208, 88)
        Me.PanelLineTop.Name = "PanelLineTop"
        Me.PanelLineTop.Size = New System.Drawing.Size(740, 2)
        Me.PanelLineTop.TabIndex = 104
        '
        'PanelLineBottom
        '
        Me.PanelLineBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelLineBottom.Location = New System.Drawing.Point(208, 539)
        Me.PanelLineBottom.Name = "PanelLineBottom"
        Me.PanelLineBottom.Size = New System.Drawing.Size(740, 2)
        Me.PanelLineBottom.TabIndex = 103
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnCancel.FlatAppearance.BorderSize = 0
        Me.BtnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(838, 547)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(110, 30)
        Me.BtnCancel.TabIndex = 102
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.White
        Me.BtnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBack.Location = New System.Drawing.Point(606, 547)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(110, 30)
        Me.BtnBack.TabIndex = 101
        Me.BtnBack.Text = "< Back"
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnNext.FlatAppearance.BorderSize = 0
        Me.BtnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNext.ForeColor = System.Drawing.Color.White
        Me.BtnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNext.Location = New System.Drawing.Point(722, 547)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(110, 30)
        Me.BtnNext.TabIndex = 100
        Me.BtnNext.Text = "Next >"
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Panel8.BackgroundImage = Global.PelreZo.My.Resources.Resources.BackgroundGreen
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.PboxArrow)
        Me.Panel8.Controls.Add(Me.LblStep4)
        Me.Panel8.Controls.Add(Me.Panel5)
        Me.Panel8.Controls.Add(Me.LblStep1)
        Me.Panel8.Controls.Add(Me.LblStep0)
        Me.Panel8.Controls.Add(Me.LblStep3)
        Me.Panel8.Controls.Add(Me.LblStep2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(200, 588)
        Me.Panel8.TabIndex = 0
        '
        'PboxArrow
        '
        Me.PboxArrow.Image = Global.PelreZo.My.Resources.Resources.ArrowWizard_18
        Me.PboxArrow.Location = New System.Drawing.Point(13, 121)
        Me.PboxArrow.Name = "PboxArrow"
        Me.PboxArrow.Size = New System.Drawing.Size(20, 20)
        Me.PboxArrow.TabIndex = 0
        Me.PboxArrow.TabStop = False
        '
        'LblStep4
        '
        Me.LblStep4.AutoSize = True
        Me.LblStep4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep4.ForeColor = System.Drawing.Color.White
        Me.LblStep4.Location = New System.Drawing.Point(35, 320)
        Me.LblStep4.Name = "LblStep4"
        Me.LblStep4.Size = New System.Drawing.Size(85, 20)
        Me.LblStep4.TabIndex = 111
        Me.LblStep4.Text = "Finalization"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(206, 308)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(819, 2)
        Me.Panel5.TabIndex = 110
        '
        'LblStep1
        '
        Me.LblStep1.AutoSize = True
        Me.LblStep1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep1.ForeColor = System.Drawing.Color.White
        Me.LblStep1.Location = New System.Drawing.Point(35, 170)
        Me.LblStep1.Name = "LblStep1"
        Me.LblStep1.Size = New System.Drawing.Size(87, 20)
        Me.LblStep1.TabIndex = 109
        Me.LblStep1.Text = "Source type"
        '
        'LblStep0
        '
        Me.LblStep0.AutoSize = True
        Me.LblStep0.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep0.ForeColor = System.Drawing.Color.White
        Me.LblStep0.Location = New System.Drawing.Point(35, 120)
        Me.LblStep0.Name = "LblStep0"
        Me.LblStep0.Size = New System.Drawing.Size(74, 20)
        Me.LblStep0.TabIndex = 107
        Me.LblStep0.Text = "Welcome"
        '
        'LblStep3
        '
        Me.LblStep3.AutoSize = True
        Me.LblStep3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep3.ForeColor = System.Drawing.Color.White
        Me.LblStep3.Location = New System.Drawing.Point(35, 270)
        Me.LblStep3.Name = "LblStep3"
        Me.LblStep3.Size = New System.Drawing.Size(80, 20)
        Me.LblStep3.TabIndex = 106
        Me.LblStep3.Text = "Categories"
        '
        'LblStep2
        '
        Me.LblStep2.AutoSize = True
        Me.LblStep2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStep2.ForeColor = System.Drawing.Color.White
        Me.LblStep2.Location = New System.Drawing.Point(35, 220)
        Me.LblStep2.Name = "LblStep2"
        Me.LblStep2.Size = New System.Drawing.Size(78, 20)
        Me.LblStep2.TabIndex = 105
        Me.LblStep2.Text = "Chart data"
        '
        'PanelOutlineBottom
        '
        Me.PanelOutlineBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineBottom.Location = New System.Drawing.Point(12, 600)
        Me.PanelOutlineBottom.Name = "PanelOutlineBottom"
        Me.PanelOutlineBottom.Size = New System.Drawing.Size(960, 1)
        Me.PanelOutlineBottom.TabIndex = 110
        '
        'PanelOutlineTop
        '
        Me.PanelOutlineTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineTop.Location = New System.Drawing.Point(12, 12)
        Me.PanelOutlineTop.Name = "PanelOutlineTop"
        Me.PanelOutlineTop.Size = New System.Drawing.Size(960, 1)
        Me.PanelOutlineTop.TabIndex = 111
        '
        'PanelOutlineRight
        '
        Me.PanelOutlineRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelOutlineRight.Location = New System.Drawing.Point(972, 12)
        Me.PanelOutlineRight.Name = "PanelOutlineRight"
        Me.PanelOutlineRight.Size = New System.Drawing.Size(1, 588)
        Me.PanelOutlineRight.TabIndex = 111
        '
        'PanelStep1
        '
        Me.PanelStep1.Controls.Add(Me.RadioPivot)
        Me.PanelStep1.Controls.Add(Me.RadioStandard)
        Me.PanelStep1.Controls.Add(Me.Label7)
        Me.PanelStep1.Controls.Add(Me.Label6)
        Me.PanelStep1.Location = New System.Drawing.Point(996, 18)
        Me.PanelStep1.Name = "PanelStep1"
        Me.PanelStep1.Size = New System.Drawing.Size(740, 304)
        Me.PanelStep1.TabIndex = 112
        '
        'RadioPivot
        '
        Me.RadioPivot.AutoSize = True
        Me.RadioPivot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioPivot.Location = New System.Drawing.Point(157, 195)
        Me.RadioPivot.Name = "RadioPivot"
        Me.RadioPivot.Size = New System.Drawing.Size(87, 21)
        Me.RadioPivot.TabIndex = 112
        Me.RadioPivot.Text = "Pivot table"
        Me.RadioPivot.UseVisualStyleBackColor = True
        '
        'RadioStandard
        '
        Me.RadioStandard.AutoSize = True
        Me.RadioStandard.Checked = True
        Me.RadioStandard.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioStandard.Location = New System.Drawing.Point(28, 195)
        Me.RadioStandard.Name = "RadioStandard"
        Me.RadioStandard.Size = New System.Drawing.Size(84, 21)
        Me.RadioStandard.TabIndex = 111
        Me.RadioStandard.TabStop = True
        Me.RadioStandard.Text = "Excel cells"
        Me.RadioStandard.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(223, 17)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Choose a data source for your chart:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(700, 159)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'PanelStep2_1
        '
        Me.PanelStep2_1.Controls.Add(Me.Panel1)
        Me.PanelStep2_1.Controls.Add(Me.PanelStep21_1)
        Me.PanelStep2_1.Controls.Add(Me.Label2)
        Me.PanelStep2_1.Location = New System.Drawing.Point(996, 343)
        Me.PanelStep2_1.Name = "PanelStep2_1"
        Me.PanelStep2_1.Size = New System.Drawing.Size(740, 369)
        Me.PanelStep2_1.TabIndex = 113
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(28, 142)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 1)
        Me.Panel1.TabIndex = 117
        '
        'PanelStep21_1
        '
        Me.PanelStep21_1.Controls.Add(Me.BtnBackCancel4)
        Me.PanelStep21_1.Controls.Add(Me.Label5)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackAdd1)
        Me.PanelStep21_1.Controls.Add(Me.TxtBack4)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackAdd3)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackAdd2)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackAdd4)
        Me.PanelStep21_1.Controls.Add(Me.TxtBack1)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackCancel1)
        Me.PanelStep21_1.Controls.Add(Me.TxtBack3)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackCancel2)
        Me.PanelStep21_1.Controls.Add(Me.TxtBack2)
        Me.PanelStep21_1.Controls.Add(Me.BtnBackCancel3)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontCancel4)
        Me.PanelStep21_1.Controls.Add(Me.LblScenariosFront)
        Me.PanelStep21_1.Controls.Add(Me.LblChartDataFront)
        Me.PanelStep21_1.Controls.Add(Me.CheckFront4)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontAdd1)
        Me.PanelStep21_1.Controls.Add(Me.TxtFront4)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontAdd3)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontAdd2)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontAdd4)
        Me.PanelStep21_1.Controls.Add(Me.CbxFront2)
        Me.PanelStep21_1.Controls.Add(Me.TxtFront1)
        Me.PanelStep21_1.Controls.Add(Me.CbxFront4)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontCancel1)
        Me.PanelStep21_1.Controls.Add(Me.TxtFront3)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontCancel2)
        Me.PanelStep21_1.Controls.Add(Me.CheckFront3)
        Me.PanelStep21_1.Controls.Add(Me.CbxFront3)
        Me.PanelStep21_1.Controls.Add(Me.TxtFront2)
        Me.PanelStep21_1.Controls.Add(Me.BtnFrontCancel3)
        Me.PanelStep21_1.Controls.Add(Me.CheckFront2)
        Me.PanelStep21_1.Controls.Add(Me.CbxFront1)
        Me.PanelStep21_1.Location = New System.Drawing.Point(0, 147)
        Me.PanelStep21_1.Name = "PanelStep21_1"
        Me.PanelStep21_1.Size = New System.Drawing.Size(740, 203)
        Me.PanelStep21_1.TabIndex = 117
        '
        'BtnBackCancel4
        '
        Me.BtnBackCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel4.Image = CType(resources.GetObject("BtnBackCancel4.Image"), System.Drawing.Image)
        Me.BtnBackCancel4.Location = New System.Drawing.Point(465, 152)
        Me.BtnBackCancel4.Name = "BtnBackCancel4"
        Me.BtnBackCancel4.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackCancel4.TabIndex = 126
        Me.BtnBackCancel4.TabStop = False
        Me.BtnBackCancel4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(275, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 17)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Higher values"
        '
        'BtnBackAdd1
        '
        Me.BtnBackAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd1.Image = CType(resources.GetObject("BtnBackAdd1.Image"), System.Drawing.Image)
        Me.BtnBackAdd1.Location = New System.Drawing.Point(434, 59)
        Me.BtnBackAdd1.Name = "BtnBackAdd1"
        Me.BtnBackAdd1.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackAdd1.TabIndex = 129
        Me.BtnBackAdd1.TabStop = False
        Me.BtnBackAdd1.UseVisualStyleBackColor = True
        '
        'TxtBack4
        '
        Me.TxtBack4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack4.Location = New System.Drawing.Point(278, 152)
        Me.TxtBack4.Name = "TxtBack4"
        Me.TxtBack4.ReadOnly = True
        Me.TxtBack4.Size = New System.Drawing.Size(150, 25)
        Me.TxtBack4.TabIndex = 118
        Me.TxtBack4.TabStop = False
        '
        'BtnBackAdd3
        '
        Me.BtnBackAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd3.Image = CType(resources.GetObject("BtnBackAdd3.Image"), System.Drawing.Image)
        Me.BtnBackAdd3.Location = New System.Drawing.Point(434, 121)
        Me.BtnBackAdd3.Name = "BtnBackAdd3"
        Me.BtnBackAdd3.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackAdd3.TabIndex = 125
        Me.BtnBackAdd3.TabStop = False
        Me.BtnBackAdd3.UseVisualStyleBackColor = True
        '
        'BtnBackAdd2
        '
        Me.BtnBackAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd2.Image = CType(resources.GetObject("BtnBackAdd2.Image"), System.Drawing.Image)
        Me.BtnBackAdd2.Location = New System.Drawing.Point(434, 90)
        Me.BtnBackAdd2.Name = "BtnBackAdd2"
        Me.BtnBackAdd2.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackAdd2.TabIndex = 123
        Me.BtnBackAdd2.TabStop = False
        Me.BtnBackAdd2.UseVisualStyleBackColor = True
        '
        'BtnBackAdd4
        '
        Me.BtnBackAdd4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd4.Image = CType(resources.GetObject("BtnBackAdd4.Image"), System.Drawing.Image)
        Me.BtnBackAdd4.Location = New System.Drawing.Point(434, 152)
        Me.BtnBackAdd4.Name = "BtnBackAdd4"
        Me.BtnBackAdd4.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackAdd4.TabIndex = 127
        Me.BtnBackAdd4.TabStop = False
        Me.BtnBackAdd4.UseVisualStyleBackColor = True
        '
        'TxtBack1
        '
        Me.TxtBack1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack1.Location = New System.Drawing.Point(278, 59)
        Me.TxtBack1.Name = "TxtBack1"
        Me.TxtBack1.ReadOnly = True
        Me.TxtBack1.Size = New System.Drawing.Size(150, 25)
        Me.TxtBack1.TabIndex = 114
        Me.TxtBack1.TabStop = False
        '
        'BtnBackCancel1
        '
        Me.BtnBackCancel1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel1.Image = CType(resources.GetObject("BtnBackCancel1.Image"), System.Drawing.Image)
        Me.BtnBackCancel1.Location = New System.Drawing.Point(465, 59)
        Me.BtnBackCancel1.Name = "BtnBackCancel1"
        Me.BtnBackCancel1.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackCancel1.TabIndex = 128
        Me.BtnBackCancel1.TabStop = False
        Me.BtnBackCancel1.UseVisualStyleBackColor = True
        '
        'TxtBack3
        '
        Me.TxtBack3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack3.Location = New System.Drawing.Point(278, 121)
        Me.TxtBack3.Name = "TxtBack3"
        Me.TxtBack3.ReadOnly = True
        Me.TxtBack3.Size = New System.Drawing.Size(150, 25)
        Me.TxtBack3.TabIndex = 117
        Me.TxtBack3.TabStop = False
        '
        'BtnBackCancel2
        '
        Me.BtnBackCancel2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel2.Image = CType(resources.GetObject("BtnBackCancel2.Image"), System.Drawing.Image)
        Me.BtnBackCancel2.Location = New System.Drawing.Point(465, 90)
        Me.BtnBackCancel2.Name = "BtnBackCancel2"
        Me.BtnBackCancel2.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackCancel2.TabIndex = 122
        Me.BtnBackCancel2.TabStop = False
        Me.BtnBackCancel2.UseVisualStyleBackColor = True
        '
        'TxtBack2
        '
        Me.TxtBack2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack2.Location = New System.Drawing.Point(278, 90)
        Me.TxtBack2.Name = "TxtBack2"
        Me.TxtBack2.ReadOnly = True
        Me.TxtBack2.Size = New System.Drawing.Size(150, 25)
        Me.TxtBack2.TabIndex = 116
        Me.TxtBack2.TabStop = False
        '
        'BtnBackCancel3
        '
        Me.BtnBackCancel3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel3.Image = CType(resources.GetObject("BtnBackCancel3.Image"), System.Drawing.Image)
        Me.BtnBackCancel3.Location = New System.Drawing.Point(465, 121)
        Me.BtnBackCancel3.Name = "BtnBackCancel3"
        Me.BtnBackCancel3.Size = New System.Drawing.Size(25, 25)
        Me.BtnBackCancel3.TabIndex = 124
        Me.BtnBackCancel3.TabStop = False
        Me.BtnBackCancel3.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd1
        '
        Me.BtnFrontAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd1.Image = CType(resources.GetObject("BtnFrontAdd1.Image"), System.Drawing.Image)
        Me.BtnFrontAdd1.Location = New System.Drawing.Point(205, 59)
        Me.BtnFrontAdd1.Name = "BtnFrontAdd1"
        Me.BtnFrontAdd1.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontAdd1.TabIndex = 107
        Me.BtnFrontAdd1.TabStop = False
        Me.BtnFrontAdd1.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel1
        '
        Me.BtnFrontCancel1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel1.Image = CType(resources.GetObject("BtnFrontCancel1.Image"), System.Drawing.Image)
        Me.BtnFrontCancel1.Location = New System.Drawing.Point(236, 59)
        Me.BtnFrontCancel1.Name = "BtnFrontCancel1"
        Me.BtnFrontCancel1.Size = New System.Drawing.Size(25, 25)
        Me.BtnFrontCancel1.TabIndex = 106
        Me.BtnFrontCancel1.TabStop = False
        Me.BtnFrontCancel1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(700, 69)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'BtnCreate
        '
        Me.BtnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnCreate.FlatAppearance.BorderSize = 0
        Me.BtnCreate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCreate.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Image = Global.PelreZo.My.Resources.Resources.InterfejsChart
        Me.BtnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.Location = New System.Drawing.Point(399, 632)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.BtnCreate.Size = New System.Drawing.Size(110, 30)
        Me.BtnCreate.TabIndex = 115
        Me.BtnCreate.Text = "Create"
        Me.BtnCreate.UseVisualStyleBackColor = False
        '
        'PanelStep4
        '
        Me.PanelStep4.Controls.Add(Me.Label19)
        Me.PanelStep4.Controls.Add(Me.BtnDestAdd)
        Me.PanelStep4.Controls.Add(Me.BtnDestCancel)
        Me.PanelStep4.Controls.Add(Me.TxtDest)
        Me.PanelStep4.Location = New System.Drawing.Point(25, 970)
        Me.PanelStep4.Name = "PanelStep4"
        Me.PanelStep4.Size = New System.Drawing.Size(740, 314)
        Me.PanelStep4.TabIndex = 119
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(678, 21)
        Me.Label19.TabIndex = 110
        Me.Label19.Text = "Here you need to select the destination cell where your chart should be created:"
        '
        'PanelStep3_1
        '
        Me.PanelStep3_1.Controls.Add(Me.CheckAxis4)
        Me.PanelStep3_1.Controls.Add(Me.CheckAxis3)
        Me.PanelStep3_1.Controls.Add(Me.LblXlabelsFront)
        Me.PanelStep3_1.Controls.Add(Me.CheckAxis2)
        Me.PanelStep3_1.Controls.Add(Me.CheckAxis1)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisAdd4)
        Me.PanelStep3_1.Controls.Add(Me.Label12)
        Me.PanelStep3_1.Controls.Add(Me.TxtXaxis1)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisCancel4)
        Me.PanelStep3_1.Controls.Add(Me.TxtXaxis2)
        Me.PanelStep3_1.Controls.Add(Me.TxtXaxis3)
        Me.PanelStep3_1.Controls.Add(Me.TxtXaxis4)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisCancel3)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisAdd1)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisAdd3)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisAdd2)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisCancel1)
        Me.PanelStep3_1.Controls.Add(Me.BtnAxisCancel2)
        Me.PanelStep3_1.Location = New System.Drawing.Point(25, 668)
        Me.PanelStep3_1.Name = "PanelStep3_1"
        Me.PanelStep3_1.Size = New System.Drawing.Size(740, 281)
        Me.PanelStep3_1.TabIndex = 114
        '
        'CheckAxis4
        '
        Me.CheckAxis4.AutoSize = True
        Me.CheckAxis4.Location = New System.Drawing.Point(28, 194)
        Me.CheckAxis4.Name = "CheckAxis4"
        Me.CheckAxis4.Size = New System.Drawing.Size(15, 14)
        Me.CheckAxis4.TabIndex = 113
        Me.CheckAxis4.TabStop = False
        Me.CheckAxis4.UseVisualStyleBackColor = True
        '
        'CheckAxis3
        '
        Me.CheckAxis3.AutoSize = True
        Me.CheckAxis3.Location = New System.Drawing.Point(28, 163)
        Me.CheckAxis3.Name = "CheckAxis3"
        Me.CheckAxis3.Size = New System.Drawing.Size(15, 14)
        Me.CheckAxis3.TabIndex = 112
        Me.CheckAxis3.TabStop = False
        Me.CheckAxis3.UseVisualStyleBackColor = True
        '
        'CheckAxis2
        '
        Me.CheckAxis2.AutoSize = True
        Me.CheckAxis2.Location = New System.Drawing.Point(28, 132)
        Me.CheckAxis2.Name = "CheckAxis2"
        Me.CheckAxis2.Size = New System.Drawing.Size(15, 14)
        Me.CheckAxis2.TabIndex = 111
        Me.CheckAxis2.TabStop = False
        Me.CheckAxis2.UseVisualStyleBackColor = True
        '
        'CheckAxis1
        '
        Me.CheckAxis1.AutoSize = True
        Me.CheckAxis1.Location = New System.Drawing.Point(28, 101)
        Me.CheckAxis1.Name = "CheckAxis1"
        Me.CheckAxis1.Size = New System.Drawing.Size(15, 14)
        Me.CheckAxis1.TabIndex = 110
        Me.CheckAxis1.TabStop = False
        Me.CheckAxis1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(678, 39)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "On this screen, you can select the cell ranges (up to four) containing the catego" &
    "ry labels, which you would like to plot on the chart:"
        '
        'PanelStep2_2
        '
        Me.PanelStep2_2.Controls.Add(Me.Label18)
        Me.PanelStep2_2.Controls.Add(Me.Panel4)
        Me.PanelStep2_2.Controls.Add(Me.Panel3)
        Me.PanelStep2_2.Controls.Add(Me.Label17)
        Me.PanelStep2_2.Controls.Add(Me.CheckAxisPivot)
        Me.PanelStep2_2.Controls.Add(Me.CbxDataBackColumnName)
        Me.PanelStep2_2.Controls.Add(Me.CheckGrandTotal)
        Me.PanelStep2_2.Controls.Add(Me.CheckSmartSort)
        Me.PanelStep2_2.Controls.Add(Me.Label13)
        Me.PanelStep2_2.Controls.Add(Me.Label14)
        Me.PanelStep2_2.Controls.Add(Me.CbxDataFrontPivotFormat)
        Me.PanelStep2_2.Controls.Add(Me.Label15)
        Me.PanelStep2_2.Controls.Add(Me.Label16)
        Me.PanelStep2_2.Controls.Add(Me.CbxDataFrontColumnName)
        Me.PanelStep2_2.Controls.Add(Me.CbxDataPivotName)
        Me.PanelStep2_2.Controls.Add(Me.Label20)
        Me.PanelStep2_2.Location = New System.Drawing.Point(885, 718)
        Me.PanelStep2_2.Name = "PanelStep2_2"
        Me.PanelStep2_2.Size = New System.Drawing.Size(740, 440)
        Me.PanelStep2_2.TabIndex = 120
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(42, 397)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 17)
        Me.Label18.TabIndex = 219
        Me.Label18.Text = "Options:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(30, 376)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(680, 1)
        Me.Panel4.TabIndex = 218
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(30, 211)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(680, 1)
        Me.Panel3.TabIndex = 216
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(176, 274)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Data fields:"
        '
        'CheckAxisPivot
        '
        Me.CheckAxisPivot.AutoSize = True
        Me.CheckAxisPivot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAxisPivot.Location = New System.Drawing.Point(179, 396)
        Me.CheckAxisPivot.Name = "CheckAxisPivot"
        Me.CheckAxisPivot.Size = New System.Drawing.Size(142, 21)
        Me.CheckAxisPivot.TabIndex = 214
        Me.CheckAxisPivot.TabStop = False
        Me.CheckAxisPivot.Text = "Plot category labels"
        Me.CheckAxisPivot.UseVisualStyleBackColor = True
        '
        'CbxDataBackColumnName
        '
        Me.CbxDataBackColumnName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataBackColumnName.FormattingEnabled = True
        Me.CbxDataBackColumnName.Location = New System.Drawing.Point(179, 328)
        Me.CbxDataBackColumnName.Name = "CbxDataBackColumnName"
        Me.CbxDataBackColumnName.Size = New System.Drawing.Size(159, 25)
        Me.CbxDataBackColumnName.TabIndex = 212
        Me.CbxDataBackColumnName.TabStop = False
        '
        'CheckGrandTotal
        '
        Me.CheckGrandTotal.AutoSize = True
        Me.CheckGrandTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotal.Location = New System.Drawing.Point(345, 396)
        Me.CheckGrandTotal.Name = "CheckGrandTotal"
        Me.CheckGrandTotal.Size = New System.Drawing.Size(118, 21)
        Me.CheckGrandTotal.TabIndex = 210
        Me.CheckGrandTotal.TabStop = False
        Me.CheckGrandTotal.Text = "Plot grand total"
        Me.CheckGrandTotal.UseVisualStyleBackColor = True
        '
        'CheckSmartSort
        '
        Me.CheckSmartSort.AutoSize = True
        Me.CheckSmartSort.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSmartSort.Location = New System.Drawing.Point(485, 396)
        Me.CheckSmartSort.Name = "CheckSmartSort"
        Me.CheckSmartSort.Size = New System.Drawing.Size(120, 21)
        Me.CheckSmartSort.TabIndex = 209
        Me.CheckSmartSort.TabStop = False
        Me.CheckSmartSort.Text = "Use 'Smart sort'"
        Me.CheckSmartSort.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(42, 300)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 211
        Me.Label13.Text = "Lower values:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(390, 274)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 17)
        Me.Label14.TabIndex = 208
        Me.Label14.Text = "Format:"
        '
        'CbxDataFrontPivotFormat
        '
        Me.CbxDataFrontPivotFormat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataFrontPivotFormat.FormattingEnabled = True
        Me.CbxDataFrontPivotFormat.Location = New System.Drawing.Point(393, 297)
        Me.CbxDataFrontPivotFormat.Name = "CbxDataFrontPivotFormat"
        Me.CbxDataFrontPivotFormat.Size = New System.Drawing.Size(130, 25)
        Me.CbxDataFrontPivotFormat.TabIndex = 207
        Me.CbxDataFrontPivotFormat.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(42, 331)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 17)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "Higher values:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(40, 231)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 17)
        Me.Label16.TabIndex = 205
        Me.Label16.Text = "Select the pivot table:"
        '
        'CbxDataFrontColumnName
        '
        Me.CbxDataFrontColumnName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataFrontColumnName.FormattingEnabled = True
        Me.CbxDataFrontColumnName.Location = New System.Drawing.Point(179, 297)
        Me.CbxDataFrontColumnName.Name = "CbxDataFrontColumnName"
        Me.CbxDataFrontColumnName.Size = New System.Drawing.Size(159, 25)
        Me.CbxDataFrontColumnName.TabIndex = 204
        Me.CbxDataFrontColumnName.TabStop = False
        '
        'CbxDataPivotName
        '
        Me.CbxDataPivotName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName.FormattingEnabled = True
        Me.CbxDataPivotName.Location = New System.Drawing.Point(179, 228)
        Me.CbxDataPivotName.Name = "CbxDataPivotName"
        Me.CbxDataPivotName.Size = New System.Drawing.Size(295, 25)
        Me.CbxDataPivotName.TabIndex = 203
        Me.CbxDataPivotName.TabStop = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(25, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(700, 183)
        Me.Label20.TabIndex = 108
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'FrmChtCreatorFootballWIZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(2038, 1296)
        Me.Controls.Add(Me.PanelStep2_2)
        Me.Controls.Add(Me.PanelStep4)
        Me.Controls.Add(Me.BtnCreate)
        Me.Controls.Add(Me.PanelStep3_1)
        Me.Controls.Add(Me.PanelOutlineBottom)
        Me.Controls.Add(Me.PanelOutlineRight)
        Me.Controls.Add(Me.PanelOutlineTop)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.PanelStep1)
        Me.Controls.Add(Me.PanelStep2_1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChtCreatorFootballWIZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chart wizard"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelCenter.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PboxArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStep1.ResumeLayout(False)
        Me.PanelStep1.PerformLayout()
        Me.PanelStep2_1.ResumeLayout(False)
        Me.PanelStep21_1.ResumeLayout(False)
        Me.PanelStep21_1.PerformLayout()
        Me.PanelStep4.ResumeLayout(False)
        Me.PanelStep4.PerformLayout()
        Me.PanelStep3_1.ResumeLayout(False)
        Me.PanelStep3_1.PerformLayout()
        Me.PanelStep2_2.ResumeLayout(False)
        Me.PanelStep2_2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
