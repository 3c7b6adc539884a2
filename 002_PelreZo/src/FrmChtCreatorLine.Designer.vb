Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices

Partial Class FrmChtCreatorLine
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to zmodyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(FrmChtCreatorLine))
        CbxFront4 = New ComboBox()
        TxtXaxis4 = New TextBox()
        TxtFront4 = New TextBox()
        CbxFront3 = New ComboBox()
        TxtXaxis3 = New TextBox()
        TxtFront3 = New TextBox()
        CbxFront2 = New ComboBox()
        TxtXaxis2 = New TextBox()
        TxtFront2 = New TextBox()
        LblScenariosFront = New Label()
        CbxFront1 = New ComboBox()
        LblXlabelsFront = New Label()
        TxtXaxis1 = New TextBox()
        LblChartDataFront = New Label()
        TxtFront1 = New TextBox()
        PanelFront = New Panel()
        Panel1 = New Panel()
        BtnArrowFront = New Button()
        BtnAxisAdd4 = New Button()
        BtnAxisCancel4 = New Button()
        BtnAxisAdd3 = New Button()
        BtnAxisCancel3 = New Button()
        BtnAxisAdd2 = New Button()
        BtnAxisCancel2 = New Button()
        BtnAxisAdd1 = New Button()
        BtnAxisCancel1 = New Button()
        BtnFrontAdd4 = New Button()
        BtnFrontCancel4 = New Button()
        BtnFrontAdd3 = New Button()
        BtnFrontCancel3 = New Button()
        BtnFrontAdd2 = New Button()
        BtnFrontCancel2 = New Button()
        BtnFrontAdd1 = New Button()
        BtnFrontCancel1 = New Button()
        CheckFront4 = New CheckBox()
        CheckFront3 = New CheckBox()
        CheckFront2 = New CheckBox()
        PanelFrontTop = New Panel()
        LblTooltip = New Label()
        Panel7 = New Panel()
        LblFront = New Label()
        PanelBack = New Panel()
        Panel2 = New Panel()
        CheckBack1 = New CheckBox()
        BtnArrowBack = New Button()
        BtnBackAdd4 = New Button()
        BtnBackCancel4 = New Button()
        BtnBackAdd3 = New Button()
        BtnBackCancel3 = New Button()
        BtnBackAdd2 = New Button()
        BtnBackCancel2 = New Button()
        BtnBackAdd1 = New Button()
        BtnBackCancel1 = New Button()
        CheckBack4 = New CheckBox()
        CheckBack3 = New CheckBox()
        CheckBack2 = New CheckBox()
        CbxBack4 = New ComboBox()
        PanelBackTop = New Panel()
        Panel6 = New Panel()
        LblBack = New Label()
        LblChartDataBack = New Label()
        TxtBack1 = New TextBox()
        TxtBack4 = New TextBox()
        CbxBack3 = New ComboBox()
        CbxBack1 = New ComboBox()
        LblScenariosBack = New Label()
        TxtBack2 = New TextBox()
        TxtBack3 = New TextBox()
        CbxBack2 = New ComboBox()
        ToolTip1 = New ToolTip(components)
        PanelSettings = New Panel()
        Panel5 = New Panel()
        PanelSecondMarkers = New Panel()
        RadioBackAll = New RadioButton()
        RadioBackLastPoints = New RadioButton()
        RadioBackLastPoint = New RadioButton()
        PanelFirstMarkers = New Panel()
        RadioFrontAll = New RadioButton()
        RadioFrontLastPoints = New RadioButton()
        RadioFrontLastPoint = New RadioButton()
        CheckSecondMarkers = New CheckBox()
        CheckFirstMarkers = New CheckBox()
        Panel3 = New Panel()
        Panel4 = New Panel()
        LblSettings = New Label()
        PanelDest = New Panel()
        Panel9 = New Panel()
        PanelDestTop = New Panel()
        Panel8 = New Panel()
        LblDest = New Label()
        BtnCreate = New Button()
        BtnDestAdd = New Button()
        TxtDest = New TextBox()
        BtnDestCancel = New Button()
        PanelFront.SuspendLayout()
        PanelFrontTop.SuspendLayout()
        PanelBack.SuspendLayout()
        PanelBackTop.SuspendLayout()
        PanelSettings.SuspendLayout()
        PanelSecondMarkers.SuspendLayout()
        PanelFirstMarkers.SuspendLayout()
        Panel3.SuspendLayout()
        PanelDest.SuspendLayout()
        PanelDestTop.SuspendLayout()
        SuspendLayout()
        ' 
        ' CbxFront4
        ' 
        CbxFront4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFront4.FormattingEnabled = True
        CbxFront4.Location = New Point(175, 144)
        CbxFront4.Name = "CbxFront4"
        CbxFront4.Size = New Size(87, 25)
        CbxFront4.TabIndex = 61
        CbxFront4.TabStop = False
        ' 
        ' TxtXaxis4
        ' 
        TxtXaxis4.BackColor = SystemColors.Window
        TxtXaxis4.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis4.Location = New Point(268, 144)
        TxtXaxis4.Name = "TxtXaxis4"
        TxtXaxis4.ReadOnly = True
        TxtXaxis4.Size = New Size(118, 25)
        TxtXaxis4.TabIndex = 58
        TxtXaxis4.TabStop = False
        ' 
        ' TxtFront4
        ' 
        TxtFront4.BackColor = SystemColors.Window
        TxtFront4.BorderStyle = BorderStyle.FixedSingle
        TxtFront4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtFront4.Location = New Point(30, 144)
        TxtFront4.Name = "TxtFront4"
        TxtFront4.ReadOnly = True
        TxtFront4.Size = New Size(118, 25)
        TxtFront4.TabIndex = 55
        TxtFront4.TabStop = False
        ' 
        ' CbxFront3
        ' 
        CbxFront3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFront3.FormattingEnabled = True
        CbxFront3.Location = New Point(175, 115)
        CbxFront3.Name = "CbxFront3"
        CbxFront3.Size = New Size(87, 25)
        CbxFront3.TabIndex = 54
        CbxFront3.TabStop = False
        ' 
        ' TxtXaxis3
        ' 
        TxtXaxis3.BackColor = SystemColors.Window
        TxtXaxis3.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis3.Location = New Point(268, 115)
        TxtXaxis3.Name = "TxtXaxis3"
        TxtXaxis3.ReadOnly = True
        TxtXaxis3.Size = New Size(118, 25)
        TxtXaxis3.TabIndex = 51
        TxtXaxis3.TabStop = False
        ' 
        ' TxtFront3
        ' 
        TxtFront3.BackColor = SystemColors.Window
        TxtFront3.BorderStyle = BorderStyle.FixedSingle
        TxtFront3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtFront3.Location = New Point(30, 115)
        TxtFront3.Name = "TxtFront3"
        TxtFront3.ReadOnly = True
        TxtFront3.Size = New Size(118, 25)
        TxtFront3.TabIndex = 48
        TxtFront3.TabStop = False
        ' 
        ' CbxFront2
        ' 
        CbxFront2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFront2.FormattingEnabled = True
        CbxFront2.Location = New Point(175, 86)
        CbxFront2.Name = "CbxFront2"
        CbxFront2.Size = New Size(87, 25)
        CbxFront2.TabIndex = 47
        CbxFront2.TabStop = False
        ' 
        ' TxtXaxis2
        ' 
        TxtXaxis2.BackColor = SystemColors.Window
        TxtXaxis2.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis2.Location = New Point(268, 86)
        TxtXaxis2.Name = "TxtXaxis2"
        TxtXaxis2.ReadOnly = True
        TxtXaxis2.Size = New Size(118, 25)
        TxtXaxis2.TabIndex = 44
        TxtXaxis2.TabStop = False
        ' 
        ' TxtFront2
        ' 
        TxtFront2.BackColor = SystemColors.Window
        TxtFront2.BorderStyle = BorderStyle.FixedSingle
        TxtFront2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtFront2.Location = New Point(30, 86)
        TxtFront2.Name = "TxtFront2"
        TxtFront2.ReadOnly = True
        TxtFront2.Size = New Size(118, 25)
        TxtFront2.TabIndex = 41
        TxtFront2.TabStop = False
        ' 
        ' LblScenariosFront
        ' 
        LblScenariosFront.AutoSize = True
        LblScenariosFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblScenariosFront.Location = New Point(175, 33)
        LblScenariosFront.Name = "LblScenariosFront"
        LblScenariosFront.Size = New Size(61, 17)
        LblScenariosFront.TabIndex = 40
        LblScenariosFront.Text = "Scenario:"
        ' 
        ' CbxFront1
        ' 
        CbxFront1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFront1.FormattingEnabled = True
        CbxFront1.Location = New Point(175, 57)
        CbxFront1.Name = "CbxFront1"
        CbxFront1.Size = New Size(87, 25)
        CbxFront1.TabIndex = 39
        CbxFront1.TabStop = False
        ' 
        ' LblXlabelsFront
        ' 
        LblXlabelsFront.AutoSize = True
        LblXlabelsFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblXlabelsFront.Location = New Point(269, 33)
        LblXlabelsFront.Name = "LblXlabelsFront"
        LblXlabelsFront.Size = New Size(102, 17)
        LblXlabelsFront.TabIndex = 38
        LblXlabelsFront.Text = "Category labels:"
        ' 
        ' TxtXaxis1
        ' 
        TxtXaxis1.BackColor = SystemColors.Window
        TxtXaxis1.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis1.Location = New Point(268, 57)
        TxtXaxis1.Name = "TxtXaxis1"
        TxtXaxis1.ReadOnly = True
        TxtXaxis1.Size = New Size(118, 25)
        TxtXaxis1.TabIndex = 35
        TxtXaxis1.TabStop = False
        ' 
        ' LblChartDataFront
        ' 
        LblChartDataFront.AutoSize = True
        LblChartDataFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblChartDataFront.Location = New Point(30, 33)
        LblChartDataFront.Name = "LblChartDataFront"
        LblChartDataFront.Size = New Size(38, 17)
        LblChartDataFront.TabIndex = 10
        LblChartDataFront.Text = "Data:"
        ' 
        ' TxtFront1
        ' 
        TxtFront1.BackColor = SystemColors.Window
        TxtFront1.BorderStyle = BorderStyle.FixedSingle
        TxtFront1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtFront1.Location = New Point(30, 57)
        TxtFront1.Name = "TxtFront1"
        TxtFront1.ReadOnly = True
        TxtFront1.Size = New Size(118, 25)
        TxtFront1.TabIndex = 7
        TxtFront1.TabStop = False
        ' 
        ' PanelFront
        ' 
        PanelFront.Controls.Add(Panel1)
        PanelFront.Controls.Add(BtnArrowFront)
        PanelFront.Controls.Add(BtnAxisAdd4)
        PanelFront.Controls.Add(BtnAxisCancel4)
        PanelFront.Controls.Add(BtnAxisAdd3)
        PanelFront.Controls.Add(BtnAxisCancel3)
        PanelFront.Controls.Add(BtnAxisAdd2)
        PanelFront.Controls.Add(BtnAxisCancel2)
        PanelFront.Controls.Add(BtnAxisAdd1)
        PanelFront.Controls.Add(BtnAxisCancel1)
        PanelFront.Controls.Add(BtnFrontAdd4)
        PanelFront.Controls.Add(BtnFrontCancel4)
        PanelFront.Controls.Add(BtnFrontAdd3)
        PanelFront.Controls.Add(BtnFrontCancel3)
        PanelFront.Controls.Add(BtnFrontAdd2)
        PanelFront.Controls.Add(BtnFrontCancel2)
        PanelFront.Controls.Add(BtnFrontAdd1)
        PanelFront.Controls.Add(BtnFrontCancel1)
        PanelFront.Controls.Add(CheckFront4)
        PanelFront.Controls.Add(CheckFront3)
        PanelFront.Controls.Add(CheckFront2)
        PanelFront.Controls.Add(CbxFront4)
        PanelFront.Controls.Add(PanelFrontTop)
        PanelFront.Controls.Add(LblChartDataFront)
        PanelFront.Controls.Add(TxtFront1)
        PanelFront.Controls.Add(TxtXaxis4)
        PanelFront.Controls.Add(TxtXaxis1)
        PanelFront.Controls.Add(TxtFront4)
        PanelFront.Controls.Add(CbxFront3)
        PanelFront.Controls.Add(LblXlabelsFront)
        PanelFront.Controls.Add(CbxFront1)
        PanelFront.Controls.Add(TxtXaxis3)
        PanelFront.Controls.Add(LblScenariosFront)
        PanelFront.Controls.Add(TxtFront2)
        PanelFront.Controls.Add(TxtFront3)
        PanelFront.Controls.Add(CbxFront2)
        PanelFront.Controls.Add(TxtXaxis2)
        PanelFront.Dock = DockStyle.Top
        PanelFront.Location = New Point(0, 0)
        PanelFront.Name = "PanelFront"
        PanelFront.Size = New Size(424, 180)
        PanelFront.TabIndex = 16
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        Panel1.Location = New Point(10, 25)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(400, 1)
        Panel1.TabIndex = 106
        ' 
        ' BtnArrowFront
        ' 
        BtnArrowFront.FlatAppearance.BorderSize = 0
        BtnArrowFront.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnArrowFront.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnArrowFront.FlatStyle = FlatStyle.Flat
        BtnArrowFront.Font = New Font("Wingdings 3", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(2))
        BtnArrowFront.Image = CType(resources.GetObject("BtnArrowFront.Image"), Image)
        BtnArrowFront.Location = New Point(9, 33)
        BtnArrowFront.Name = "BtnArrowFront"
        BtnArrowFront.Size = New Size(16, 16)
        BtnArrowFront.TabIndex = 103
        BtnArrowFront.TabStop = False
        BtnArrowFront.Tag = "q"
        BtnArrowFront.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd4
        ' 
        BtnAxisAdd4.FlatAppearance.BorderSize = 0
        BtnAxisAdd4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisAdd4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisAdd4.FlatStyle = FlatStyle.Flat
        BtnAxisAdd4.Image = CType(resources.GetObject("BtnAxisAdd4.Image"), Image)
        BtnAxisAdd4.Location = New Point(362, 145)
        BtnAxisAdd4.Name = "BtnAxisAdd4"
        BtnAxisAdd4.Size = New Size(23, 23)
        BtnAxisAdd4.TabIndex = 101
        BtnAxisAdd4.TabStop = False
        BtnAxisAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel4
        ' 
        BtnAxisCancel4.FlatAppearance.BorderSize = 0
        BtnAxisCancel4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisCancel4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisCancel4.FlatStyle = FlatStyle.Flat
        BtnAxisCancel4.Image = CType(resources.GetObject("BtnAxisCancel4.Image"), Image)
        BtnAxisCancel4.Location = New Point(387, 145)
        BtnAxisCancel4.Name = "BtnAxisCancel4"
        BtnAxisCancel4.Size = New Size(23, 23)
        BtnAxisCancel4.TabIndex = 100
        BtnAxisCancel4.TabStop = False
        BtnAxisCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd3
        ' 
        BtnAxisAdd3.FlatAppearance.BorderSize = 0
        BtnAxisAdd3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisAdd3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisAdd3.FlatStyle = FlatStyle.Flat
        BtnAxisAdd3.Image = CType(resources.GetObject("BtnAxisAdd3.Image"), Image)
        BtnAxisAdd3.Location = New Point(362, 116)
        BtnAxisAdd3.Name = "BtnAxisAdd3"
        BtnAxisAdd3.Size = New Size(23, 23)
        BtnAxisAdd3.TabIndex = 99
        BtnAxisAdd3.TabStop = False
        BtnAxisAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel3
        ' 
        BtnAxisCancel3.FlatAppearance.BorderSize = 0
        BtnAxisCancel3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisCancel3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisCancel3.FlatStyle = FlatStyle.Flat
        BtnAxisCancel3.Image = CType(resources.GetObject("BtnAxisCancel3.Image"), Image)
        BtnAxisCancel3.Location = New Point(387, 116)
        BtnAxisCancel3.Name = "BtnAxisCancel3"
        BtnAxisCancel3.Size = New Size(23, 23)
        BtnAxisCancel3.TabIndex = 98
        BtnAxisCancel3.TabStop = False
        BtnAxisCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd2
        ' 
        BtnAxisAdd2.FlatAppearance.BorderSize = 0
        BtnAxisAdd2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisAdd2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisAdd2.FlatStyle = FlatStyle.Flat
        BtnAxisAdd2.Image = CType(resources.GetObject("BtnAxisAdd2.Image"), Image)
        BtnAxisAdd2.Location = New Point(362, 87)
        BtnAxisAdd2.Name = "BtnAxisAdd2"
        BtnAxisAdd2.Size = New Size(23, 23)
        BtnAxisAdd2.TabIndex = 97
        BtnAxisAdd2.TabStop = False
        BtnAxisAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel2
        ' 
        BtnAxisCancel2.FlatAppearance.BorderSize = 0
        BtnAxisCancel2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisCancel2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisCancel2.FlatStyle = FlatStyle.Flat
        BtnAxisCancel2.Image = CType(resources.GetObject("BtnAxisCancel2.Image"), Image)
        BtnAxisCancel2.Location = New Point(387, 87)
        BtnAxisCancel2.Name = "BtnAxisCancel2"
        BtnAxisCancel2.Size = New Size(23, 23)
        BtnAxisCancel2.TabIndex = 96
        BtnAxisCancel2.TabStop = False
        BtnAxisCancel2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd1
        ' 
        BtnAxisAdd1.FlatAppearance.BorderSize = 0
        BtnAxisAdd1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisAdd1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisAdd1.FlatStyle = FlatStyle.Flat
        BtnAxisAdd1.Image = CType(resources.GetObject("BtnAxisAdd1.Image"), Image)
        BtnAxisAdd1.Location = New Point(362, 58)
        BtnAxisAdd1.Name = "BtnAxisAdd1"
        BtnAxisAdd1.Size = New Size(23, 23)
        BtnAxisAdd1.TabIndex = 95
        BtnAxisAdd1.TabStop = False
        BtnAxisAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel1
        ' 
        BtnAxisCancel1.FlatAppearance.BorderSize = 0
        BtnAxisCancel1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnAxisCancel1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnAxisCancel1.FlatStyle = FlatStyle.Flat
        BtnAxisCancel1.Image = CType(resources.GetObject("BtnAxisCancel1.Image"), Image)
        BtnAxisCancel1.Location = New Point(387, 58)
        BtnAxisCancel1.Name = "BtnAxisCancel1"
        BtnAxisCancel1.Size = New Size(23, 23)
        BtnAxisCancel1.TabIndex = 94
        BtnAxisCancel1.TabStop = False
        BtnAxisCancel1.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd4
        ' 
        BtnFrontAdd4.FlatAppearance.BorderSize = 0
        BtnFrontAdd4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontAdd4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontAdd4.FlatStyle = FlatStyle.Flat
        BtnFrontAdd4.Image = CType(resources.GetObject("BtnFrontAdd4.Image"), Image)
        BtnFrontAdd4.Location = New Point(124, 145)
        BtnFrontAdd4.Name = "BtnFrontAdd4"
        BtnFrontAdd4.Size = New Size(23, 23)
        BtnFrontAdd4.TabIndex = 93
        BtnFrontAdd4.TabStop = False
        BtnFrontAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel4
        ' 
        BtnFrontCancel4.FlatAppearance.BorderSize = 0
        BtnFrontCancel4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontCancel4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontCancel4.FlatStyle = FlatStyle.Flat
        BtnFrontCancel4.Image = CType(resources.GetObject("BtnFrontCancel4.Image"), Image)
        BtnFrontCancel4.Location = New Point(149, 145)
        BtnFrontCancel4.Name = "BtnFrontCancel4"
        BtnFrontCancel4.Size = New Size(23, 23)
        BtnFrontCancel4.TabIndex = 92
        BtnFrontCancel4.TabStop = False
        BtnFrontCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd3
        ' 
        BtnFrontAdd3.FlatAppearance.BorderSize = 0
        BtnFrontAdd3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontAdd3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontAdd3.FlatStyle = FlatStyle.Flat
        BtnFrontAdd3.Image = CType(resources.GetObject("BtnFrontAdd3.Image"), Image)
        BtnFrontAdd3.Location = New Point(124, 116)
        BtnFrontAdd3.Name = "BtnFrontAdd3"
        BtnFrontAdd3.Size = New Size(23, 23)
        BtnFrontAdd3.TabIndex = 91
        BtnFrontAdd3.TabStop = False
        BtnFrontAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel3
        ' 
        BtnFrontCancel3.FlatAppearance.BorderSize = 0
        BtnFrontCancel3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontCancel3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontCancel3.FlatStyle = FlatStyle.Flat
        BtnFrontCancel3.Image = CType(resources.GetObject("BtnFrontCancel3.Image"), Image)
        BtnFrontCancel3.Location = New Point(149, 116)
        BtnFrontCancel3.Name = "BtnFrontCancel3"
        BtnFrontCancel3.Size = New Size(23, 23)
        BtnFrontCancel3.TabIndex = 90
        BtnFrontCancel3.TabStop = False
        BtnFrontCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd2
        ' 
        BtnFrontAdd2.FlatAppearance.BorderSize = 0
        BtnFrontAdd2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontAdd2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontAdd2.FlatStyle = FlatStyle.Flat
        BtnFrontAdd2.Image = CType(resources.GetObject("BtnFrontAdd2.Image"), Image)
        BtnFrontAdd2.Location = New Point(124, 87)
        BtnFrontAdd2.Name = "BtnFrontAdd2"
        BtnFrontAdd2.Size = New Size(23, 23)
        BtnFrontAdd2.TabIndex = 89
        BtnFrontAdd2.TabStop = False
        BtnFrontAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel2
        ' 
        BtnFrontCancel2.FlatAppearance.BorderSize = 0
        BtnFrontCancel2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontCancel2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontCancel2.FlatStyle = FlatStyle.Flat
        BtnFrontCancel2.Image = CType(resources.GetObject("BtnFrontCancel2.Image"), Image)
        BtnFrontCancel2.Location = New Point(149, 87)
        BtnFrontCancel2.Name = "BtnFrontCancel2"
        BtnFrontCancel2.Size = New Size(23, 23)
        BtnFrontCancel2.TabIndex = 88
        BtnFrontCancel2.TabStop = False
        BtnFrontCancel2.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd1
        ' 
        BtnFrontAdd1.FlatAppearance.BorderSize = 0
        BtnFrontAdd1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontAdd1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontAdd1.FlatStyle = FlatStyle.Flat
        BtnFrontAdd1.Image = CType(resources.GetObject("BtnFrontAdd1.Image"), Image)
        BtnFrontAdd1.Location = New Point(124, 58)
        BtnFrontAdd1.Name = "BtnFrontAdd1"
        BtnFrontAdd1.Size = New Size(23, 23)
        BtnFrontAdd1.TabIndex = 87
        BtnFrontAdd1.TabStop = False
        BtnFrontAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel1
        ' 
        BtnFrontCancel1.FlatAppearance.BorderSize = 0
        BtnFrontCancel1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnFrontCancel1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnFrontCancel1.FlatStyle = FlatStyle.Flat
        BtnFrontCancel1.Image = CType(resources.GetObject("BtnFrontCancel1.Image"), Image)
        BtnFrontCancel1.Location = New Point(149, 58)
        BtnFrontCancel1.Name = "BtnFrontCancel1"
        BtnFrontCancel1.Size = New Size(23, 23)
        BtnFrontCancel1.TabIndex = 79
        BtnFrontCancel1.TabStop = False
        BtnFrontCancel1.UseVisualStyleBackColor = True
        ' 
        ' CheckFront4
        ' 
        CheckFront4.AutoSize = True
        CheckFront4.Location = New Point(9, 149)
        CheckFront4.Name = "CheckFront4"
        CheckFront4.Size = New Size(15, 14)
        CheckFront4.TabIndex = 68
        CheckFront4.TabStop = False
        CheckFront4.UseVisualStyleBackColor = True
        ' 
        ' CheckFront3
        ' 
        CheckFront3.AutoSize = True
        CheckFront3.Location = New Point(9, 120)
        CheckFront3.Name = "CheckFront3"
        CheckFront3.Size = New Size(15, 14)
        CheckFront3.TabIndex = 67
        CheckFront3.TabStop = False
        CheckFront3.UseVisualStyleBackColor = True
        ' 
        ' CheckFront2
        ' 
        CheckFront2.AutoSize = True
        CheckFront2.Location = New Point(9, 91)
        CheckFront2.Name = "CheckFront2"
        CheckFront2.Size = New Size(15, 14)
        CheckFront2.TabIndex = 66
        CheckFront2.TabStop = False
        CheckFront2.UseVisualStyleBackColor = True
        ' 
        ' PanelFrontTop
        ' 
        PanelFrontTop.BackColor = Color.White
        PanelFrontTop.Controls.Add(LblTooltip)
        PanelFrontTop.Controls.Add(Panel7)
        PanelFrontTop.Controls.Add(LblFront)
        PanelFrontTop.Dock = DockStyle.Top
        PanelFrontTop.Location = New Point(0, 0)
        PanelFrontTop.Name = "PanelFrontTop"
        PanelFrontTop.Size = New Size(424, 25)
        PanelFrontTop.TabIndex = 0
        ' 
        ' LblTooltip
        ' 
        LblTooltip.AutoSize = True
        LblTooltip.Location = New Point(428, -39)
        LblTooltip.Name = "LblTooltip"
        LblTooltip.Size = New Size(0, 13)
        LblTooltip.TabIndex = 5
        ' 
        ' Panel7
        ' 
        Panel7.Dock = DockStyle.Bottom
        Panel7.Location = New Point(0, 24)
        Panel7.Name = "Panel7"
        Panel7.Size = New Size(424, 1)
        Panel7.TabIndex = 1
        ' 
        ' LblFront
        ' 
        LblFront.AutoSize = True
        LblFront.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LblFront.ForeColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        LblFront.Location = New Point(9, 4)
        LblFront.Name = "LblFront"
        LblFront.Size = New Size(69, 20)
        LblFront.TabIndex = 0
        LblFront.Text = "First line"
        ' 
        ' PanelBack
        ' 
        PanelBack.Controls.Add(Panel2)
        PanelBack.Controls.Add(CheckBack1)
        PanelBack.Controls.Add(BtnArrowBack)
        PanelBack.Controls.Add(BtnBackAdd4)
        PanelBack.Controls.Add(BtnBackCancel4)
        PanelBack.Controls.Add(BtnBackAdd3)
        PanelBack.Controls.Add(BtnBackCancel3)
        PanelBack.Controls.Add(BtnBackAdd2)
        PanelBack.Controls.Add(BtnBackCancel2)
        PanelBack.Controls.Add(BtnBackAdd1)
        PanelBack.Controls.Add(BtnBackCancel1)
        PanelBack.Controls.Add(CheckBack4)
        PanelBack.Controls.Add(CheckBack3)
        PanelBack.Controls.Add(CheckBack2)
        PanelBack.Controls.Add(CbxBack4)
        PanelBack.Controls.Add(PanelBackTop)
        PanelBack.Controls.Add(LblChartDataBack)
        PanelBack.Controls.Add(TxtBack1)
        PanelBack.Controls.Add(TxtBack4)
        PanelBack.Controls.Add(CbxBack3)
        PanelBack.Controls.Add(CbxBack1)
        PanelBack.Controls.Add(LblScenariosBack)
        PanelBack.Controls.Add(TxtBack2)
        PanelBack.Controls.Add(TxtBack3)
        PanelBack.Controls.Add(CbxBack2)
        PanelBack.Dock = DockStyle.Top
        PanelBack.Location = New Point(0, 180)
        PanelBack.Name = "PanelBack"
        PanelBack.Size = New Size(424, 180)
        PanelBack.TabIndex = 17
        ' 
        ' Panel2
        ' 
        Panel2.BackColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        Panel2.Location = New Point(10, 25)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(400, 1)
        Panel2.TabIndex = 107
        ' 
        ' CheckBack1
        ' 
        CheckBack1.AutoSize = True
        CheckBack1.Location = New Point(9, 63)
        CheckBack1.Name = "CheckBack1"
        CheckBack1.Size = New Size(15, 14)
        CheckBack1.TabIndex = 103
        CheckBack1.TabStop = False
        CheckBack1.UseVisualStyleBackColor = True
        ' 
        ' BtnArrowBack
        ' 
        BtnArrowBack.FlatAppearance.BorderSize = 0
        BtnArrowBack.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnArrowBack.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnArrowBack.FlatStyle = FlatStyle.Flat
        BtnArrowBack.Font = New Font("Wingdings 3", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(2))
        BtnArrowBack.Image = CType(resources.GetObject("BtnArrowBack.Image"), Image)
        BtnArrowBack.Location = New Point(9, 33)
        BtnArrowBack.Name = "BtnArrowBack"
        BtnArrowBack.Size = New Size(16, 16)
        BtnArrowBack.TabIndex = 102
        BtnArrowBack.TabStop = False
        BtnArrowBack.Tag = "q"
        BtnArrowBack.UseVisualStyleBackColor = True
        ' 
        ' BtnBackAdd4
        ' 
        BtnBackAdd4.FlatAppearance.BorderSize = 0
        BtnBackAdd4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackAdd4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackAdd4.FlatStyle = FlatStyle.Flat
        BtnBackAdd4.Image = CType(resources.GetObject("BtnBackAdd4.Image"), Image)
        BtnBackAdd4.Location = New Point(124, 146)
        BtnBackAdd4.Name = "BtnBackAdd4"
        BtnBackAdd4.Size = New Size(23, 23)
        BtnBackAdd4.TabIndex = 101
        BtnBackAdd4.TabStop = False
        BtnBackAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnBackCancel4
        ' 
        BtnBackCancel4.FlatAppearance.BorderSize = 0
        BtnBackCancel4.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackCancel4.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackCancel4.FlatStyle = FlatStyle.Flat
        BtnBackCancel4.Image = CType(resources.GetObject("BtnBackCancel4.Image"), Image)
        BtnBackCancel4.Location = New Point(149, 146)
        BtnBackCancel4.Name = "BtnBackCancel4"
        BtnBackCancel4.Size = New Size(23, 23)
        BtnBackCancel4.TabIndex = 100
        BtnBackCancel4.TabStop = False
        BtnBackCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnBackAdd3
        ' 
        BtnBackAdd3.FlatAppearance.BorderSize = 0
        BtnBackAdd3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackAdd3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackAdd3.FlatStyle = FlatStyle.Flat
        BtnBackAdd3.Image = CType(resources.GetObject("BtnBackAdd3.Image"), Image)
        BtnBackAdd3.Location = New Point(124, 117)
        BtnBackAdd3.Name = "BtnBackAdd3"
        BtnBackAdd3.Size = New Size(23, 23)
        BtnBackAdd3.TabIndex = 99
        BtnBackAdd3.TabStop = False
        BtnBackAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnBackCancel3
        ' 
        BtnBackCancel3.FlatAppearance.BorderSize = 0
        BtnBackCancel3.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackCancel3.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackCancel3.FlatStyle = FlatStyle.Flat
        BtnBackCancel3.Image = CType(resources.GetObject("BtnBackCancel3.Image"), Image)
        BtnBackCancel3.Location = New Point(149, 117)
        BtnBackCancel3.Name = "BtnBackCancel3"
        BtnBackCancel3.Size = New Size(23, 23)
        BtnBackCancel3.TabIndex = 98
        BtnBackCancel3.TabStop = False
        BtnBackCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnBackAdd2
        ' 
        BtnBackAdd2.FlatAppearance.BorderSize = 0
        BtnBackAdd2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackAdd2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackAdd2.FlatStyle = FlatStyle.Flat
        BtnBackAdd2.Image = CType(resources.GetObject("BtnBackAdd2.Image"), Image)
        BtnBackAdd2.Location = New Point(124, 88)
        BtnBackAdd2.Name = "BtnBackAdd2"
        BtnBackAdd2.Size = New Size(23, 23)
        BtnBackAdd2.TabIndex = 97
        BtnBackAdd2.TabStop = False
        BtnBackAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnBackCancel2
        ' 
        BtnBackCancel2.FlatAppearance.BorderSize = 0
        BtnBackCancel2.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackCancel2.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackCancel2.FlatStyle = FlatStyle.Flat
        BtnBackCancel2.Image = CType(resources.GetObject("BtnBackCancel2.Image"), Image)
        BtnBackCancel2.Location = New Point(149, 88)
        BtnBackCancel2.Name = "BtnBackCancel2"
        BtnBackCancel2.Size = New Size(23, 23)
        BtnBackCancel2.TabIndex = 96
        BtnBackCancel2.TabStop = False
        BtnBackCancel2.UseVisualStyleBackColor = True
        ' 
        ' BtnBackAdd1
        ' 
        BtnBackAdd1.FlatAppearance.BorderSize = 0
        BtnBackAdd1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackAdd1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackAdd1.FlatStyle = FlatStyle.Flat
        BtnBackAdd1.Image = CType(resources.GetObject("BtnBackAdd1.Image"), Image)
        BtnBackAdd1.Location = New Point(124, 59)
        BtnBackAdd1.Name = "BtnBackAdd1"
        BtnBackAdd1.Size = New Size(23, 23)
        BtnBackAdd1.TabIndex = 95
        BtnBackAdd1.TabStop = False
        BtnBackAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnBackCancel1
        ' 
        BtnBackCancel1.FlatAppearance.BorderSize = 0
        BtnBackCancel1.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnBackCancel1.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnBackCancel1.FlatStyle = FlatStyle.Flat
        BtnBackCancel1.Image = CType(resources.GetObject("BtnBackCancel1.Image"), Image)
        BtnBackCancel1.Location = New Point(149, 59)
        BtnBackCancel1.Name = "BtnBackCancel1"
        BtnBackCancel1.Size = New Size(23, 23)
        BtnBackCancel1.TabIndex = 94
        BtnBackCancel1.TabStop = False
        BtnBackCancel1.UseVisualStyleBackColor = True
        ' 
        ' CheckBack4
        ' 
        CheckBack4.AutoSize = True
        CheckBack4.Location = New Point(9, 150)
        CheckBack4.Name = "CheckBack4"
        CheckBack4.Size = New Size(15, 14)
        CheckBack4.TabIndex = 65
        CheckBack4.TabStop = False
        CheckBack4.UseVisualStyleBackColor = True
        ' 
        ' CheckBack3
        ' 
        CheckBack3.AutoSize = True
        CheckBack3.Location = New Point(9, 121)
        CheckBack3.Name = "CheckBack3"
        CheckBack3.Size = New Size(15, 14)
        CheckBack3.TabIndex = 64
        CheckBack3.TabStop = False
        CheckBack3.UseVisualStyleBackColor = True
        ' 
        ' CheckBack2
        ' 
        CheckBack2.AutoSize = True
        CheckBack2.Location = New Point(9, 92)
        CheckBack2.Name = "CheckBack2"
        CheckBack2.Size = New Size(15, 14)
        CheckBack2.TabIndex = 63
        CheckBack2.TabStop = False
        CheckBack2.UseVisualStyleBackColor = True
        ' 
        ' CbxBack4
        ' 
        CbxBack4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxBack4.FormattingEnabled = True
        CbxBack4.Location = New Point(175, 145)
        CbxBack4.Name = "CbxBack4"
        CbxBack4.Size = New Size(87, 25)
        CbxBack4.TabIndex = 61
        CbxBack4.TabStop = False
        ' 
        ' PanelBackTop
        ' 
        PanelBackTop.BackColor = Color.White
        PanelBackTop.Controls.Add(Panel6)
        PanelBackTop.Controls.Add(LblBack)
        PanelBackTop.Dock = DockStyle.Top
        PanelBackTop.Location = New Point(0, 0)
        PanelBackTop.Name = "PanelBackTop"
        PanelBackTop.Size = New Size(424, 25)
        PanelBackTop.TabIndex = 0
        ' 
        ' Panel6
        ' 
        Panel6.Dock = DockStyle.Bottom
        Panel6.Location = New Point(0, 24)
        Panel6.Name = "Panel6"
        Panel6.Size = New Size(424, 1)
        Panel6.TabIndex = 1
        ' 
        ' LblBack
        ' 
        LblBack.AutoSize = True
        LblBack.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LblBack.ForeColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        LblBack.Location = New Point(9, 4)
        LblBack.Name = "LblBack"
        LblBack.Size = New Size(88, 20)
        LblBack.TabIndex = 0
        LblBack.Text = "Second line"
        ' 
        ' LblChartDataBack
        ' 
        LblChartDataBack.AutoSize = True
        LblChartDataBack.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblChartDataBack.Location = New Point(30, 34)
        LblChartDataBack.Name = "LblChartDataBack"
        LblChartDataBack.Size = New Size(38, 17)
        LblChartDataBack.TabIndex = 10
        LblChartDataBack.Text = "Data:"
        ' 
        ' TxtBack1
        ' 
        TxtBack1.BackColor = SystemColors.Window
        TxtBack1.BorderStyle = BorderStyle.FixedSingle
        TxtBack1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtBack1.Location = New Point(30, 58)
        TxtBack1.Name = "TxtBack1"
        TxtBack1.ReadOnly = True
        TxtBack1.Size = New Size(118, 25)
        TxtBack1.TabIndex = 7
        TxtBack1.TabStop = False
        ' 
        ' TxtBack4
        ' 
        TxtBack4.BackColor = SystemColors.Window
        TxtBack4.BorderStyle = BorderStyle.FixedSingle
        TxtBack4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtBack4.Location = New Point(30, 145)
        TxtBack4.Name = "TxtBack4"
        TxtBack4.ReadOnly = True
        TxtBack4.Size = New Size(118, 25)
        TxtBack4.TabIndex = 55
        TxtBack4.TabStop = False
        ' 
        ' CbxBack3
        ' 
        CbxBack3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxBack3.FormattingEnabled = True
        CbxBack3.Location = New Point(175, 116)
        CbxBack3.Name = "CbxBack3"
        CbxBack3.Size = New Size(87, 25)
        CbxBack3.TabIndex = 54
        CbxBack3.TabStop = False
        ' 
        ' CbxBack1
        ' 
        CbxBack1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxBack1.FormattingEnabled = True
        CbxBack1.Location = New Point(175, 58)
        CbxBack1.Name = "CbxBack1"
        CbxBack1.Size = New Size(87, 25)
        CbxBack1.TabIndex = 39
        CbxBack1.TabStop = False
        ' 
        ' LblScenariosBack
        ' 
        LblScenariosBack.AutoSize = True
        LblScenariosBack.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblScenariosBack.Location = New Point(175, 34)
        LblScenariosBack.Name = "LblScenariosBack"
        LblScenariosBack.Size = New Size(61, 17)
        LblScenariosBack.TabIndex = 40
        LblScenariosBack.Text = "Scenario:"
        ' 
        ' TxtBack2
        ' 
        TxtBack2.BackColor = SystemColors.Window
        TxtBack2.BorderStyle = BorderStyle.FixedSingle
        TxtBack2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtBack2.Location = New Point(30, 87)
        TxtBack2.Name = "TxtBack2"
        TxtBack2.ReadOnly = True
        TxtBack2.Size = New Size(118, 25)
        TxtBack2.TabIndex = 41
        TxtBack2.TabStop = False
        ' 
        ' TxtBack3
        ' 
        TxtBack3.BackColor = SystemColors.Window
        TxtBack3.BorderStyle = BorderStyle.FixedSingle
        TxtBack3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtBack3.Location = New Point(30, 116)
        TxtBack3.Name = "TxtBack3"
        TxtBack3.ReadOnly = True
        TxtBack3.Size = New Size(118, 25)
        TxtBack3.TabIndex = 48
        TxtBack3.TabStop = False
        ' 
        ' CbxBack2
        ' 
        CbxBack2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxBack2.FormattingEnabled = True
        CbxBack2.Location = New Point(175, 87)
        CbxBack2.Name = "CbxBack2"
        CbxBack2.Size = New Size(87, 25)
        CbxBack2.TabIndex = 47
        CbxBack2.TabStop = False
        ' 
        ' ToolTip1
        ' 
        ToolTip1.OwnerDraw = True
        ' 
        ' PanelSettings
        ' 
        PanelSettings.Controls.Add(Panel5)
        PanelSettings.Controls.Add(PanelSecondMarkers)
        PanelSettings.Controls.Add(PanelFirstMarkers)
        PanelSettings.Controls.Add(CheckSecondMarkers)
        PanelSettings.Controls.Add(CheckFirstMarkers)
        PanelSettings.Controls.Add(Panel3)
        PanelSettings.Dock = DockStyle.Top
        PanelSettings.Location = New Point(0, 360)
        PanelSettings.Name = "PanelSettings"
        PanelSettings.Size = New Size(424, 145)
        PanelSettings.TabIndex = 99
        ' 
        ' Panel5
        ' 
        Panel5.BackColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        Panel5.Location = New Point(10, 25)
        Panel5.Name = "Panel5"
        Panel5.Size = New Size(400, 1)
        Panel5.TabIndex = 108
        ' 
        ' PanelSecondMarkers
        ' 
        PanelSecondMarkers.Controls.Add(RadioBackAll)
        PanelSecondMarkers.Controls.Add(RadioBackLastPoints)
        PanelSecondMarkers.Controls.Add(RadioBackLastPoint)
        PanelSecondMarkers.Location = New Point(224, 54)
        PanelSecondMarkers.Name = "PanelSecondMarkers"
        PanelSecondMarkers.Size = New Size(200, 91)
        PanelSecondMarkers.TabIndex = 107
        ' 
        ' RadioBackAll
        ' 
        RadioBackAll.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioBackAll.Location = New Point(7, 64)
        RadioBackAll.Name = "RadioBackAll"
        RadioBackAll.Size = New Size(163, 25)
        RadioBackAll.TabIndex = 8
        RadioBackAll.Text = "Markers on all points"
        RadioBackAll.UseVisualStyleBackColor = True
        ' 
        ' RadioBackLastPoints
        ' 
        RadioBackLastPoints.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioBackLastPoints.Location = New Point(7, 25)
        RadioBackLastPoints.Name = "RadioBackLastPoints"
        RadioBackLastPoints.Size = New Size(190, 40)
        RadioBackLastPoints.TabIndex = 7
        RadioBackLastPoints.Text = "Markers on the last points of each data range"
        RadioBackLastPoints.UseVisualStyleBackColor = True
        ' 
        ' RadioBackLastPoint
        ' 
        RadioBackLastPoint.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioBackLastPoint.Location = New Point(7, 2)
        RadioBackLastPoint.Name = "RadioBackLastPoint"
        RadioBackLastPoint.Size = New Size(193, 25)
        RadioBackLastPoint.TabIndex = 6
        RadioBackLastPoint.Text = "Marker on the last point"
        RadioBackLastPoint.UseVisualStyleBackColor = True
        ' 
        ' PanelFirstMarkers
        ' 
        PanelFirstMarkers.Controls.Add(RadioFrontAll)
        PanelFirstMarkers.Controls.Add(RadioFrontLastPoints)
        PanelFirstMarkers.Controls.Add(RadioFrontLastPoint)
        PanelFirstMarkers.Location = New Point(0, 54)
        PanelFirstMarkers.Name = "PanelFirstMarkers"
        PanelFirstMarkers.Size = New Size(200, 91)
        PanelFirstMarkers.TabIndex = 106
        ' 
        ' RadioFrontAll
        ' 
        RadioFrontAll.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioFrontAll.Location = New Point(9, 63)
        RadioFrontAll.Name = "RadioFrontAll"
        RadioFrontAll.Size = New Size(163, 25)
        RadioFrontAll.TabIndex = 5
        RadioFrontAll.Text = "Markers on all points"
        RadioFrontAll.UseVisualStyleBackColor = True
        ' 
        ' RadioFrontLastPoints
        ' 
        RadioFrontLastPoints.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioFrontLastPoints.Location = New Point(9, 24)
        RadioFrontLastPoints.Name = "RadioFrontLastPoints"
        RadioFrontLastPoints.Size = New Size(188, 40)
        RadioFrontLastPoints.TabIndex = 4
        RadioFrontLastPoints.Text = "Markers on the last points of each data range"
        RadioFrontLastPoints.UseVisualStyleBackColor = True
        ' 
        ' RadioFrontLastPoint
        ' 
        RadioFrontLastPoint.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioFrontLastPoint.Location = New Point(9, 1)
        RadioFrontLastPoint.Name = "RadioFrontLastPoint"
        RadioFrontLastPoint.Size = New Size(188, 25)
        RadioFrontLastPoint.TabIndex = 3
        RadioFrontLastPoint.Text = "Marker on the last point"
        RadioFrontLastPoint.UseVisualStyleBackColor = True
        ' 
        ' CheckSecondMarkers
        ' 
        CheckSecondMarkers.AutoSize = True
        CheckSecondMarkers.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckSecondMarkers.Location = New Point(231, 32)
        CheckSecondMarkers.Name = "CheckSecondMarkers"
        CheckSecondMarkers.Size = New Size(145, 21)
        CheckSecondMarkers.TabIndex = 105
        CheckSecondMarkers.TabStop = False
        CheckSecondMarkers.Text = "Second line markers"
        CheckSecondMarkers.UseVisualStyleBackColor = True
        ' 
        ' CheckFirstMarkers
        ' 
        CheckFirstMarkers.AutoSize = True
        CheckFirstMarkers.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckFirstMarkers.Location = New Point(9, 32)
        CheckFirstMarkers.Name = "CheckFirstMarkers"
        CheckFirstMarkers.Size = New Size(126, 21)
        CheckFirstMarkers.TabIndex = 104
        CheckFirstMarkers.TabStop = False
        CheckFirstMarkers.Text = "First line markers"
        CheckFirstMarkers.UseVisualStyleBackColor = True
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Color.White
        Panel3.Controls.Add(Panel4)
        Panel3.Controls.Add(LblSettings)
        Panel3.Dock = DockStyle.Top
        Panel3.Location = New Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(424, 25)
        Panel3.TabIndex = 98
        ' 
        ' Panel4
        ' 
        Panel4.Dock = DockStyle.Bottom
        Panel4.Location = New Point(0, 24)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(424, 1)
        Panel4.TabIndex = 1
        ' 
        ' LblSettings
        ' 
        LblSettings.AutoSize = True
        LblSettings.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LblSettings.ForeColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        LblSettings.Location = New Point(9, 3)
        LblSettings.Name = "LblSettings"
        LblSettings.Size = New Size(66, 20)
        LblSettings.TabIndex = 0
        LblSettings.Text = "Settings"
        ' 
        ' PanelDest
        ' 
        PanelDest.Controls.Add(Panel9)
        PanelDest.Controls.Add(PanelDestTop)
        PanelDest.Controls.Add(BtnCreate)
        PanelDest.Controls.Add(BtnDestAdd)
        PanelDest.Controls.Add(TxtDest)
        PanelDest.Controls.Add(BtnDestCancel)
        PanelDest.Dock = DockStyle.Top
        PanelDest.Location = New Point(0, 505)
        PanelDest.Name = "PanelDest"
        PanelDest.Size = New Size(424, 80)
        PanelDest.TabIndex = 100
        ' 
        ' Panel9
        ' 
        Panel9.BackColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        Panel9.Location = New Point(10, 25)
        Panel9.Name = "Panel9"
        Panel9.Size = New Size(400, 1)
        Panel9.TabIndex = 109
        ' 
        ' PanelDestTop
        ' 
        PanelDestTop.BackColor = Color.White
        PanelDestTop.Controls.Add(Panel8)
        PanelDestTop.Controls.Add(LblDest)
        PanelDestTop.Dock = DockStyle.Top
        PanelDestTop.Location = New Point(0, 0)
        PanelDestTop.Name = "PanelDestTop"
        PanelDestTop.Size = New Size(424, 25)
        PanelDestTop.TabIndex = 98
        ' 
        ' Panel8
        ' 
        Panel8.Dock = DockStyle.Bottom
        Panel8.Location = New Point(0, 24)
        Panel8.Name = "Panel8"
        Panel8.Size = New Size(424, 1)
        Panel8.TabIndex = 1
        ' 
        ' LblDest
        ' 
        LblDest.AutoSize = True
        LblDest.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LblDest.ForeColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        LblDest.Location = New Point(9, 4)
        LblDest.Name = "LblDest"
        LblDest.Size = New Size(90, 20)
        LblDest.TabIndex = 0
        LblDest.Text = "Destination"
        ' 
        ' BtnCreate
        ' 
        BtnCreate.BackColor = Color.FromArgb(CByte(74), CByte(116), CByte(46))
        BtnCreate.FlatAppearance.BorderSize = 0
        BtnCreate.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(84), CByte(128), CByte(52))
        BtnCreate.FlatStyle = FlatStyle.Flat
        BtnCreate.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        BtnCreate.ForeColor = Color.White
        BtnCreate.Image = My.Resources.Resources.InterfejsChart
        BtnCreate.ImageAlign = ContentAlignment.MiddleLeft
        BtnCreate.Location = New Point(291, 35)
        BtnCreate.Name = "BtnCreate"
        BtnCreate.Size = New Size(120, 27)
        BtnCreate.TabIndex = 1
        BtnCreate.Text = "      Create chart"
        BtnCreate.TextAlign = ContentAlignment.MiddleLeft
        BtnCreate.UseVisualStyleBackColor = False
        ' 
        ' BtnDestAdd
        ' 
        BtnDestAdd.FlatAppearance.BorderSize = 0
        BtnDestAdd.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnDestAdd.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnDestAdd.FlatStyle = FlatStyle.Flat
        BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), Image)
        BtnDestAdd.Location = New Point(124, 38)
        BtnDestAdd.Name = "BtnDestAdd"
        BtnDestAdd.Size = New Size(23, 23)
        BtnDestAdd.TabIndex = 97
        BtnDestAdd.TabStop = False
        BtnDestAdd.UseVisualStyleBackColor = True
        ' 
        ' TxtDest
        ' 
        TxtDest.BackColor = SystemColors.Window
        TxtDest.BorderStyle = BorderStyle.FixedSingle
        TxtDest.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtDest.Location = New Point(30, 37)
        TxtDest.Name = "TxtDest"
        TxtDest.ReadOnly = True
        TxtDest.Size = New Size(118, 25)
        TxtDest.TabIndex = 11
        TxtDest.TabStop = False
        ' 
        ' BtnDestCancel
        ' 
        BtnDestCancel.FlatAppearance.BorderSize = 0
        BtnDestCancel.FlatAppearance.MouseDownBackColor = Color.Gainsboro
        BtnDestCancel.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        BtnDestCancel.FlatStyle = FlatStyle.Flat
        BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), Image)
        BtnDestCancel.Location = New Point(149, 38)
        BtnDestCancel.Name = "BtnDestCancel"
        BtnDestCancel.Size = New Size(23, 23)
        BtnDestCancel.TabIndex = 96
        BtnDestCancel.TabStop = False
        BtnDestCancel.UseVisualStyleBackColor = True
        ' 
        ' FrmChtCreatorLine
        ' 
        AcceptButton = BtnCreate
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(424, 591)
        Controls.Add(PanelDest)
        Controls.Add(PanelSettings)
        Controls.Add(PanelBack)
        Controls.Add(PanelFront)
        Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmChtCreatorLine"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Line chart creator"
        PanelFront.ResumeLayout(False)
        PanelFront.PerformLayout()
        PanelFrontTop.ResumeLayout(False)
        PanelFrontTop.PerformLayout()
        PanelBack.ResumeLayout(False)
        PanelBack.PerformLayout()
        PanelBackTop.ResumeLayout(False)
        PanelBackTop.PerformLayout()
        PanelSettings.ResumeLayout(False)
        PanelSettings.PerformLayout()
        PanelSecondMarkers.ResumeLayout(False)
        PanelFirstMarkers.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        PanelDest.ResumeLayout(False)
        PanelDest.PerformLayout()
        PanelDestTop.ResumeLayout(False)
        PanelDestTop.PerformLayout()
        ResumeLayout(False)
    End Sub

End Class
