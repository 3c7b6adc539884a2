Partial Class FrmChtCreatorVarianceWaterfall
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtCreatorVarianceWaterfall))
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
        Me.PanelFront = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnArrowFront = New System.Windows.Forms.Button()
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
        Me.BtnFrontAdd1 = New System.Windows.Forms.Button()
        Me.BtnFrontCancel1 = New System.Windows.Forms.Button()
        Me.CheckFront4 = New System.Windows.Forms.CheckBox()
        Me.CheckFront3 = New System.Windows.Forms.CheckBox()
        Me.CheckFront2 = New System.Windows.Forms.CheckBox()
        Me.PanelFrontTop = New System.Windows.Forms.Panel()
        Me.LblTooltip = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LblFront = New System.Windows.Forms.Label()
        Me.PanelBack = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.BtnArrowBack = New System.Windows.Forms.Button()
        Me.BtnBackAdd4 = New System.Windows.Forms.Button()
        Me.BtnBackCancel4 = New System.Windows.Forms.Button()
        Me.BtnBackAdd3 = New System.Windows.Forms.Button()
        Me.BtnBackCancel3 = New System.Windows.Forms.Button()
        Me.BtnBackAdd2 = New System.Windows.Forms.Button()
        Me.BtnBackCancel2 = New System.Windows.Forms.Button()
        Me.BtnBackAdd1 = New System.Windows.Forms.Button()
        Me.BtnBackCancel1 = New System.Windows.Forms.Button()
        Me.CheckBack4 = New System.Windows.Forms.CheckBox()
        Me.CheckBack3 = New System.Windows.Forms.CheckBox()
        Me.CheckBack2 = New System.Windows.Forms.CheckBox()
        Me.CbxBack4 = New System.Windows.Forms.ComboBox()
        Me.PanelBackTop = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LblBack = New System.Windows.Forms.Label()
        Me.LblChartDataBack = New System.Windows.Forms.Label()
        Me.TxtBack1 = New System.Windows.Forms.TextBox()
        Me.TxtBack4 = New System.Windows.Forms.TextBox()
        Me.CbxBack3 = New System.Windows.Forms.ComboBox()
        Me.CbxBack1 = New System.Windows.Forms.ComboBox()
        Me.LblScenariosBack = New System.Windows.Forms.Label()
        Me.TxtBack2 = New System.Windows.Forms.TextBox()
        Me.TxtBack3 = New System.Windows.Forms.TextBox()
        Me.CbxBack2 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelCumTot = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.BtnToLeft = New System.Windows.Forms.Button()
        Me.BtnToRight = New System.Windows.Forms.Button()
        Me.ListBoxRight = New System.Windows.Forms.ListBox()
        Me.ListBoxLeft = New System.Windows.Forms.ListBox()
        Me.CheckCumulativeTotals = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LblChartSettings = New System.Windows.Forms.Label()
        Me.PanelVarType = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.RadioIncreaseBad = New System.Windows.Forms.RadioButton()
        Me.RadioIncreaseGood = New System.Windows.Forms.RadioButton()
        Me.PanelVarTypeTop = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LblVarianceSettings = New System.Windows.Forms.Label()
        Me.PanelDest = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.PanelDestTop = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblDest = New System.Windows.Forms.Label()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.BtnDestAdd = New System.Windows.Forms.Button()
        Me.TxtDest = New System.Windows.Forms.TextBox()
        Me.BtnDestCancel = New System.Windows.Forms.Button()
        Me.PanelFront.SuspendLayout()
        Me.PanelFrontTop.SuspendLayout()
        Me.PanelBack.SuspendLayout()
        Me.PanelBackTop.SuspendLayout()
        Me.PanelCumTot.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelVarType.SuspendLayout()
        Me.PanelVarTypeTop.SuspendLayout()
        Me.PanelDest.SuspendLayout()
        Me.PanelDestTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxFront4
        '
        Me.CbxFront4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront4.FormattingEnabled = True
        Me.CbxFront4.Location = New System.Drawing.Point(175, 144)
        Me.CbxFront4.Name = "CbxFront4"
        Me.CbxFront4.Size = New System.Drawing.Size(87, 25)
        Me.CbxFront4.TabIndex = 61
        Me.CbxFront4.TabStop = False
        '
        'TxtXaxis4
        '
        Me.TxtXaxis4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis4.Location = New System.Drawing.Point(268, 144)
        Me.TxtXaxis4.Name = "TxtXaxis4"
        Me.TxtXaxis4.ReadOnly = True
        Me.TxtXaxis4.Size = New System.Drawing.Size(118, 25)
        Me.TxtXaxis4.TabIndex = 58
        Me.TxtXaxis4.TabStop = False
        '
        'TxtFront4
        '
        Me.TxtFront4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront4.Location = New System.Drawing.Point(30, 144)
        Me.TxtFront4.Name = "TxtFront4"
        Me.TxtFront4.ReadOnly = True
        Me.TxtFront4.Size = New System.Drawing.Size(118, 25)
        Me.TxtFront4.TabIndex = 55
        Me.TxtFront4.TabStop = False
        '
        'CbxFront3
        '
        Me.CbxFront3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront3.FormattingEnabled = True
        Me.CbxFront3.Location = New System.Drawing.Point(175, 115)
        Me.CbxFront3.Name = "CbxFront3"
        Me.CbxFront3.Size = New System.Drawing.Size(87, 25)
        Me.CbxFront3.TabIndex = 54
        Me.CbxFront3.TabStop = False
        '
        'TxtXaxis3
        '
        Me.TxtXaxis3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis3.Location = New System.Drawing.Point(268, 115)
        Me.TxtXaxis3.Name = "TxtXaxis3"
        Me.TxtXaxis3.ReadOnly = True
        Me.TxtXaxis3.Size = New System.Drawing.Size(118, 25)
        Me.TxtXaxis3.TabIndex = 51
        Me.TxtXaxis3.TabStop = False
        '
        'TxtFront3
        '
        Me.TxtFront3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront3.Location = New System.Drawing.Point(30, 115)
        Me.TxtFront3.Name = "TxtFront3"
        Me.TxtFront3.ReadOnly = True
        Me.TxtFront3.Size = New System.Drawing.Size(118, 25)
        Me.TxtFront3.TabIndex = 48
        Me.TxtFront3.TabStop = False
        '
        'CbxFront2
        '
        Me.CbxFront2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront2.FormattingEnabled = True
        Me.CbxFront2.Location = New System.Drawing.Point(175, 86)
        Me.CbxFront2.Name = "CbxFront2"
        Me.CbxFront2.Size = New System.Drawing.Size(87, 25)
        Me.CbxFront2.TabIndex = 47
        Me.CbxFront2.TabStop = False
        '
        'TxtXaxis2
        '
        Me.TxtXaxis2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis2.Location = New System.Drawing.Point(268, 86)
        Me.TxtXaxis2.Name = "TxtXaxis2"
        Me.TxtXaxis2.ReadOnly = True
        Me.TxtXaxis2.Size = New System.Drawing.Size(118, 25)
        Me.TxtXaxis2.TabIndex = 44
        Me.TxtXaxis2.TabStop = False
        '
        'TxtFront2
        '
        Me.TxtFront2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront2.Location = New System.Drawing.Point(30, 86)
        Me.TxtFront2.Name = "TxtFront2"
        Me.TxtFront2.ReadOnly = True
        Me.TxtFront2.Size = New System.Drawing.Size(118, 25)
        Me.TxtFront2.TabIndex = 41
        Me.TxtFront2.TabStop = False
        '
        'LblScenariosFront
        '
        Me.LblScenariosFront.AutoSize = True
        Me.LblScenariosFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenariosFront.Location = New System.Drawing.Point(175, 33)
        Me.LblScenariosFront.Name = "LblScenariosFront"
        Me.LblScenariosFront.Size = New System.Drawing.Size(61, 17)
        Me.LblScenariosFront.TabIndex = 40
        Me.LblScenariosFront.Text = "Scenario:"
        '
        'CbxFront1
        '
        Me.CbxFront1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFront1.FormattingEnabled = True
        Me.CbxFront1.Location = New System.Drawing.Point(175, 57)
        Me.CbxFront1.Name = "CbxFront1"
        Me.CbxFront1.Size = New System.Drawing.Size(87, 25)
        Me.CbxFront1.TabIndex = 39
        Me.CbxFront1.TabStop = False
        '
        'LblXlabelsFront
        '
        Me.LblXlabelsFront.AutoSize = True
        Me.LblXlabelsFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblXlabelsFront.Location = New System.Drawing.Point(268, 33)
        Me.LblXlabelsFront.Name = "LblXlabelsFront"
        Me.LblXlabelsFront.Size = New System.Drawing.Size(102, 17)
        Me.LblXlabelsFront.TabIndex = 38
        Me.LblXlabelsFront.Text = "Category labels:"
        '
        'TxtXaxis1
        '
        Me.TxtXaxis1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtXaxis1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtXaxis1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtXaxis1.Location = New System.Drawing.Point(268, 57)
        Me.TxtXaxis1.Name = "TxtXaxis1"
        Me.TxtXaxis1.ReadOnly = True
        Me.TxtXaxis1.Size = New System.Drawing.Size(118, 25)
        Me.TxtXaxis1.TabIndex = 35
        Me.TxtXaxis1.TabStop = False
        '
        'LblChartDataFront
        '
        Me.LblChartDataFront.AutoSize = True
        Me.LblChartDataFront.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblChartDataFront.Location = New System.Drawing.Point(30, 33)
        Me.LblChartDataFront.Name = "LblChartDataFront"
        Me.LblChartDataFront.Size = New System.Drawing.Size(38, 17)
        Me.LblChartDataFront.TabIndex = 10
        Me.LblChartDataFront.Text = "Data:"
        '
        'TxtFront1
        '
        Me.TxtFront1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront1.Location = New System.Drawing.Point(30, 57)
        Me.TxtFront1.Name = "TxtFront1"
        Me.TxtFront1.ReadOnly = True
        Me.TxtFront1.Size = New System.Drawing.Size(118, 25)
        Me.TxtFront1.TabIndex = 7
        Me.TxtFront1.TabStop = False
        '
        'PanelFront
        '
        Me.PanelFront.Controls.Add(Me.Panel1)
        Me.PanelFront.Controls.Add(Me.BtnArrowFront)
        Me.PanelFront.Controls.Add(Me.BtnAxisAdd4)
        Me.PanelFront.Controls.Add(Me.BtnAxisCancel4)
        Me.PanelFront.Controls.Add(Me.BtnAxisAdd3)
        Me.PanelFront.Controls.Add(Me.BtnAxisCancel3)
        Me.PanelFront.Controls.Add(Me.BtnAxisAdd2)
        Me.PanelFront.Controls.Add(Me.BtnAxisCancel2)
        Me.PanelFront.Controls.Add(Me.BtnAxisAdd1)
        Me.PanelFront.Controls.Add(Me.BtnAxisCancel1)
        Me.PanelFront.Controls.Add(Me.BtnFrontAdd4)
        Me.PanelFront.Controls.Add(Me.BtnFrontCancel4)
        Me.PanelFront.Controls.Add(Me.BtnFrontAdd3)
        Me.PanelFront.Controls.Add(Me.BtnFrontCancel3)
        Me.PanelFront.Controls.Add(Me.BtnFrontAdd2)
        Me.PanelFront.Controls.Add(Me.BtnFrontCancel2)
        Me.PanelFront.Controls.Add(Me.BtnFrontAdd1)
        Me.PanelFront.Controls.Add(Me.BtnFrontCancel1)
        Me.PanelFront.Controls.Add(Me.CheckFront4)
        Me.PanelFront.Controls.Add(Me.CheckFront3)
        Me.PanelFront.Controls.Add(Me.CheckFront2)
        Me.PanelFront.Controls.Add(Me.CbxFront4)
        Me.PanelFront.Controls.Add(Me.PanelFrontTop)
        Me.PanelFront.Controls.Add(Me.LblChartDataFront)
        Me.PanelFront.Controls.Add(Me.TxtFront1)
        Me.PanelFront.Controls.Add(Me.TxtXaxis4)
        Me.PanelFront.Controls.Add(Me.TxtXaxis1)
        Me.PanelFront.Controls.Add(Me.TxtFront4)
        Me.PanelFront.Controls.Add(Me.CbxFront3)
        Me.PanelFront.Controls.Add(Me.LblXlabelsFront)
        Me.PanelFront.Controls.Add(Me.CbxFront1)
        Me.PanelFront.Controls.Add(Me.TxtXaxis3)
        Me.PanelFront.Controls.Add(Me.LblScenariosFront)
        Me.PanelFront.Controls.Add(Me.TxtFront2)
        Me.PanelFront.Controls.Add(Me.TxtFront3)
        Me.PanelFront.Controls.Add(Me.CbxFront2)
        Me.PanelFront.Controls.Add(Me.TxtXaxis2)
        Me.PanelFront.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFront.Location = New System.Drawing.Point(0, 0)
        Me.PanelFront.Name = "PanelFront"
        Me.PanelFront.Size = New System.Drawing.Size(424, 180)
        Me.PanelFront.TabIndex = 16
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(10, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 1)
        Me.Panel1.TabIndex = 106
        '
        'BtnArrowFront
        '
        Me.BtnArrowFront.FlatAppearance.BorderSize = 0
        Me.BtnArrowFront.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnArrowFront.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnArrowFront.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnArrowFront.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnArrowFront.Image = CType(resources.GetObject("BtnArrowFront.Image"), System.Drawing.Image)
        Me.BtnArrowFront.Location = New System.Drawing.Point(9, 32)
        Me.BtnArrowFront.Name = "BtnArrowFront"
        Me.BtnArrowFront.Size = New System.Drawing.Size(16, 16)
        Me.BtnArrowFront.TabIndex = 103
        Me.BtnArrowFront.TabStop = False
        Me.BtnArrowFront.Tag = "q"
        Me.BtnArrowFront.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd4
        '
        Me.BtnAxisAdd4.FlatAppearance.BorderSize = 0
        Me.BtnAxisAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd4.Image = CType(resources.GetObject("BtnAxisAdd4.Image"), System.Drawing.Image)
        Me.BtnAxisAdd4.Location = New System.Drawing.Point(362, 145)
        Me.BtnAxisAdd4.Name = "BtnAxisAdd4"
        Me.BtnAxisAdd4.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisAdd4.TabIndex = 101
        Me.BtnAxisAdd4.TabStop = False
        Me.BtnAxisAdd4.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel4
        '
        Me.BtnAxisCancel4.FlatAppearance.BorderSize = 0
        Me.BtnAxisCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel4.Image = CType(resources.GetObject("BtnAxisCancel4.Image"), System.Drawing.Image)
        Me.BtnAxisCancel4.Location = New System.Drawing.Point(387, 145)
        Me.BtnAxisCancel4.Name = "BtnAxisCancel4"
        Me.BtnAxisCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisCancel4.TabIndex = 100
        Me.BtnAxisCancel4.TabStop = False
        Me.BtnAxisCancel4.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd3
        '
        Me.BtnAxisAdd3.FlatAppearance.BorderSize = 0
        Me.BtnAxisAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd3.Image = CType(resources.GetObject("BtnAxisAdd3.Image"), System.Drawing.Image)
        Me.BtnAxisAdd3.Location = New System.Drawing.Point(362, 116)
        Me.BtnAxisAdd3.Name = "BtnAxisAdd3"
        Me.BtnAxisAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisAdd3.TabIndex = 99
        Me.BtnAxisAdd3.TabStop = False
        Me.BtnAxisAdd3.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel3
        '
        Me.BtnAxisCancel3.FlatAppearance.BorderSize = 0
        Me.BtnAxisCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel3.Image = CType(resources.GetObject("BtnAxisCancel3.Image"), System.Drawing.Image)
        Me.BtnAxisCancel3.Location = New System.Drawing.Point(387, 116)
        Me.BtnAxisCancel3.Name = "BtnAxisCancel3"
        Me.BtnAxisCancel3.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisCancel3.TabIndex = 98
        Me.BtnAxisCancel3.TabStop = False
        Me.BtnAxisCancel3.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd2
        '
        Me.BtnAxisAdd2.FlatAppearance.BorderSize = 0
        Me.BtnAxisAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd2.Image = CType(resources.GetObject("BtnAxisAdd2.Image"), System.Drawing.Image)
        Me.BtnAxisAdd2.Location = New System.Drawing.Point(362, 87)
        Me.BtnAxisAdd2.Name = "BtnAxisAdd2"
        Me.BtnAxisAdd2.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisAdd2.TabIndex = 97
        Me.BtnAxisAdd2.TabStop = False
        Me.BtnAxisAdd2.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel2
        '
        Me.BtnAxisCancel2.FlatAppearance.BorderSize = 0
        Me.BtnAxisCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel2.Image = CType(resources.GetObject("BtnAxisCancel2.Image"), System.Drawing.Image)
        Me.BtnAxisCancel2.Location = New System.Drawing.Point(387, 87)
        Me.BtnAxisCancel2.Name = "BtnAxisCancel2"
        Me.BtnAxisCancel2.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisCancel2.TabIndex = 96
        Me.BtnAxisCancel2.TabStop = False
        Me.BtnAxisCancel2.UseVisualStyleBackColor = True
        '
        'BtnAxisAdd1
        '
        Me.BtnAxisAdd1.FlatAppearance.BorderSize = 0
        Me.BtnAxisAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisAdd1.Image = CType(resources.GetObject("BtnAxisAdd1.Image"), System.Drawing.Image)
        Me.BtnAxisAdd1.Location = New System.Drawing.Point(362, 58)
        Me.BtnAxisAdd1.Name = "BtnAxisAdd1"
        Me.BtnAxisAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisAdd1.TabIndex = 95
        Me.BtnAxisAdd1.TabStop = False
        Me.BtnAxisAdd1.UseVisualStyleBackColor = True
        '
        'BtnAxisCancel1
        '
        Me.BtnAxisCancel1.FlatAppearance.BorderSize = 0
        Me.BtnAxisCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAxisCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAxisCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxisCancel1.Image = CType(resources.GetObject("BtnAxisCancel1.Image"), System.Drawing.Image)
        Me.BtnAxisCancel1.Location = New System.Drawing.Point(387, 58)
        Me.BtnAxisCancel1.Name = "BtnAxisCancel1"
        Me.BtnAxisCancel1.Size = New System.Drawing.Size(23, 23)
        Me.BtnAxisCancel1.TabIndex = 94
        Me.BtnAxisCancel1.TabStop = False
        Me.BtnAxisCancel1.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd4
        '
        Me.BtnFrontAdd4.FlatAppearance.BorderSize = 0
        Me.BtnFrontAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd4.Image = CType(resources.GetObject("BtnFrontAdd4.Image"), System.Drawing.Image)
        Me.BtnFrontAdd4.Location = New System.Drawing.Point(124, 145)
        Me.BtnFrontAdd4.Name = "BtnFrontAdd4"
        Me.BtnFrontAdd4.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd4.TabIndex = 93
        Me.BtnFrontAdd4.TabStop = False
        Me.BtnFrontAdd4.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel4
        '
        Me.BtnFrontCancel4.FlatAppearance.BorderSize = 0
        Me.BtnFrontCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel4.Image = CType(resources.GetObject("BtnFrontCancel4.Image"), System.Drawing.Image)
        Me.BtnFrontCancel4.Location = New System.Drawing.Point(149, 145)
        Me.BtnFrontCancel4.Name = "BtnFrontCancel4"
        Me.BtnFrontCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel4.TabIndex = 92
        Me.BtnFrontCancel4.TabStop = False
        Me.BtnFrontCancel4.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd3
        '
        Me.BtnFrontAdd3.FlatAppearance.BorderSize = 0
        Me.BtnFrontAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd3.Image = CType(resources.GetObject("BtnFrontAdd3.Image"), System.Drawing.Image)
        Me.BtnFrontAdd3.Location = New System.Drawing.Point(124, 116)
        Me.BtnFrontAdd3.Name = "BtnFrontAdd3"
        Me.BtnFrontAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd3.TabIndex = 91
        Me.BtnFrontAdd3.TabStop = False
        Me.BtnFrontAdd3.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel3
        '
        Me.BtnFrontCancel3.FlatAppearance.BorderSize = 0
        Me.BtnFrontCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel3.Image = CType(resources.GetObject("BtnFrontCancel3.Image"), System.Drawing.Image)
        Me.BtnFrontCancel3.Location = New System.Drawing.Point(149, 116)
        Me.BtnFrontCancel3.Name = "BtnFrontCancel3"
        Me.BtnFrontCancel3.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel3.TabIndex = 90
        Me.BtnFrontCancel3.TabStop = False
        Me.BtnFrontCancel3.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd2
        '
        Me.BtnFrontAdd2.FlatAppearance.BorderSize = 0
        Me.BtnFrontAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd2.Image = CType(resources.GetObject("BtnFrontAdd2.Image"), System.Drawing.Image)
        Me.BtnFrontAdd2.Location = New System.Drawing.Point(124, 87)
        Me.BtnFrontAdd2.Name = "BtnFrontAdd2"
        Me.BtnFrontAdd2.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd2.TabIndex = 89
        Me.BtnFrontAdd2.TabStop = False
        Me.BtnFrontAdd2.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel2
        '
        Me.BtnFrontCancel2.FlatAppearance.BorderSize = 0
        Me.BtnFrontCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel2.Image = CType(resources.GetObject("BtnFrontCancel2.Image"), System.Drawing.Image)
        Me.BtnFrontCancel2.Location = New System.Drawing.Point(149, 87)
        Me.BtnFrontCancel2.Name = "BtnFrontCancel2"
        Me.BtnFrontCancel2.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel2.TabIndex = 88
        Me.BtnFrontCancel2.TabStop = False
        Me.BtnFrontCancel2.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd1
        '
        Me.BtnFrontAdd1.FlatAppearance.BorderSize = 0
        Me.BtnFrontAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd1.Image = CType(resources.GetObject("BtnFrontAdd1.Image"), System.Drawing.Image)
        Me.BtnFrontAdd1.Location = New System.Drawing.Point(124, 58)
        Me.BtnFrontAdd1.Name = "BtnFrontAdd1"
        Me.BtnFrontAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd1.TabIndex = 87
        Me.BtnFrontAdd1.TabStop = False
        Me.BtnFrontAdd1.UseVisualStyleBackColor = True
        '
        'BtnFrontCancel1
        '
        Me.BtnFrontCancel1.FlatAppearance.BorderSize = 0
        Me.BtnFrontCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnFrontCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnFrontCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel1.Image = CType(resources.GetObject("BtnFrontCancel1.Image"), System.Drawing.Image)
        Me.BtnFrontCancel1.Location = New System.Drawing.Point(149, 58)
        Me.BtnFrontCancel1.Name = "BtnFrontCancel1"
        Me.BtnFrontCancel1.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel1.TabIndex = 79
        Me.BtnFrontCancel1.TabStop = False
        Me.BtnFrontCancel1.UseVisualStyleBackColor = True
        '
        'CheckFront4
        '
        Me.CheckFront4.AutoSize = True
        Me.CheckFront4.Location = New System.Drawing.Point(9, 149)
        Me.CheckFront4.Name = "CheckFront4"
        Me.CheckFront4.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront4.TabIndex = 68
        Me.CheckFront4.TabStop = False
        Me.CheckFront4.UseVisualStyleBackColor = True
        '
        'CheckFront3
        '
        Me.CheckFront3.AutoSize = True
        Me.CheckFront3.Location = New System.Drawing.Point(9, 120)
        Me.CheckFront3.Name = "CheckFront3"
        Me.CheckFront3.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront3.TabIndex = 67
        Me.CheckFront3.TabStop = False
        Me.CheckFront3.UseVisualStyleBackColor = True
        '
        'CheckFront2
        '
        Me.CheckFront2.AutoSize = True
        Me.CheckFront2.Location = New System.Drawing.Point(9, 91)
        Me.CheckFront2.Name = "CheckFront2"
        Me.CheckFront2.Size = New System.Drawing.Size(15, 14)
        Me.CheckFront2.TabIndex = 66
        Me.CheckFront2.TabStop = False
        Me.CheckFront2.UseVisualStyleBackColor = True
        '
        'PanelFrontTop
        '
        Me.PanelFrontTop.BackColor = System.Drawing.Color.White
        Me.PanelFrontTop.Controls.Add(Me.LblTooltip)
        Me.PanelFrontTop.Controls.Add(Me.Panel7)
        Me.PanelFrontTop.Controls.Add(Me.LblFront)
        Me.PanelFrontTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFrontTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelFrontTop.Name = "PanelFrontTop"
        Me.PanelFrontTop.Size = New System.Drawing.Size(424, 25)
        Me.PanelFrontTop.TabIndex = 0
        '
        'LblTooltip
        '
        Me.LblTooltip.AutoSize = True
        Me.LblTooltip.Location = New System.Drawing.Point(428, -39)
        Me.LblTooltip.Name = "LblTooltip"
        Me.LblTooltip.Size = New System.Drawing.Size(0, 13)
        Me.LblTooltip.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 24)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(424, 1)
        Me.Panel7.TabIndex = 1
        '
        'LblFront
        '
        Me.LblFront.AutoSize = True
        Me.LblFront.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFront.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblFront.Location = New System.Drawing.Point(9, 4)
        Me.LblFront.Name = "LblFront"
        Me.LblFront.Size = New System.Drawing.Size(79, 20)
        Me.LblFront.TabIndex = 0
        Me.LblFront.Text = "Main data"
        '
        'PanelBack
        '
        Me.PanelBack.Controls.Add(Me.Panel8)
        Me.PanelBack.Controls.Add(Me.BtnArrowBack)
        Me.PanelBack.Controls.Add(Me.BtnBackAdd4)
        Me.PanelBack.Controls.Add(Me.BtnBackCancel4)
        Me.PanelBack.Controls.Add(Me.BtnBackAdd3)
        Me.PanelBack.Controls.Add(Me.BtnBackCancel3)
        Me.PanelBack.Controls.Add(Me.BtnBackAdd2)
        Me.PanelBack.Controls.Add(Me.BtnBackCancel2)
        Me.PanelBack.Controls.Add(Me.BtnBackAdd1)
        Me.PanelBack.Controls.Add(Me.BtnBackCancel1)
        Me.PanelBack.Controls.Add(Me.CheckBack4)
        Me.PanelBack.Controls.Add(Me.CheckBack3)
        Me.PanelBack.Controls.Add(Me.CheckBack2)
        Me.PanelBack.Controls.Add(Me.CbxBack4)
        Me.PanelBack.Controls.Add(Me.PanelBackTop)
        Me.PanelBack.Controls.Add(Me.LblChartDataBack)
        Me.PanelBack.Controls.Add(Me.TxtBack1)
        Me.PanelBack.Controls.Add(Me.TxtBack4)
        Me.PanelBack.Controls.Add(Me.CbxBack3)
        Me.PanelBack.Controls.Add(Me.CbxBack1)
        Me.PanelBack.Controls.Add(Me.LblScenariosBack)
        Me.PanelBack.Controls.Add(Me.TxtBack2)
        Me.PanelBack.Controls.Add(Me.TxtBack3)
        Me.PanelBack.Controls.Add(Me.CbxBack2)
        Me.PanelBack.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBack.Location = New System.Drawing.Point(0, 180)
        Me.PanelBack.Name = "PanelBack"
        Me.PanelBack.Size = New System.Drawing.Size(424, 180)
        Me.PanelBack.TabIndex = 17
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel8.Location = New System.Drawing.Point(10, 26)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(400, 1)
        Me.Panel8.TabIndex = 106
        '
        'BtnArrowBack
        '
        Me.BtnArrowBack.FlatAppearance.BorderSize = 0
        Me.BtnArrowBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnArrowBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnArrowBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnArrowBack.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnArrowBack.Image = CType(resources.GetObject("BtnArrowBack.Image"), System.Drawing.Image)
        Me.BtnArrowBack.Location = New System.Drawing.Point(9, 33)
        Me.BtnArrowBack.Name = "BtnArrowBack"
        Me.BtnArrowBack.Size = New System.Drawing.Size(16, 16)
        Me.BtnArrowBack.TabIndex = 102
        Me.BtnArrowBack.TabStop = False
        Me.BtnArrowBack.Tag = "q"
        Me.BtnArrowBack.UseVisualStyleBackColor = True
        '
        'BtnBackAdd4
        '
        Me.BtnBackAdd4.FlatAppearance.BorderSize = 0
        Me.BtnBackAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd4.Image = CType(resources.GetObject("BtnBackAdd4.Image"), System.Drawing.Image)
        Me.BtnBackAdd4.Location = New System.Drawing.Point(124, 146)
        Me.BtnBackAdd4.Name = "BtnBackAdd4"
        Me.BtnBackAdd4.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd4.TabIndex = 101
        Me.BtnBackAdd4.TabStop = False
        Me.BtnBackAdd4.UseVisualStyleBackColor = True
        '
        'BtnBackCancel4
        '
        Me.BtnBackCancel4.FlatAppearance.BorderSize = 0
        Me.BtnBackCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel4.Image = CType(resources.GetObject("BtnBackCancel4.Image"), System.Drawing.Image)
        Me.BtnBackCancel4.Location = New System.Drawing.Point(149, 146)
        Me.BtnBackCancel4.Name = "BtnBackCancel4"
        Me.BtnBackCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackCancel4.TabIndex = 100
        Me.BtnBackCancel4.TabStop = False
        Me.BtnBackCancel4.UseVisualStyleBackColor = True
        '
        'BtnBackAdd3
        '
        Me.BtnBackAdd3.FlatAppearance.BorderSize = 0
        Me.BtnBackAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd3.Image = CType(resources.GetObject("BtnBackAdd3.Image"), System.Drawing.Image)
        Me.BtnBackAdd3.Location = New System.Drawing.Point(124, 117)
        Me.BtnBackAdd3.Name = "BtnBackAdd3"
        Me.BtnBackAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd3.TabIndex = 99
        Me.BtnBackAdd3.TabStop = False
        Me.BtnBackAdd3.UseVisualStyleBackColor = True
        '
        'BtnBackCancel3
        '
        Me.BtnBackCancel3.FlatAppearance.BorderSize = 0
        Me.BtnBackCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel3.Image = CType(resources.GetObject("BtnBackCancel3.Image"), System.Drawing.Image)
        Me.BtnBackCancel3.Location = New System.Drawing.Point(149, 117)
        Me.BtnBackCancel3.Name = "BtnBackCancel3"
        Me.BtnBackCancel3.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackCancel3.TabIndex = 98
        Me.BtnBackCancel3.TabStop = False
        Me.BtnBackCancel3.UseVisualStyleBackColor = True
        '
        'BtnBackAdd2
        '
        Me.BtnBackAdd2.FlatAppearance.BorderSize = 0
        Me.BtnBackAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd2.Image = CType(resources.GetObject("BtnBackAdd2.Image"), System.Drawing.Image)
        Me.BtnBackAdd2.Location = New System.Drawing.Point(124, 88)
        Me.BtnBackAdd2.Name = "BtnBackAdd2"
        Me.BtnBackAdd2.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd2.TabIndex = 97
        Me.BtnBackAdd2.TabStop = False
        Me.BtnBackAdd2.UseVisualStyleBackColor = True
        '
        'BtnBackCancel2
        '
        Me.BtnBackCancel2.FlatAppearance.BorderSize = 0
        Me.BtnBackCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel2.Image = CType(resources.GetObject("BtnBackCancel2.Image"), System.Drawing.Image)
        Me.BtnBackCancel2.Location = New System.Drawing.Point(149, 88)
        Me.BtnBackCancel2.Name = "BtnBackCancel2"
        Me.BtnBackCancel2.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackCancel2.TabIndex = 96
        Me.BtnBackCancel2.TabStop = False
        Me.BtnBackCancel2.UseVisualStyleBackColor = True
        '
        'BtnBackAdd1
        '
        Me.BtnBackAdd1.FlatAppearance.BorderSize = 0
        Me.BtnBackAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd1.Image = CType(resources.GetObject("BtnBackAdd1.Image"), System.Drawing.Image)
        Me.BtnBackAdd1.Location = New System.Drawing.Point(124, 59)
        Me.BtnBackAdd1.Name = "BtnBackAdd1"
        Me.BtnBackAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd1.TabIndex = 95
        Me.BtnBackAdd1.TabStop = False
        Me.BtnBackAdd1.UseVisualStyleBackColor = True
        '
        'BtnBackCancel1
        '
        Me.BtnBackCancel1.FlatAppearance.BorderSize = 0
        Me.BtnBackCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBackCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBackCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel1.Image = CType(resources.GetObject("BtnBackCancel1.Image"), System.Drawing.Image)
        Me.BtnBackCancel1.Location = New System.Drawing.Point(149, 59)
        Me.BtnBackCancel1.Name = "BtnBackCancel1"
        Me.BtnBackCancel1.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackCancel1.TabIndex = 94
        Me.BtnBackCancel1.TabStop = False
        Me.BtnBackCancel1.UseVisualStyleBackColor = True
        '
        'CheckBack4
        '
        Me.CheckBack4.AutoSize = True
        Me.CheckBack4.Location = New System.Drawing.Point(9, 150)
        Me.CheckBack4.Name = "CheckBack4"
        Me.CheckBack4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBack4.TabIndex = 65
        Me.CheckBack4.TabStop = False
        Me.CheckBack4.UseVisualStyleBackColor = True
        '
        'CheckBack3
        '
        Me.CheckBack3.AutoSize = True
        Me.CheckBack3.Location = New System.Drawing.Point(9, 121)
        Me.CheckBack3.Name = "CheckBack3"
        Me.CheckBack3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBack3.TabIndex = 64
        Me.CheckBack3.TabStop = False
        Me.CheckBack3.UseVisualStyleBackColor = True
        '
        'CheckBack2
        '
        Me.CheckBack2.AutoSize = True
        Me.CheckBack2.Location = New System.Drawing.Point(9, 92)
        Me.CheckBack2.Name = "CheckBack2"
        Me.CheckBack2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBack2.TabIndex = 63
        Me.CheckBack2.TabStop = False
        Me.CheckBack2.UseVisualStyleBackColor = True
        '
        'CbxBack4
        '
        Me.CbxBack4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBack4.FormattingEnabled = True
        Me.CbxBack4.Location = New System.Drawing.Point(175, 145)
        Me.CbxBack4.Name = "CbxBack4"
        Me.CbxBack4.Size = New System.Drawing.Size(87, 25)
        Me.CbxBack4.TabIndex = 61
        Me.CbxBack4.TabStop = False
        '
        'PanelBackTop
        '
        Me.PanelBackTop.BackColor = System.Drawing.Color.White
        Me.PanelBackTop.Controls.Add(Me.Panel6)
        Me.PanelBackTop.Controls.Add(Me.LblBack)
        Me.PanelBackTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBackTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelBackTop.Name = "PanelBackTop"
        Me.PanelBackTop.Size = New System.Drawing.Size(424, 25)
        Me.PanelBackTop.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 24)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(424, 1)
        Me.Panel6.TabIndex = 1
        '
        'LblBack
        '
        Me.LblBack.AutoSize = True
        Me.LblBack.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblBack.Location = New System.Drawing.Point(9, 4)
        Me.LblBack.Name = "LblBack"
        Me.LblBack.Size = New System.Drawing.Size(128, 20)
        Me.LblBack.TabIndex = 0
        Me.LblBack.Text = "Comparable data"
        '
        'LblChartDataBack
        '
        Me.LblChartDataBack.AutoSize = True
        Me.LblChartDataBack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblChartDataBack.Location = New System.Drawing.Point(30, 34)
        Me.LblChartDataBack.Name = "LblChartDataBack"
        Me.LblChartDataBack.Size = New System.Drawing.Size(38, 17)
        Me.LblChartDataBack.TabIndex = 10
        Me.LblChartDataBack.Text = "Data:"
        '
        'TxtBack1
        '
        Me.TxtBack1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack1.Location = New System.Drawing.Point(30, 58)
        Me.TxtBack1.Name = "TxtBack1"
        Me.TxtBack1.ReadOnly = True
        Me.TxtBack1.Size = New System.Drawing.Size(118, 25)
        Me.TxtBack1.TabIndex = 7
        Me.TxtBack1.TabStop = False
        '
        'TxtBack4
        '
        Me.TxtBack4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack4.Location = New System.Drawing.Point(30, 145)
        Me.TxtBack4.Name = "TxtBack4"
        Me.TxtBack4.ReadOnly = True
        Me.TxtBack4.Size = New System.Drawing.Size(118, 25)
        Me.TxtBack4.TabIndex = 55
        Me.TxtBack4.TabStop = False
        '
        'CbxBack3
        '
        Me.CbxBack3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBack3.FormattingEnabled = True
        Me.CbxBack3.Location = New System.Drawing.Point(175, 116)
        Me.CbxBack3.Name = "CbxBack3"
        Me.CbxBack3.Size = New System.Drawing.Size(87, 25)
        Me.CbxBack3.TabIndex = 54
        Me.CbxBack3.TabStop = False
        '
        'CbxBack1
        '
        Me.CbxBack1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBack1.FormattingEnabled = True
        Me.CbxBack1.Location = New System.Drawing.Point(175, 58)
        Me.CbxBack1.Name = "CbxBack1"
        Me.CbxBack1.Size = New System.Drawing.Size(87, 25)
        Me.CbxBack1.TabIndex = 39
        Me.CbxBack1.TabStop = False
        '
        'LblScenariosBack
        '
        Me.LblScenariosBack.AutoSize = True
        Me.LblScenariosBack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblScenariosBack.Location = New System.Drawing.Point(175, 34)
        Me.LblScenariosBack.Name = "LblScenariosBack"
        Me.LblScenariosBack.Size = New System.Drawing.Size(61, 17)
        Me.LblScenariosBack.TabIndex = 40
        Me.LblScenariosBack.Text = "Scenario:"
        '
        'TxtBack2
        '
        Me.TxtBack2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack2.Location = New System.Drawing.Point(30, 87)
        Me.TxtBack2.Name = "TxtBack2"
        Me.TxtBack2.ReadOnly = True
        Me.TxtBack2.Size = New System.Drawing.Size(118, 25)
        Me.TxtBack2.TabIndex = 41
        Me.TxtBack2.TabStop = False
        '
        'TxtBack3
        '
        Me.TxtBack3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack3.Location = New System.Drawing.Point(30, 116)
        Me.TxtBack3.Name = "TxtBack3"
        Me.TxtBack3.ReadOnly = True
        Me.TxtBack3.Size = New System.Drawing.Size(118, 25)
        Me.TxtBack3.TabIndex = 48
        Me.TxtBack3.TabStop = False
        '
        'CbxBack2
        '
        Me.CbxBack2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxBack2.FormattingEnabled = True
        Me.CbxBack2.Location = New System.Drawing.Point(175, 87)
        Me.CbxBack2.Name = "CbxBack2"
        Me.CbxBack2.Size = New System.Drawing.Size(87, 25)
        Me.CbxBack2.TabIndex = 47
        Me.CbxBack2.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.OwnerDraw = True
        '
        'PanelCumTot
        '
        Me.PanelCumTot.Controls.Add(Me.Panel9)
        Me.PanelCumTot.Controls.Add(Me.LblDescription)
        Me.PanelCumTot.Controls.Add(Me.BtnToLeft)
        Me.PanelCumTot.Controls.Add(Me.BtnToRight)
        Me.PanelCumTot.Controls.Add(Me.ListBoxRight)
        Me.PanelCumTot.Controls.Add(Me.ListBoxLeft)
        Me.PanelCumTot.Controls.Add(Me.CheckCumulativeTotals)
        Me.PanelCumTot.Controls.Add(Me.Panel4)
        Me.PanelCumTot.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCumTot.Location = New System.Drawing.Point(0, 360)
        Me.PanelCumTot.Name = "PanelCumTot"
        Me.PanelCumTot.Size = New System.Drawing.Size(424, 153)
        Me.PanelCumTot.TabIndex = 101
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel9.Location = New System.Drawing.Point(10, 26)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(400, 1)
        Me.Panel9.TabIndex = 167
        '
        'LblDescription
        '
        Me.LblDescription.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDescription.Location = New System.Drawing.Point(20, 55)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(103, 90)
        Me.LblDescription.TabIndex = 166
        Me.LblDescription.Text = "Which data points should be treated as cumulative totals?"
        Me.LblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnToLeft
        '
        Me.BtnToLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnToLeft.FlatAppearance.BorderSize = 0
        Me.BtnToLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnToLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnToLeft.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnToLeft.ForeColor = System.Drawing.Color.White
        Me.BtnToLeft.Location = New System.Drawing.Point(205, 101)
        Me.BtnToLeft.Name = "BtnToLeft"
        Me.BtnToLeft.Size = New System.Drawing.Size(26, 42)
        Me.BtnToLeft.TabIndex = 165
        Me.BtnToLeft.TabStop = False
        Me.BtnToLeft.Text = "<"
        Me.BtnToLeft.UseVisualStyleBackColor = False
        '
        'BtnToRight
        '
        Me.BtnToRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnToRight.FlatAppearance.BorderSize = 0
        Me.BtnToRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnToRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnToRight.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnToRight.ForeColor = System.Drawing.Color.White
        Me.BtnToRight.Location = New System.Drawing.Point(205, 56)
        Me.BtnToRight.Name = "BtnToRight"
        Me.BtnToRight.Size = New System.Drawing.Size(26, 42)
        Me.BtnToRight.TabIndex = 164
        Me.BtnToRight.TabStop = False
        Me.BtnToRight.Text = ">"
        Me.BtnToRight.UseVisualStyleBackColor = False
        '
        'ListBoxRight
        '
        Me.ListBoxRight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBoxRight.FormattingEnabled = True
        Me.ListBoxRight.ItemHeight = 17
        Me.ListBoxRight.Location = New System.Drawing.Point(235, 55)
        Me.ListBoxRight.Name = "ListBoxRight"
        Me.ListBoxRight.Size = New System.Drawing.Size(66, 89)
        Me.ListBoxRight.TabIndex = 163
        Me.ListBoxRight.TabStop = False
        '
        'ListBoxLeft
        '
        Me.ListBoxLeft.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListBoxLeft.FormattingEnabled = True
        Me.ListBoxLeft.ItemHeight = 17
        Me.ListBoxLeft.Location = New System.Drawing.Point(135, 55)
        Me.ListBoxLeft.Name = "ListBoxLeft"
        Me.ListBoxLeft.Size = New System.Drawing.Size(66, 89)
        Me.ListBoxLeft.TabIndex = 162
        Me.ListBoxLeft.TabStop = False
        '
        'CheckCumulativeTotals
        '
        Me.CheckCumulativeTotals.AutoSize = True
        Me.CheckCumulativeTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckCumulativeTotals.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckCumulativeTotals.Location = New System.Drawing.Point(43, 30)
        Me.CheckCumulativeTotals.Name = "CheckCumulativeTotals"
        Me.CheckCumulativeTotals.Size = New System.Drawing.Size(153, 21)
        Me.CheckCumulativeTotals.TabIndex = 161
        Me.CheckCumulativeTotals.TabStop = False
        Me.CheckCumulativeTotals.Text = "Use cumulative totals?"
        Me.CheckCumulativeTotals.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.LblChartSettings)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(424, 25)
        Me.Panel4.TabIndex = 98
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 24)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(424, 1)
        Me.Panel5.TabIndex = 1
        '
        'LblChartSettings
        '
        Me.LblChartSettings.AutoSize = True
        Me.LblChartSettings.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblChartSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblChartSettings.Location = New System.Drawing.Point(9, 4)
        Me.LblChartSettings.Name = "LblChartSettings"
        Me.LblChartSettings.Size = New System.Drawing.Size(107, 20)
        Me.LblChartSettings.TabIndex = 0
        Me.LblChartSettings.Text = "Chart settings"
        '
        'PanelVarType
        '
        Me.PanelVarType.Controls.Add(Me.Panel10)
        Me.PanelVarType.Controls.Add(Me.RadioIncreaseBad)
        Me.PanelVarType.Controls.Add(Me.RadioIncreaseGood)
        Me.PanelVarType.Controls.Add(Me.PanelVarTypeTop)
        Me.PanelVarType.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVarType.Location = New System.Drawing.Point(0, 513)
        Me.PanelVarType.Name = "PanelVarType"
        Me.PanelVarType.Size = New System.Drawing.Size(424, 64)
        Me.PanelVarType.TabIndex = 102
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel10.Location = New System.Drawing.Point(10, 26)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(400, 1)
        Me.Panel10.TabIndex = 106
        '
        'RadioIncreaseBad
        '
        Me.RadioIncreaseBad.AutoSize = True
        Me.RadioIncreaseBad.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseBad.Location = New System.Drawing.Point(172, 34)
        Me.RadioIncreaseBad.Name = "RadioIncreaseBad"
        Me.RadioIncreaseBad.Size = New System.Drawing.Size(114, 21)
        Me.RadioIncreaseBad.TabIndex = 101
        Me.RadioIncreaseBad.Text = "Increase is bad"
        Me.RadioIncreaseBad.UseVisualStyleBackColor = True
        '
        'RadioIncreaseGood
        '
        Me.RadioIncreaseGood.AutoSize = True
        Me.RadioIncreaseGood.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseGood.Location = New System.Drawing.Point(43, 34)
        Me.RadioIncreaseGood.Name = "RadioIncreaseGood"
        Me.RadioIncreaseGood.Size = New System.Drawing.Size(123, 21)
        Me.RadioIncreaseGood.TabIndex = 100
        Me.RadioIncreaseGood.Text = "Increase is good"
        Me.RadioIncreaseGood.UseVisualStyleBackColor = True
        '
        'PanelVarTypeTop
        '
        Me.PanelVarTypeTop.BackColor = System.Drawing.Color.White
        Me.PanelVarTypeTop.Controls.Add(Me.Panel3)
        Me.PanelVarTypeTop.Controls.Add(Me.LblVarianceSettings)
        Me.PanelVarTypeTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVarTypeTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelVarTypeTop.Name = "PanelVarTypeTop"
        Me.PanelVarTypeTop.Size = New System.Drawing.Size(424, 25)
        Me.PanelVarTypeTop.TabIndex = 99
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(424, 1)
        Me.Panel3.TabIndex = 1
        '
        'LblVarianceSettings
        '
        Me.LblVarianceSettings.AutoSize = True
        Me.LblVarianceSettings.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVarianceSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblVarianceSettings.Location = New System.Drawing.Point(9, 4)
        Me.LblVarianceSettings.Name = "LblVarianceSettings"
        Me.LblVarianceSettings.Size = New System.Drawing.Size(128, 20)
        Me.LblVarianceSettings.TabIndex = 0
        Me.LblVarianceSettings.Text = "Variance settings"
        '
        'PanelDest
        '
        Me.PanelDest.Controls.Add(Me.Panel11)
        Me.PanelDest.Controls.Add(Me.PanelDestTop)
        Me.PanelDest.Controls.Add(Me.BtnCreate)
        Me.PanelDest.Controls.Add(Me.BtnDestAdd)
        Me.PanelDest.Controls.Add(Me.TxtDest)
        Me.PanelDest.Controls.Add(Me.BtnDestCancel)
        Me.PanelDest.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDest.Location = New System.Drawing.Point(0, 577)
        Me.PanelDest.Name = "PanelDest"
        Me.PanelDest.Size = New System.Drawing.Size(424, 78)
        Me.PanelDest.TabIndex = 103
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel11.Location = New System.Drawing.Point(10, 26)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(400, 1)
        Me.Panel11.TabIndex = 106
        '
        'PanelDestTop
        '
        Me.PanelDestTop.BackColor = System.Drawing.Color.White
        Me.PanelDestTop.Controls.Add(Me.Panel2)
        Me.PanelDestTop.Controls.Add(Me.LblDest)
        Me.PanelDestTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDestTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelDestTop.Name = "PanelDestTop"
        Me.PanelDestTop.Size = New System.Drawing.Size(424, 25)
        Me.PanelDestTop.TabIndex = 98
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(424, 1)
        Me.Panel2.TabIndex = 1
        '
        'LblDest
        '
        Me.LblDest.AutoSize = True
        Me.LblDest.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.LblDest.Location = New System.Drawing.Point(9, 4)
        Me.LblDest.Name = "LblDest"
        Me.LblDest.Size = New System.Drawing.Size(90, 20)
        Me.LblDest.TabIndex = 0
        Me.LblDest.Text = "Destination"
        '
        'BtnCreate
        '
        Me.BtnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.BtnCreate.FlatAppearance.BorderSize = 0
        Me.BtnCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.BtnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCreate.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Image = Global.PelreZo.My.Resources.Resources.InterfejsChart
        Me.BtnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.Location = New System.Drawing.Point(290, 34)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(120, 27)
        Me.BtnCreate.TabIndex = 1
        Me.BtnCreate.Text = "      Create chart"
        Me.BtnCreate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreate.UseVisualStyleBackColor = False
        '
        'BtnDestAdd
        '
        Me.BtnDestAdd.FlatAppearance.BorderSize = 0
        Me.BtnDestAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDestAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDestAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), System.Drawing.Image)
        Me.BtnDestAdd.Location = New System.Drawing.Point(124, 38)
        Me.BtnDestAdd.Name = "BtnDestAdd"
        Me.BtnDestAdd.Size = New System.Drawing.Size(23, 23)
        Me.BtnDestAdd.TabIndex = 97
        Me.BtnDestAdd.TabStop = False
        Me.BtnDestAdd.UseVisualStyleBackColor = True
        '
        'TxtDest
        '
        Me.TxtDest.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDest.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtDest.Location = New System.Drawing.Point(30, 37)
        Me.TxtDest.Name = "TxtDest"
        Me.TxtDest.ReadOnly = True
        Me.TxtDest.Size = New System.Drawing.Size(118, 25)
        Me.TxtDest.TabIndex = 11
        Me.TxtDest.TabStop = False
        '
        'BtnDestCancel
        '
        Me.BtnDestCancel.FlatAppearance.BorderSize = 0
        Me.BtnDestCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDestCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDestCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), System.Drawing.Image)
        Me.BtnDestCancel.Location = New System.Drawing.Point(149, 38)
        Me.BtnDestCancel.Name = "BtnDestCancel"
        Me.BtnDestCancel.Size = New System.Drawing.Size(23, 23)
        Me.BtnDestCancel.TabIndex = 96
        Me.BtnDestCancel.TabStop = False
        Me.BtnDestCancel.UseVisualStyleBackColor = True
        '
        'FrmChtCreatorVarianceWaterfall
        '
        Me.AcceptButton = Me.BtnCreate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(424, 653)
        Me.Controls.Add(Me.PanelDest)
        Me.Controls.Add(Me.PanelVarType)
        Me.Controls.Add(Me.PanelCumTot)
        Me.Controls.Add(Me.PanelBack)
        Me.Controls.Add(Me.PanelFront)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChtCreatorVarianceWaterfall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Variance waterfall chart creator"
        Me.PanelFront.ResumeLayout(False)
        Me.PanelFront.PerformLayout()
        Me.PanelFrontTop.ResumeLayout(False)
        Me.PanelFrontTop.PerformLayout()
        Me.PanelBack.ResumeLayout(False)
        Me.PanelBack.PerformLayout()
        Me.PanelBackTop.ResumeLayout(False)
        Me.PanelBackTop.PerformLayout()
        Me.PanelCumTot.ResumeLayout(False)
        Me.PanelCumTot.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelVarType.ResumeLayout(False)
        Me.PanelVarType.PerformLayout()
        Me.PanelVarTypeTop.ResumeLayout(False)
        Me.PanelVarTypeTop.PerformLayout()
        Me.PanelDest.ResumeLayout(False)
        Me.PanelDest.PerformLayout()
        Me.PanelDestTop.ResumeLayout(False)
        Me.PanelDestTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
