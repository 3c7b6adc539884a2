Partial Class FrmChtCreatorWaterfallWIZ
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChtCreatorWaterfallWIZ))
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
        TxtDest = New TextBox()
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
        CheckFront4 = New CheckBox()
        CheckFront3 = New CheckBox()
        CheckFront2 = New CheckBox()
        BtnDestAdd = New Button()
        BtnDestCancel = New Button()
        PanelMain = New Panel()
        PanelCenter = New Panel()
        PictureBox1 = New PictureBox()
        Label3 = New Label()
        LblTitle = New Label()
        PanelLineTop = New Panel()
        PanelLineBottom = New Panel()
        BtnCancel = New Button()
        BtnBack = New Button()
        BtnNext = New Button()
        Panel8 = New Panel()
        LblStep4 = New Label()
        PboxArrow = New PictureBox()
        LblStep5 = New Label()
        Panel5 = New Panel()
        LblStep1 = New Label()
        LblStep0 = New Label()
        LblStep3 = New Label()
        LblStep2 = New Label()
        PanelOutlineBottom = New Panel()
        PanelOutlineTop = New Panel()
        PanelOutlineRight = New Panel()
        PanelStep1 = New Panel()
        RadioPivot = New RadioButton()
        RadioStandard = New RadioButton()
        Label7 = New Label()
        Label6 = New Label()
        PanelStep2_11 = New Panel()
        Panel1 = New Panel()
        PanelStep21_1 = New Panel()
        Label8 = New Label()
        BtnFrontAdd1 = New Button()
        BtnFrontCancel1 = New Button()
        Label2 = New Label()
        BtnCreate = New Button()
        PanelStep5 = New Panel()
        Label19 = New Label()
        PanelStep3_1 = New Panel()
        CheckAxis4 = New CheckBox()
        CheckAxis3 = New CheckBox()
        CheckAxis2 = New CheckBox()
        CheckAxis1 = New CheckBox()
        Label12 = New Label()
        PanelStep2_2 = New Panel()
        Label18 = New Label()
        Panel4 = New Panel()
        Panel3 = New Panel()
        Label17 = New Label()
        CheckAxisPivot = New CheckBox()
        CheckGrandTotal = New CheckBox()
        CheckSmartSort = New CheckBox()
        Label13 = New Label()
        Label14 = New Label()
        CbxDataFrontPivotFormat = New ComboBox()
        Label16 = New Label()
        CbxDataFrontColumnName = New ComboBox()
        CbxDataPivotName = New ComboBox()
        Label20 = New Label()
        PanelStep4 = New Panel()
        Panel6 = New Panel()
        Label5 = New Label()
        RadioScenarioColors = New RadioButton()
        RadioVarianceColors = New RadioButton()
        PanelVar = New Panel()
        Label4 = New Label()
        RadioVarNeutral = New RadioButton()
        RadioVarPositive = New RadioButton()
        RadioVarNegative = New RadioButton()
        PanelMain.SuspendLayout()
        PanelCenter.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        Panel8.SuspendLayout()
        CType(PboxArrow, ComponentModel.ISupportInitialize).BeginInit()
        PanelStep1.SuspendLayout()
        PanelStep2_11.SuspendLayout()
        PanelStep21_1.SuspendLayout()
        PanelStep5.SuspendLayout()
        PanelStep3_1.SuspendLayout()
        PanelStep2_2.SuspendLayout()
        PanelStep4.SuspendLayout()
        Panel6.SuspendLayout()
        PanelVar.SuspendLayout()
        SuspendLayout()
        ' 
        ' CbxFront4
        ' 
        CbxFront4.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxFront4.FormattingEnabled = True
        CbxFront4.Location = New Drawing.Point(296, 162)
        CbxFront4.Name = "CbxFront4"
        CbxFront4.Size = New Drawing.Size(150, 25)
        CbxFront4.TabIndex = 61
        CbxFront4.TabStop = False
        ' 
        ' TxtXaxis4
        ' 
        TxtXaxis4.BackColor = SystemColors.Window
        TxtXaxis4.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis4.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtXaxis4.Location = New Drawing.Point(49, 188)
        TxtXaxis4.Name = "TxtXaxis4"
        TxtXaxis4.ReadOnly = True
        TxtXaxis4.Size = New Drawing.Size(150, 25)
        TxtXaxis4.TabIndex = 58
        TxtXaxis4.TabStop = False
        ' 
        ' TxtFront4
        ' 
        TxtFront4.BackColor = SystemColors.Window
        TxtFront4.BorderStyle = BorderStyle.FixedSingle
        TxtFront4.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtFront4.Location = New Drawing.Point(49, 162)
        TxtFront4.Name = "TxtFront4"
        TxtFront4.ReadOnly = True
        TxtFront4.Size = New Drawing.Size(150, 25)
        TxtFront4.TabIndex = 55
        TxtFront4.TabStop = False
        ' 
        ' CbxFront3
        ' 
        CbxFront3.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxFront3.FormattingEnabled = True
        CbxFront3.Location = New Drawing.Point(296, 131)
        CbxFront3.Name = "CbxFront3"
        CbxFront3.Size = New Drawing.Size(150, 25)
        CbxFront3.TabIndex = 54
        CbxFront3.TabStop = False
        ' 
        ' TxtXaxis3
        ' 
        TxtXaxis3.BackColor = SystemColors.Window
        TxtXaxis3.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis3.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtXaxis3.Location = New Drawing.Point(49, 157)
        TxtXaxis3.Name = "TxtXaxis3"
        TxtXaxis3.ReadOnly = True
        TxtXaxis3.Size = New Drawing.Size(150, 25)
        TxtXaxis3.TabIndex = 51
        TxtXaxis3.TabStop = False
        ' 
        ' TxtFront3
        ' 
        TxtFront3.BackColor = SystemColors.Window
        TxtFront3.BorderStyle = BorderStyle.FixedSingle
        TxtFront3.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtFront3.Location = New Drawing.Point(49, 131)
        TxtFront3.Name = "TxtFront3"
        TxtFront3.ReadOnly = True
        TxtFront3.Size = New Drawing.Size(150, 25)
        TxtFront3.TabIndex = 48
        TxtFront3.TabStop = False
        ' 
        ' CbxFront2
        ' 
        CbxFront2.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxFront2.FormattingEnabled = True
        CbxFront2.Location = New Drawing.Point(296, 100)
        CbxFront2.Name = "CbxFront2"
        CbxFront2.Size = New Drawing.Size(150, 25)
        CbxFront2.TabIndex = 47
        CbxFront2.TabStop = False
        ' 
        ' TxtXaxis2
        ' 
        TxtXaxis2.BackColor = SystemColors.Window
        TxtXaxis2.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis2.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtXaxis2.Location = New Drawing.Point(49, 126)
        TxtXaxis2.Name = "TxtXaxis2"
        TxtXaxis2.ReadOnly = True
        TxtXaxis2.Size = New Drawing.Size(150, 25)
        TxtXaxis2.TabIndex = 44
        TxtXaxis2.TabStop = False
        ' 
        ' TxtFront2
        ' 
        TxtFront2.BackColor = SystemColors.Window
        TxtFront2.BorderStyle = BorderStyle.FixedSingle
        TxtFront2.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtFront2.Location = New Drawing.Point(49, 100)
        TxtFront2.Name = "TxtFront2"
        TxtFront2.ReadOnly = True
        TxtFront2.Size = New Drawing.Size(150, 25)
        TxtFront2.TabIndex = 41
        TxtFront2.TabStop = False
        ' 
        ' LblScenariosFront
        ' 
        LblScenariosFront.AutoSize = True
        LblScenariosFront.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblScenariosFront.Location = New Drawing.Point(293, 43)
        LblScenariosFront.Name = "LblScenariosFront"
        LblScenariosFront.Size = New Drawing.Size(163, 17)
        LblScenariosFront.TabIndex = 40
        LblScenariosFront.Text = "Select formatting scenario:"
        ' 
        ' CbxFront1
        ' 
        CbxFront1.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxFront1.FormattingEnabled = True
        CbxFront1.Location = New Drawing.Point(296, 69)
        CbxFront1.Name = "CbxFront1"
        CbxFront1.Size = New Drawing.Size(150, 25)
        CbxFront1.TabIndex = 39
        CbxFront1.TabStop = False
        ' 
        ' LblXlabelsFront
        ' 
        LblXlabelsFront.AutoSize = True
        LblXlabelsFront.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblXlabelsFront.Location = New Drawing.Point(46, 72)
        LblXlabelsFront.Name = "LblXlabelsFront"
        LblXlabelsFront.Size = New Drawing.Size(138, 17)
        LblXlabelsFront.TabIndex = 38
        LblXlabelsFront.Text = "Select category labels:"
        ' 
        ' TxtXaxis1
        ' 
        TxtXaxis1.BackColor = SystemColors.Window
        TxtXaxis1.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis1.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtXaxis1.Location = New Drawing.Point(49, 95)
        TxtXaxis1.Name = "TxtXaxis1"
        TxtXaxis1.ReadOnly = True
        TxtXaxis1.Size = New Drawing.Size(150, 25)
        TxtXaxis1.TabIndex = 35
        TxtXaxis1.TabStop = False
        ' 
        ' LblChartDataFront
        ' 
        LblChartDataFront.AutoSize = True
        LblChartDataFront.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblChartDataFront.Location = New Drawing.Point(46, 43)
        LblChartDataFront.Name = "LblChartDataFront"
        LblChartDataFront.Size = New Drawing.Size(108, 17)
        LblChartDataFront.TabIndex = 10
        LblChartDataFront.Text = "Select chart data:"
        ' 
        ' TxtFront1
        ' 
        TxtFront1.BackColor = SystemColors.Window
        TxtFront1.BorderStyle = BorderStyle.FixedSingle
        TxtFront1.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtFront1.Location = New Drawing.Point(49, 69)
        TxtFront1.Name = "TxtFront1"
        TxtFront1.ReadOnly = True
        TxtFront1.Size = New Drawing.Size(150, 25)
        TxtFront1.TabIndex = 7
        TxtFront1.TabStop = False
        ' 
        ' TxtDest
        ' 
        TxtDest.BackColor = SystemColors.Window
        TxtDest.BorderStyle = BorderStyle.FixedSingle
        TxtDest.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        TxtDest.Location = New Drawing.Point(28, 49)
        TxtDest.Name = "TxtDest"
        TxtDest.ReadOnly = True
        TxtDest.Size = New Drawing.Size(150, 25)
        TxtDest.TabIndex = 11
        TxtDest.TabStop = False
        ' 
        ' BtnAxisAdd4
        ' 
        BtnAxisAdd4.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd4.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd4.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd4.FlatStyle = FlatStyle.Flat
        BtnAxisAdd4.Image = CType(resources.GetObject("BtnAxisAdd4.Image"), Drawing.Image)
        BtnAxisAdd4.Location = New Drawing.Point(205, 188)
        BtnAxisAdd4.Name = "BtnAxisAdd4"
        BtnAxisAdd4.Size = New Drawing.Size(25, 25)
        BtnAxisAdd4.TabIndex = 101
        BtnAxisAdd4.TabStop = False
        BtnAxisAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel4
        ' 
        BtnAxisCancel4.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel4.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel4.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel4.FlatStyle = FlatStyle.Flat
        BtnAxisCancel4.Image = CType(resources.GetObject("BtnAxisCancel4.Image"), Drawing.Image)
        BtnAxisCancel4.Location = New Drawing.Point(236, 188)
        BtnAxisCancel4.Name = "BtnAxisCancel4"
        BtnAxisCancel4.Size = New Drawing.Size(25, 25)
        BtnAxisCancel4.TabIndex = 100
        BtnAxisCancel4.TabStop = False
        BtnAxisCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd3
        ' 
        BtnAxisAdd3.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd3.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd3.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd3.FlatStyle = FlatStyle.Flat
        BtnAxisAdd3.Image = CType(resources.GetObject("BtnAxisAdd3.Image"), Drawing.Image)
        BtnAxisAdd3.Location = New Drawing.Point(205, 157)
        BtnAxisAdd3.Name = "BtnAxisAdd3"
        BtnAxisAdd3.Size = New Drawing.Size(25, 25)
        BtnAxisAdd3.TabIndex = 99
        BtnAxisAdd3.TabStop = False
        BtnAxisAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel3
        ' 
        BtnAxisCancel3.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel3.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel3.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel3.FlatStyle = FlatStyle.Flat
        BtnAxisCancel3.Image = CType(resources.GetObject("BtnAxisCancel3.Image"), Drawing.Image)
        BtnAxisCancel3.Location = New Drawing.Point(236, 157)
        BtnAxisCancel3.Name = "BtnAxisCancel3"
        BtnAxisCancel3.Size = New Drawing.Size(25, 25)
        BtnAxisCancel3.TabIndex = 98
        BtnAxisCancel3.TabStop = False
        BtnAxisCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd2
        ' 
        BtnAxisAdd2.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd2.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd2.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd2.FlatStyle = FlatStyle.Flat
        BtnAxisAdd2.Image = CType(resources.GetObject("BtnAxisAdd2.Image"), Drawing.Image)
        BtnAxisAdd2.Location = New Drawing.Point(205, 126)
        BtnAxisAdd2.Name = "BtnAxisAdd2"
        BtnAxisAdd2.Size = New Drawing.Size(25, 25)
        BtnAxisAdd2.TabIndex = 97
        BtnAxisAdd2.TabStop = False
        BtnAxisAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel2
        ' 
        BtnAxisCancel2.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel2.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel2.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel2.FlatStyle = FlatStyle.Flat
        BtnAxisCancel2.Image = CType(resources.GetObject("BtnAxisCancel2.Image"), Drawing.Image)
        BtnAxisCancel2.Location = New Drawing.Point(236, 126)
        BtnAxisCancel2.Name = "BtnAxisCancel2"
        BtnAxisCancel2.Size = New Drawing.Size(25, 25)
        BtnAxisCancel2.TabIndex = 96
        BtnAxisCancel2.TabStop = False
        BtnAxisCancel2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd1
        ' 
        BtnAxisAdd1.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd1.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd1.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd1.FlatStyle = FlatStyle.Flat
        BtnAxisAdd1.Image = CType(resources.GetObject("BtnAxisAdd1.Image"), Drawing.Image)
        BtnAxisAdd1.Location = New Drawing.Point(205, 95)
        BtnAxisAdd1.Name = "BtnAxisAdd1"
        BtnAxisAdd1.Size = New Drawing.Size(25, 25)
        BtnAxisAdd1.TabIndex = 95
        BtnAxisAdd1.TabStop = False
        BtnAxisAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel1
        ' 
        BtnAxisCancel1.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel1.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel1.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel1.FlatStyle = FlatStyle.Flat
        BtnAxisCancel1.Image = CType(resources.GetObject("BtnAxisCancel1.Image"), Drawing.Image)
        BtnAxisCancel1.Location = New Drawing.Point(236, 95)
        BtnAxisCancel1.Name = "BtnAxisCancel1"
        BtnAxisCancel1.Size = New Drawing.Size(25, 25)
        BtnAxisCancel1.TabIndex = 94
        BtnAxisCancel1.TabStop = False
        BtnAxisCancel1.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd4
        ' 
        BtnFrontAdd4.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontAdd4.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontAdd4.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontAdd4.FlatStyle = FlatStyle.Flat
        BtnFrontAdd4.Image = CType(resources.GetObject("BtnFrontAdd4.Image"), Drawing.Image)
        BtnFrontAdd4.Location = New Drawing.Point(205, 162)
        BtnFrontAdd4.Name = "BtnFrontAdd4"
        BtnFrontAdd4.Size = New Drawing.Size(25, 25)
        BtnFrontAdd4.TabIndex = 93
        BtnFrontAdd4.TabStop = False
        BtnFrontAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel4
        ' 
        BtnFrontCancel4.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontCancel4.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontCancel4.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontCancel4.FlatStyle = FlatStyle.Flat
        BtnFrontCancel4.Image = CType(resources.GetObject("BtnFrontCancel4.Image"), Drawing.Image)
        BtnFrontCancel4.Location = New Drawing.Point(236, 162)
        BtnFrontCancel4.Name = "BtnFrontCancel4"
        BtnFrontCancel4.Size = New Drawing.Size(25, 25)
        BtnFrontCancel4.TabIndex = 92
        BtnFrontCancel4.TabStop = False
        BtnFrontCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd3
        ' 
        BtnFrontAdd3.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontAdd3.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontAdd3.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontAdd3.FlatStyle = FlatStyle.Flat
        BtnFrontAdd3.Image = CType(resources.GetObject("BtnFrontAdd3.Image"), Drawing.Image)
        BtnFrontAdd3.Location = New Drawing.Point(205, 131)
        BtnFrontAdd3.Name = "BtnFrontAdd3"
        BtnFrontAdd3.Size = New Drawing.Size(25, 25)
        BtnFrontAdd3.TabIndex = 91
        BtnFrontAdd3.TabStop = False
        BtnFrontAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel3
        ' 
        BtnFrontCancel3.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontCancel3.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontCancel3.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontCancel3.FlatStyle = FlatStyle.Flat
        BtnFrontCancel3.Image = CType(resources.GetObject("BtnFrontCancel3.Image"), Drawing.Image)
        BtnFrontCancel3.Location = New Drawing.Point(236, 131)
        BtnFrontCancel3.Name = "BtnFrontCancel3"
        BtnFrontCancel3.Size = New Drawing.Size(25, 25)
        BtnFrontCancel3.TabIndex = 90
        BtnFrontCancel3.TabStop = False
        BtnFrontCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontAdd2
        ' 
        BtnFrontAdd2.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontAdd2.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontAdd2.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontAdd2.FlatStyle = FlatStyle.Flat
        BtnFrontAdd2.Image = CType(resources.GetObject("BtnFrontAdd2.Image"), Drawing.Image)
        BtnFrontAdd2.Location = New Drawing.Point(205, 100)
        BtnFrontAdd2.Name = "BtnFrontAdd2"
        BtnFrontAdd2.Size = New Drawing.Size(25, 25)
        BtnFrontAdd2.TabIndex = 89
        BtnFrontAdd2.TabStop = False
        BtnFrontAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel2
        ' 
        BtnFrontCancel2.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontCancel2.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontCancel2.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontCancel2.FlatStyle = FlatStyle.Flat
        BtnFrontCancel2.Image = CType(resources.GetObject("BtnFrontCancel2.Image"), Drawing.Image)
        BtnFrontCancel2.Location = New Drawing.Point(236, 100)
        BtnFrontCancel2.Name = "BtnFrontCancel2"
        BtnFrontCancel2.Size = New Drawing.Size(25, 25)
        BtnFrontCancel2.TabIndex = 88
        BtnFrontCancel2.TabStop = False
        BtnFrontCancel2.UseVisualStyleBackColor = True
        ' 
        ' CheckFront4
        ' 
        CheckFront4.AutoSize = True
        CheckFront4.Location = New Drawing.Point(28, 167)
        CheckFront4.Name = "CheckFront4"
        CheckFront4.Size = New Drawing.Size(15, 14)
        CheckFront4.TabIndex = 68
        CheckFront4.TabStop = False
        CheckFront4.UseVisualStyleBackColor = True
        ' 
        ' CheckFront3
        ' 
        CheckFront3.AutoSize = True
        CheckFront3.Location = New Drawing.Point(28, 136)
        CheckFront3.Name = "CheckFront3"
        CheckFront3.Size = New Drawing.Size(15, 14)
        CheckFront3.TabIndex = 67
        CheckFront3.TabStop = False
        CheckFront3.UseVisualStyleBackColor = True
        ' 
        ' CheckFront2
        ' 
        CheckFront2.AutoSize = True
        CheckFront2.Location = New Drawing.Point(28, 105)
        CheckFront2.Name = "CheckFront2"
        CheckFront2.Size = New Drawing.Size(15, 14)
        CheckFront2.TabIndex = 66
        CheckFront2.TabStop = False
        CheckFront2.UseVisualStyleBackColor = True
        ' 
        ' BtnDestAdd
        ' 
        BtnDestAdd.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnDestAdd.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnDestAdd.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnDestAdd.FlatStyle = FlatStyle.Flat
        BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), Drawing.Image)
        BtnDestAdd.Location = New Drawing.Point(184, 49)
        BtnDestAdd.Name = "BtnDestAdd"
        BtnDestAdd.Size = New Drawing.Size(25, 25)
        BtnDestAdd.TabIndex = 97
        BtnDestAdd.TabStop = False
        BtnDestAdd.UseVisualStyleBackColor = True
        ' 
        ' BtnDestCancel
        ' 
        BtnDestCancel.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnDestCancel.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnDestCancel.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnDestCancel.FlatStyle = FlatStyle.Flat
        BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), Drawing.Image)
        BtnDestCancel.Location = New Drawing.Point(215, 49)
        BtnDestCancel.Name = "BtnDestCancel"
        BtnDestCancel.Size = New Drawing.Size(25, 25)
        BtnDestCancel.TabIndex = 96
        BtnDestCancel.TabStop = False
        BtnDestCancel.UseVisualStyleBackColor = True
        ' 
        ' PanelMain
        ' 
        PanelMain.Controls.Add(PanelCenter)
        PanelMain.Controls.Add(LblTitle)
        PanelMain.Controls.Add(PanelLineTop)
        PanelMain.Controls.Add(PanelLineBottom)
        PanelMain.Controls.Add(BtnCancel)
        PanelMain.Controls.Add(BtnBack)
        PanelMain.Controls.Add(BtnNext)
        PanelMain.Controls.Add(Panel8)
        PanelMain.Location = New Drawing.Point(12, 12)
        PanelMain.Name = "PanelMain"
        PanelMain.Size = New Drawing.Size(960, 588)
        PanelMain.TabIndex = 99
        ' 
        ' PanelCenter
        ' 
        PanelCenter.Controls.Add(PictureBox1)
        PanelCenter.Controls.Add(Label3)
        PanelCenter.Location = New Drawing.Point(208, 93)
        PanelCenter.Name = "PanelCenter"
        PanelCenter.Size = New Drawing.Size(740, 442)
        PanelCenter.TabIndex = 110
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = My.Resources.Resources.velbenoWATHOR
        PictureBox1.Location = New Drawing.Point(28, 128)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Drawing.Size(700, 300)
        PictureBox1.TabIndex = 117
        PictureBox1.TabStop = False
        ' 
        ' Label3
        ' 
        Label3.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label3.ForeColor = Drawing.Color.Black
        Label3.Location = New Drawing.Point(25, 25)
        Label3.Name = "Label3"
        Label3.Size = New Drawing.Size(655, 105)
        Label3.TabIndex = 116
        Label3.Text = resources.GetString("Label3.Text")
        ' 
        ' LblTitle
        ' 
        LblTitle.Font = New Drawing.Font("Segoe UI Semibold", 14.25F, Drawing.FontStyle.Bold)
        LblTitle.ForeColor = Drawing.Color.Black
        LblTitle.Location = New Drawing.Point(213, 32)
        LblTitle.Name = "LblTitle"
        LblTitle.Size = New Drawing.Size(735, 31)
        LblTitle.TabIndex = 109
        LblTitle.Text = "Waterfall chart creator"
        ' 
        ' PanelLineTop
        ' 
        PanelLineTop.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelLineTop.Location = New Drawing.Point(208, 88)
        PanelLineTop.Name = "PanelLineTop"
        PanelLineTop.Size = New Drawing.Size(740, 2)
        PanelLineTop.TabIndex = 104
        ' 
        ' PanelLineBottom
        ' 
        PanelLineBottom.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelLineBottom.Location = New Drawing.Point(208, 539)
        PanelLineBottom.Name = "PanelLineBottom"
        PanelLineBottom.Size = New Drawing.Size(740, 2)
        PanelLineBottom.TabIndex = 103
        ' 
        ' BtnCancel
        ' 
        BtnCancel.BackColor = Drawing.Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnCancel.FlatAppearance.BorderSize = 0
        BtnCancel.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnCancel.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnCancel.FlatStyle = FlatStyle.Flat
        BtnCancel.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        BtnCancel.ForeColor = Drawing.Color.White
        BtnCancel.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        BtnCancel.Location = New Drawing.Point(838, 547)
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Size = New Drawing.Size(110, 30)
        BtnCancel.TabIndex = 102
        BtnCancel.Text = "Cancel"
        BtnCancel.UseVisualStyleBackColor = False
        ' 
        ' BtnBack
        ' 
        BtnBack.BackColor = Drawing.Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnBack.FlatAppearance.BorderSize = 0
        BtnBack.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnBack.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnBack.FlatStyle = FlatStyle.Flat
        BtnBack.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        BtnBack.ForeColor = Drawing.Color.White
        BtnBack.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        BtnBack.Location = New Drawing.Point(606, 547)
        BtnBack.Name = "BtnBack"
        BtnBack.Size = New Drawing.Size(110, 30)
        BtnBack.TabIndex = 101
        BtnBack.Text = "< Back"
        BtnBack.UseVisualStyleBackColor = False
        ' 
        ' BtnNext
        ' 
        BtnNext.BackColor = Drawing.Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnNext.FlatAppearance.BorderSize = 0
        BtnNext.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnNext.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnNext.FlatStyle = FlatStyle.Flat
        BtnNext.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        BtnNext.ForeColor = Drawing.Color.White
        BtnNext.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        BtnNext.Location = New Drawing.Point(722, 547)
        BtnNext.Name = "BtnNext"
        BtnNext.Size = New Drawing.Size(110, 30)
        BtnNext.TabIndex = 100
        BtnNext.Text = "Next >"
        BtnNext.UseVisualStyleBackColor = False
        ' 
        ' Panel8
        ' 
        Panel8.BackColor = Drawing.Color.FromArgb(CByte(56), CByte(114), CByte(70))
        Panel8.BackgroundImage = My.Resources.Resources.BackgroundGreen
        Panel8.BackgroundImageLayout = ImageLayout.Stretch
        Panel8.Controls.Add(LblStep4)
        Panel8.Controls.Add(PboxArrow)
        Panel8.Controls.Add(LblStep5)
        Panel8.Controls.Add(Panel5)
        Panel8.Controls.Add(LblStep1)
        Panel8.Controls.Add(LblStep0)
        Panel8.Controls.Add(LblStep3)
        Panel8.Controls.Add(LblStep2)
        Panel8.Dock = DockStyle.Left
        Panel8.Location = New Drawing.Point(0, 0)
        Panel8.Name = "Panel8"
        Panel8.Size = New Drawing.Size(200, 588)
        Panel8.TabIndex = 0
        ' 
        ' LblStep4
        ' 
        LblStep4.AutoSize = True
        LblStep4.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep4.ForeColor = Drawing.Color.White
        LblStep4.Location = New Drawing.Point(35, 320)
        LblStep4.Name = "LblStep4"
        LblStep4.Size = New Drawing.Size(62, 20)
        LblStep4.TabIndex = 112
        LblStep4.Text = "Settings"
        ' 
        ' PboxArrow
        ' 
        PboxArrow.Image = My.Resources.Resources.ArrowWizard_18
        PboxArrow.Location = New Drawing.Point(13, 121)
        PboxArrow.Name = "PboxArrow"
        PboxArrow.Size = New Drawing.Size(20, 20)
        PboxArrow.TabIndex = 0
        PboxArrow.TabStop = False
        ' 
        ' LblStep5
        ' 
        LblStep5.AutoSize = True
        LblStep5.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep5.ForeColor = Drawing.Color.White
        LblStep5.Location = New Drawing.Point(35, 370)
        LblStep5.Name = "LblStep5"
        LblStep5.Size = New Drawing.Size(85, 20)
        LblStep5.TabIndex = 111
        LblStep5.Text = "Finalization"
        ' 
        ' Panel5
        ' 
        Panel5.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel5.Location = New Drawing.Point(206, 308)
        Panel5.Name = "Panel5"
        Panel5.Size = New Drawing.Size(819, 2)
        Panel5.TabIndex = 110
        ' 
        ' LblStep1
        ' 
        LblStep1.AutoSize = True
        LblStep1.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep1.ForeColor = Drawing.Color.White
        LblStep1.Location = New Drawing.Point(35, 170)
        LblStep1.Name = "LblStep1"
        LblStep1.Size = New Drawing.Size(87, 20)
        LblStep1.TabIndex = 109
        LblStep1.Text = "Source type"
        ' 
        ' LblStep0
        ' 
        LblStep0.AutoSize = True
        LblStep0.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep0.ForeColor = Drawing.Color.White
        LblStep0.Location = New Drawing.Point(35, 120)
        LblStep0.Name = "LblStep0"
        LblStep0.Size = New Drawing.Size(74, 20)
        LblStep0.TabIndex = 107
        LblStep0.Text = "Welcome"
        ' 
        ' LblStep3
        ' 
        LblStep3.AutoSize = True
        LblStep3.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep3.ForeColor = Drawing.Color.White
        LblStep3.Location = New Drawing.Point(35, 270)
        LblStep3.Name = "LblStep3"
        LblStep3.Size = New Drawing.Size(80, 20)
        LblStep3.TabIndex = 106
        LblStep3.Text = "Categories"
        ' 
        ' LblStep2
        ' 
        LblStep2.AutoSize = True
        LblStep2.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        LblStep2.ForeColor = Drawing.Color.White
        LblStep2.Location = New Drawing.Point(35, 220)
        LblStep2.Name = "LblStep2"
        LblStep2.Size = New Drawing.Size(78, 20)
        LblStep2.TabIndex = 105
        LblStep2.Text = "Chart data"
        ' 
        ' PanelOutlineBottom
        ' 
        PanelOutlineBottom.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineBottom.Location = New Drawing.Point(12, 600)
        PanelOutlineBottom.Name = "PanelOutlineBottom"
        PanelOutlineBottom.Size = New Drawing.Size(960, 1)
        PanelOutlineBottom.TabIndex = 110
        ' 
        ' PanelOutlineTop
        ' 
        PanelOutlineTop.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineTop.Location = New Drawing.Point(12, 12)
        PanelOutlineTop.Name = "PanelOutlineTop"
        PanelOutlineTop.Size = New Drawing.Size(960, 1)
        PanelOutlineTop.TabIndex = 111
        ' 
        ' PanelOutlineRight
        ' 
        PanelOutlineRight.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineRight.Location = New Drawing.Point(972, 12)
        PanelOutlineRight.Name = "PanelOutlineRight"
        PanelOutlineRight.Size = New Drawing.Size(1, 588)
        PanelOutlineRight.TabIndex = 111
        ' 
        ' PanelStep1
        ' 
        PanelStep1.Controls.Add(RadioPivot)
        PanelStep1.Controls.Add(RadioStandard)
        PanelStep1.Controls.Add(Label7)
        PanelStep1.Controls.Add(Label6)
        PanelStep1.Location = New Drawing.Point(996, 18)
        PanelStep1.Name = "PanelStep1"
        PanelStep1.Size = New Drawing.Size(740, 304)
        PanelStep1.TabIndex = 112
        ' 
        ' RadioPivot
        ' 
        RadioPivot.AutoSize = True
        RadioPivot.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioPivot.Location = New Drawing.Point(157, 195)
        RadioPivot.Name = "RadioPivot"
        RadioPivot.Size = New Drawing.Size(87, 21)
        RadioPivot.TabIndex = 112
        RadioPivot.Text = "Pivot table"
        RadioPivot.UseVisualStyleBackColor = True
        ' 
        ' RadioStandard
        ' 
        RadioStandard.AutoSize = True
        RadioStandard.Checked = True
        RadioStandard.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioStandard.Location = New Drawing.Point(28, 195)
        RadioStandard.Name = "RadioStandard"
        RadioStandard.Size = New Drawing.Size(84, 21)
        RadioStandard.TabIndex = 111
        RadioStandard.TabStop = True
        RadioStandard.Text = "Excel cells"
        RadioStandard.UseVisualStyleBackColor = True
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label7.Location = New Drawing.Point(25, 168)
        Label7.Name = "Label7"
        Label7.Size = New Drawing.Size(223, 17)
        Label7.TabIndex = 110
        Label7.Text = "Choose a data source for your chart:"
        ' 
        ' Label6
        ' 
        Label6.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label6.Location = New Drawing.Point(25, 25)
        Label6.Name = "Label6"
        Label6.Size = New Drawing.Size(700, 159)
        Label6.TabIndex = 109
        Label6.Text = resources.GetString("Label6.Text")
        ' 
        ' PanelStep2_11
        ' 
        PanelStep2_11.Controls.Add(Panel1)
        PanelStep2_11.Controls.Add(PanelStep21_1)
        PanelStep2_11.Controls.Add(Label2)
        PanelStep2_11.Location = New Drawing.Point(996, 332)
        PanelStep2_11.Name = "PanelStep2_11"
        PanelStep2_11.Size = New Drawing.Size(740, 369)
        PanelStep2_11.TabIndex = 113
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel1.Location = New Drawing.Point(28, 142)
        Panel1.Name = "Panel1"
        Panel1.Size = New Drawing.Size(680, 1)
        Panel1.TabIndex = 117
        ' 
        ' PanelStep21_1
        ' 
        PanelStep21_1.Controls.Add(Label8)
        PanelStep21_1.Controls.Add(BtnFrontCancel4)
        PanelStep21_1.Controls.Add(LblScenariosFront)
        PanelStep21_1.Controls.Add(LblChartDataFront)
        PanelStep21_1.Controls.Add(CheckFront4)
        PanelStep21_1.Controls.Add(BtnFrontAdd1)
        PanelStep21_1.Controls.Add(TxtFront4)
        PanelStep21_1.Controls.Add(BtnFrontAdd3)
        PanelStep21_1.Controls.Add(BtnFrontAdd2)
        PanelStep21_1.Controls.Add(BtnFrontAdd4)
        PanelStep21_1.Controls.Add(CbxFront2)
        PanelStep21_1.Controls.Add(TxtFront1)
        PanelStep21_1.Controls.Add(CbxFront4)
        PanelStep21_1.Controls.Add(BtnFrontCancel1)
        PanelStep21_1.Controls.Add(TxtFront3)
        PanelStep21_1.Controls.Add(BtnFrontCancel2)
        PanelStep21_1.Controls.Add(CheckFront3)
        PanelStep21_1.Controls.Add(CbxFront3)
        PanelStep21_1.Controls.Add(TxtFront2)
        PanelStep21_1.Controls.Add(BtnFrontCancel3)
        PanelStep21_1.Controls.Add(CheckFront2)
        PanelStep21_1.Controls.Add(CbxFront1)
        PanelStep21_1.Location = New Drawing.Point(0, 147)
        PanelStep21_1.Name = "PanelStep21_1"
        PanelStep21_1.Size = New Drawing.Size(740, 203)
        PanelStep21_1.TabIndex = 117
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Drawing.Font("Segoe UI", 11.25F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        Label8.Location = New Drawing.Point(24, 9)
        Label8.Name = "Label8"
        Label8.Size = New Drawing.Size(82, 20)
        Label8.TabIndex = 113
        Label8.Text = "Chart data"
        ' 
        ' BtnFrontAdd1
        ' 
        BtnFrontAdd1.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontAdd1.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontAdd1.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontAdd1.FlatStyle = FlatStyle.Flat
        BtnFrontAdd1.Image = CType(resources.GetObject("BtnFrontAdd1.Image"), Drawing.Image)
        BtnFrontAdd1.Location = New Drawing.Point(205, 69)
        BtnFrontAdd1.Name = "BtnFrontAdd1"
        BtnFrontAdd1.Size = New Drawing.Size(25, 25)
        BtnFrontAdd1.TabIndex = 107
        BtnFrontAdd1.TabStop = False
        BtnFrontAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnFrontCancel1
        ' 
        BtnFrontCancel1.FlatAppearance.BorderColor = Drawing.Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnFrontCancel1.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnFrontCancel1.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnFrontCancel1.FlatStyle = FlatStyle.Flat
        BtnFrontCancel1.Image = CType(resources.GetObject("BtnFrontCancel1.Image"), Drawing.Image)
        BtnFrontCancel1.Location = New Drawing.Point(236, 69)
        BtnFrontCancel1.Name = "BtnFrontCancel1"
        BtnFrontCancel1.Size = New Drawing.Size(25, 25)
        BtnFrontCancel1.TabIndex = 106
        BtnFrontCancel1.TabStop = False
        BtnFrontCancel1.UseVisualStyleBackColor = True
        ' 
        ' Label2
        ' 
        Label2.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label2.Location = New Drawing.Point(25, 25)
        Label2.Name = "Label2"
        Label2.Size = New Drawing.Size(700, 114)
        Label2.TabIndex = 108
        Label2.Text = resources.GetString("Label2.Text")
        ' 
        ' BtnCreate
        ' 
        BtnCreate.BackColor = Drawing.Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnCreate.FlatAppearance.BorderSize = 0
        BtnCreate.FlatAppearance.MouseDownBackColor = Drawing.Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnCreate.FlatAppearance.MouseOverBackColor = Drawing.Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnCreate.FlatStyle = FlatStyle.Flat
        BtnCreate.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CByte(238))
        BtnCreate.ForeColor = Drawing.Color.White
        BtnCreate.Image = My.Resources.Resources.InterfejsChart
        BtnCreate.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        BtnCreate.Location = New Drawing.Point(399, 632)
        BtnCreate.Name = "BtnCreate"
        BtnCreate.Padding = New Padding(7, 0, 0, 0)
        BtnCreate.Size = New Drawing.Size(110, 30)
        BtnCreate.TabIndex = 115
        BtnCreate.Text = "Create"
        BtnCreate.UseVisualStyleBackColor = False
        ' 
        ' PanelStep5
        ' 
        PanelStep5.Controls.Add(Label19)
        PanelStep5.Controls.Add(BtnDestAdd)
        PanelStep5.Controls.Add(BtnDestCancel)
        PanelStep5.Controls.Add(TxtDest)
        PanelStep5.Location = New Drawing.Point(25, 970)
        PanelStep5.Name = "PanelStep5"
        PanelStep5.Size = New Drawing.Size(740, 314)
        PanelStep5.TabIndex = 119
        ' 
        ' Label19
        ' 
        Label19.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label19.Location = New Drawing.Point(25, 25)
        Label19.Name = "Label19"
        Label19.Size = New Drawing.Size(678, 21)
        Label19.TabIndex = 110
        Label19.Text = "Here you need to select the destination cell where your chart should be created:"
        ' 
        ' PanelStep3_1
        ' 
        PanelStep3_1.Controls.Add(CheckAxis4)
        PanelStep3_1.Controls.Add(CheckAxis3)
        PanelStep3_1.Controls.Add(LblXlabelsFront)
        PanelStep3_1.Controls.Add(CheckAxis2)
        PanelStep3_1.Controls.Add(CheckAxis1)
        PanelStep3_1.Controls.Add(BtnAxisAdd4)
        PanelStep3_1.Controls.Add(Label12)
        PanelStep3_1.Controls.Add(TxtXaxis1)
        PanelStep3_1.Controls.Add(BtnAxisCancel4)
        PanelStep3_1.Controls.Add(TxtXaxis2)
        PanelStep3_1.Controls.Add(TxtXaxis3)
        PanelStep3_1.Controls.Add(TxtXaxis4)
        PanelStep3_1.Controls.Add(BtnAxisCancel3)
        PanelStep3_1.Controls.Add(BtnAxisAdd1)
        PanelStep3_1.Controls.Add(BtnAxisAdd3)
        PanelStep3_1.Controls.Add(BtnAxisAdd2)
        PanelStep3_1.Controls.Add(BtnAxisCancel1)
        PanelStep3_1.Controls.Add(BtnAxisCancel2)
        PanelStep3_1.Location = New Drawing.Point(25, 668)
        PanelStep3_1.Name = "PanelStep3_1"
        PanelStep3_1.Size = New Drawing.Size(740, 281)
        PanelStep3_1.TabIndex = 114
        ' 
        ' CheckAxis4
        ' 
        CheckAxis4.AutoSize = True
        CheckAxis4.Location = New Drawing.Point(28, 194)
        CheckAxis4.Name = "CheckAxis4"
        CheckAxis4.Size = New Drawing.Size(15, 14)
        CheckAxis4.TabIndex = 113
        CheckAxis4.TabStop = False
        CheckAxis4.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis3
        ' 
        CheckAxis3.AutoSize = True
        CheckAxis3.Location = New Drawing.Point(28, 163)
        CheckAxis3.Name = "CheckAxis3"
        CheckAxis3.Size = New Drawing.Size(15, 14)
        CheckAxis3.TabIndex = 112
        CheckAxis3.TabStop = False
        CheckAxis3.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis2
        ' 
        CheckAxis2.AutoSize = True
        CheckAxis2.Location = New Drawing.Point(28, 132)
        CheckAxis2.Name = "CheckAxis2"
        CheckAxis2.Size = New Drawing.Size(15, 14)
        CheckAxis2.TabIndex = 111
        CheckAxis2.TabStop = False
        CheckAxis2.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis1
        ' 
        CheckAxis1.AutoSize = True
        CheckAxis1.Location = New Drawing.Point(28, 101)
        CheckAxis1.Name = "CheckAxis1"
        CheckAxis1.Size = New Drawing.Size(15, 14)
        CheckAxis1.TabIndex = 110
        CheckAxis1.TabStop = False
        CheckAxis1.UseVisualStyleBackColor = True
        ' 
        ' Label12
        ' 
        Label12.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label12.Location = New Drawing.Point(25, 25)
        Label12.Name = "Label12"
        Label12.Size = New Drawing.Size(678, 39)
        Label12.TabIndex = 109
        Label12.Text = "On this screen, you can select the cell ranges (up to four) containing the categ" & "ory labels, which you would like to plot on the chart:"
        ' 
        ' PanelStep2_2
        ' 
        PanelStep2_2.Controls.Add(Label18)
        PanelStep2_2.Controls.Add(Panel4)
        PanelStep2_2.Controls.Add(Panel3)
        PanelStep2_2.Controls.Add(Label17)
        PanelStep2_2.Controls.Add(CheckAxisPivot)
        PanelStep2_2.Controls.Add(CheckGrandTotal)
        PanelStep2_2.Controls.Add(CheckSmartSort)
        PanelStep2_2.Controls.Add(Label13)
        PanelStep2_2.Controls.Add(Label14)
        PanelStep2_2.Controls.Add(CbxDataFrontPivotFormat)
        PanelStep2_2.Controls.Add(Label16)
        PanelStep2_2.Controls.Add(CbxDataFrontColumnName)
        PanelStep2_2.Controls.Add(CbxDataPivotName)
        PanelStep2_2.Controls.Add(Label20)
        PanelStep2_2.Location = New Drawing.Point(885, 718)
        PanelStep2_2.Name = "PanelStep2_2"
        PanelStep2_2.Size = New Drawing.Size(740, 440)
        PanelStep2_2.TabIndex = 120
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label18.Location = New Drawing.Point(42, 412)
        Label18.Name = "Label18"
        Label18.Size = New Drawing.Size(57, 17)
        Label18.TabIndex = 219
        Label18.Text = "Options:"
        ' 
        ' Panel4
        ' 
        Panel4.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel4.Location = New Drawing.Point(30, 401)
        Panel4.Name = "Panel4"
        Panel4.Size = New Drawing.Size(680, 1)
        Panel4.TabIndex = 218
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Drawing.Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel3.Location = New Drawing.Point(30, 262)
        Panel3.Name = "Panel3"
        Panel3.Size = New Drawing.Size(680, 1)
        Panel3.TabIndex = 216
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label17.Location = New Drawing.Point(176, 327)
        Label17.Name = "Label17"
        Label17.Size = New Drawing.Size(73, 17)
        Label17.TabIndex = 215
        Label17.Text = "Data fields:"
        ' 
        ' CheckAxisPivot
        ' 
        CheckAxisPivot.AutoSize = True
        CheckAxisPivot.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CheckAxisPivot.Location = New Drawing.Point(179, 411)
        CheckAxisPivot.Name = "CheckAxisPivot"
        CheckAxisPivot.Size = New Drawing.Size(142, 21)
        CheckAxisPivot.TabIndex = 214
        CheckAxisPivot.TabStop = False
        CheckAxisPivot.Text = "Plot category labels"
        CheckAxisPivot.UseVisualStyleBackColor = True
        ' 
        ' CheckGrandTotal
        ' 
        CheckGrandTotal.AutoSize = True
        CheckGrandTotal.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CheckGrandTotal.Location = New Drawing.Point(345, 411)
        CheckGrandTotal.Name = "CheckGrandTotal"
        CheckGrandTotal.Size = New Drawing.Size(118, 21)
        CheckGrandTotal.TabIndex = 210
        CheckGrandTotal.TabStop = False
        CheckGrandTotal.Text = "Plot grand total"
        CheckGrandTotal.UseVisualStyleBackColor = True
        ' 
        ' CheckSmartSort
        ' 
        CheckSmartSort.AutoSize = True
        CheckSmartSort.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CheckSmartSort.Location = New Drawing.Point(485, 411)
        CheckSmartSort.Name = "CheckSmartSort"
        CheckSmartSort.Size = New Drawing.Size(120, 21)
        CheckSmartSort.TabIndex = 209
        CheckSmartSort.TabStop = False
        CheckSmartSort.Text = "Use 'Smart sort'"
        CheckSmartSort.UseVisualStyleBackColor = True
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label13.Location = New Drawing.Point(42, 353)
        Label13.Name = "Label13"
        Label13.Size = New Drawing.Size(72, 17)
        Label13.TabIndex = 211
        Label13.Text = "Chart data:"
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label14.Location = New Drawing.Point(341, 327)
        Label14.Name = "Label14"
        Label14.Size = New Drawing.Size(58, 17)
        Label14.TabIndex = 208
        Label14.Text = "Formats:"
        ' 
        ' CbxDataFrontPivotFormat
        ' 
        CbxDataFrontPivotFormat.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxDataFrontPivotFormat.FormattingEnabled = True
        CbxDataFrontPivotFormat.Location = New Drawing.Point(344, 350)
        CbxDataFrontPivotFormat.Name = "CbxDataFrontPivotFormat"
        CbxDataFrontPivotFormat.Size = New Drawing.Size(130, 25)
        CbxDataFrontPivotFormat.TabIndex = 207
        CbxDataFrontPivotFormat.TabStop = False
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label16.Location = New Drawing.Point(40, 293)
        Label16.Name = "Label16"
        Label16.Size = New Drawing.Size(133, 17)
        Label16.TabIndex = 205
        Label16.Text = "Select the pivot table:"
        ' 
        ' CbxDataFrontColumnName
        ' 
        CbxDataFrontColumnName.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxDataFrontColumnName.FormattingEnabled = True
        CbxDataFrontColumnName.Location = New Drawing.Point(179, 350)
        CbxDataFrontColumnName.Name = "CbxDataFrontColumnName"
        CbxDataFrontColumnName.Size = New Drawing.Size(159, 25)
        CbxDataFrontColumnName.TabIndex = 204
        CbxDataFrontColumnName.TabStop = False
        ' 
        ' CbxDataPivotName
        ' 
        CbxDataPivotName.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        CbxDataPivotName.FormattingEnabled = True
        CbxDataPivotName.Location = New Drawing.Point(179, 290)
        CbxDataPivotName.Name = "CbxDataPivotName"
        CbxDataPivotName.Size = New Drawing.Size(295, 25)
        CbxDataPivotName.TabIndex = 203
        CbxDataPivotName.TabStop = False
        ' 
        ' Label20
        ' 
        Label20.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label20.Location = New Drawing.Point(25, 25)
        Label20.Name = "Label20"
        Label20.Size = New Drawing.Size(700, 234)
        Label20.TabIndex = 108
        Label20.Text = resources.GetString("Label20.Text")
        ' 
        ' PanelStep4
        ' 
        PanelStep4.Controls.Add(Panel6)
        PanelStep4.Controls.Add(PanelVar)
        PanelStep4.Location = New Drawing.Point(885, 1167)
        PanelStep4.Name = "PanelStep4"
        PanelStep4.Size = New Drawing.Size(740, 242)
        PanelStep4.TabIndex = 122
        ' 
        ' Panel6
        ' 
        Panel6.Controls.Add(Label5)
        Panel6.Controls.Add(RadioScenarioColors)
        Panel6.Controls.Add(RadioVarianceColors)
        Panel6.Location = New Drawing.Point(1, 1)
        Panel6.Name = "Panel6"
        Panel6.Size = New Drawing.Size(495, 70)
        Panel6.TabIndex = 208
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label5.Location = New Drawing.Point(25, 8)
        Label5.Name = "Label5"
        Label5.Size = New Drawing.Size(325, 17)
        Label5.TabIndex = 207
        Label5.Text = "How should the up/down columns/bars be formatted?"
        ' 
        ' RadioScenarioColors
        ' 
        RadioScenarioColors.AutoSize = True
        RadioScenarioColors.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioScenarioColors.Location = New Drawing.Point(28, 38)
        RadioScenarioColors.Name = "RadioScenarioColors"
        RadioScenarioColors.Size = New Drawing.Size(154, 21)
        RadioScenarioColors.TabIndex = 102
        RadioScenarioColors.Text = "Wtih scenario settings"
        RadioScenarioColors.UseVisualStyleBackColor = True
        ' 
        ' RadioVarianceColors
        ' 
        RadioVarianceColors.AutoSize = True
        RadioVarianceColors.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioVarianceColors.Location = New Drawing.Point(228, 38)
        RadioVarianceColors.Name = "RadioVarianceColors"
        RadioVarianceColors.Size = New Drawing.Size(153, 21)
        RadioVarianceColors.TabIndex = 103
        RadioVarianceColors.Text = "With variance settings"
        RadioVarianceColors.UseVisualStyleBackColor = True
        ' 
        ' PanelVar
        ' 
        PanelVar.Controls.Add(Label4)
        PanelVar.Controls.Add(RadioVarNeutral)
        PanelVar.Controls.Add(RadioVarPositive)
        PanelVar.Controls.Add(RadioVarNegative)
        PanelVar.Location = New Drawing.Point(1, 71)
        PanelVar.Name = "PanelVar"
        PanelVar.Size = New Drawing.Size(495, 100)
        PanelVar.TabIndex = 3
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        Label4.Location = New Drawing.Point(25, 12)
        Label4.Name = "Label4"
        Label4.Size = New Drawing.Size(270, 17)
        Label4.TabIndex = 206
        Label4.Text = "How should the increase in value be treated?"
        ' 
        ' RadioVarNeutral
        ' 
        RadioVarNeutral.AutoSize = True
        RadioVarNeutral.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioVarNeutral.Location = New Drawing.Point(228, 47)
        RadioVarNeutral.Name = "RadioVarNeutral"
        RadioVarNeutral.Size = New Drawing.Size(69, 21)
        RadioVarNeutral.TabIndex = 2
        RadioVarNeutral.TabStop = True
        RadioVarNeutral.Text = "Neutral"
        RadioVarNeutral.UseVisualStyleBackColor = True
        ' 
        ' RadioVarPositive
        ' 
        RadioVarPositive.AutoSize = True
        RadioVarPositive.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioVarPositive.Location = New Drawing.Point(28, 47)
        RadioVarPositive.Name = "RadioVarPositive"
        RadioVarPositive.Size = New Drawing.Size(59, 21)
        RadioVarPositive.TabIndex = 0
        RadioVarPositive.TabStop = True
        RadioVarPositive.Text = "Good"
        RadioVarPositive.UseVisualStyleBackColor = True
        ' 
        ' RadioVarNegative
        ' 
        RadioVarNegative.AutoSize = True
        RadioVarNegative.Font = New Drawing.Font("Segoe UI", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        RadioVarNegative.Location = New Drawing.Point(128, 47)
        RadioVarNegative.Name = "RadioVarNegative"
        RadioVarNegative.Size = New Drawing.Size(48, 21)
        RadioVarNegative.TabIndex = 1
        RadioVarNegative.TabStop = True
        RadioVarNegative.Text = "Bad"
        RadioVarNegative.UseVisualStyleBackColor = True
        ' 
        ' FrmChtCreatorWaterfallWIZ
        ' 
        AutoScaleDimensions = New Drawing.SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Drawing.Color.White
        ClientSize = New Drawing.Size(1811, 1421)
        Controls.Add(PanelStep4)
        Controls.Add(PanelStep2_2)
        Controls.Add(PanelStep5)
        Controls.Add(BtnCreate)
        Controls.Add(PanelStep3_1)
        Controls.Add(PanelOutlineBottom)
        Controls.Add(PanelOutlineRight)
        Controls.Add(PanelOutlineTop)
        Controls.Add(PanelMain)
        Controls.Add(PanelStep1)
        Controls.Add(PanelStep2_11)
        Font = New Drawing.Font("Segoe UI", 8.25F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(238))
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Drawing.Icon)
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmChtCreatorWaterfallWIZ"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Chart wizard"
        PanelMain.ResumeLayout(False)
        PanelCenter.ResumeLayout(False)
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        Panel8.ResumeLayout(False)
        Panel8.PerformLayout()
        CType(PboxArrow, ComponentModel.ISupportInitialize).EndInit()
        PanelStep1.ResumeLayout(False)
        PanelStep1.PerformLayout()
        PanelStep2_11.ResumeLayout(False)
        PanelStep21_1.ResumeLayout(False)
        PanelStep21_1.PerformLayout()
        PanelStep5.ResumeLayout(False)
        PanelStep5.PerformLayout()
        PanelStep3_1.ResumeLayout(False)
        PanelStep3_1.PerformLayout()
        PanelStep2_2.ResumeLayout(False)
        PanelStep2_2.PerformLayout()
        PanelStep4.ResumeLayout(False)
        Panel6.ResumeLayout(False)
        Panel6.PerformLayout()
        PanelVar.ResumeLayout(False)
        PanelVar.PerformLayout()
        ResumeLayout(False)
    End Sub

End Class
