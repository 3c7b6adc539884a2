' Layout of the line chart wizard. It has the controls of the step chart wizard but one (the
' destination caption Label1), so it is laid out as FrmChtCreatorStepWIZ.Designer.vb lays out that
' wizard. The line wizard has no resource file of its own: its button images and icon are the step
' wizard's, read from that wizard's resources.
Partial Class FrmChtCreatorLineWIZ

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmChtCreatorStepWIZ))
        CbxFormatLine14 = New ComboBox()
        TxtXaxis4 = New TextBox()
        TxtLine14 = New TextBox()
        CbxFormatLine13 = New ComboBox()
        TxtXaxis3 = New TextBox()
        TxtLine13 = New TextBox()
        CbxFormatLine12 = New ComboBox()
        TxtXaxis2 = New TextBox()
        TxtLine12 = New TextBox()
        LblScenariosFront = New Label()
        CbxFormatLine11 = New ComboBox()
        LblXlabelsFront = New Label()
        TxtXaxis1 = New TextBox()
        LblChartDataFront = New Label()
        TxtLine11 = New TextBox()
        TxtDest = New TextBox()
        BtnAxisAdd4 = New Button()
        BtnAxisCancel4 = New Button()
        BtnAxisAdd3 = New Button()
        BtnAxisCancel3 = New Button()
        BtnAxisAdd2 = New Button()
        BtnAxisCancel2 = New Button()
        BtnAxisAdd1 = New Button()
        BtnAxisCancel1 = New Button()
        BtnLineAdd14 = New Button()
        BtnLineCancel14 = New Button()
        BtnLineAdd13 = New Button()
        BtnLineCancel13 = New Button()
        BtnLineAdd12 = New Button()
        BtnLineCancel12 = New Button()
        CheckLine14 = New CheckBox()
        CheckLine13 = New CheckBox()
        CheckLine12 = New CheckBox()
        CheckLine21 = New CheckBox()
        BtnLineAdd24 = New Button()
        BtnLineCancel24 = New Button()
        BtnLineAdd23 = New Button()
        BtnLineCancel23 = New Button()
        BtnLineAdd22 = New Button()
        BtnLineCancel22 = New Button()
        BtnLineAdd21 = New Button()
        BtnLineCancel21 = New Button()
        CheckLine24 = New CheckBox()
        CheckLine23 = New CheckBox()
        CheckLine22 = New CheckBox()
        CbxFormatLine24 = New ComboBox()
        TxtLine21 = New TextBox()
        TxtLine24 = New TextBox()
        CbxFormatLine23 = New ComboBox()
        CbxFormatLine21 = New ComboBox()
        TxtLine22 = New TextBox()
        TxtLine23 = New TextBox()
        CbxFormatLine22 = New ComboBox()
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
        PboxArrow = New PictureBox()
        LblStep4 = New Label()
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
        PanelStep2_1 = New Panel()
        PanelStep21_2 = New Panel()
        CheckMarkers21 = New CheckBox()
        CheckMarkers24 = New CheckBox()
        CheckMarkers23 = New CheckBox()
        CheckMarkers22 = New CheckBox()
        CbxFormatMarkers22 = New ComboBox()
        CbxFormatMarkers24 = New ComboBox()
        CbxFormatMarkers23 = New ComboBox()
        CbxFormatMarkers21 = New ComboBox()
        Label25 = New Label()
        Label9 = New Label()
        Label10 = New Label()
        Label11 = New Label()
        PanelStep21_3 = New Panel()
        CheckMarkers31 = New CheckBox()
        CheckMarkers34 = New CheckBox()
        CheckMarkers33 = New CheckBox()
        CheckMarkers32 = New CheckBox()
        CbxFormatMarkers32 = New ComboBox()
        CbxFormatMarkers34 = New ComboBox()
        CbxFormatMarkers33 = New ComboBox()
        CbxFormatMarkers31 = New ComboBox()
        Label26 = New Label()
        CheckLine31 = New CheckBox()
        Label27 = New Label()
        Label28 = New Label()
        CbxFormatLine31 = New ComboBox()
        CheckLine34 = New CheckBox()
        CheckLine33 = New CheckBox()
        CbxFormatLine32 = New ComboBox()
        Label29 = New Label()
        CheckLine32 = New CheckBox()
        CbxFormatLine33 = New ComboBox()
        CbxFormatLine34 = New ComboBox()
        TxtLine31 = New TextBox()
        TxtLine32 = New TextBox()
        TxtLine33 = New TextBox()
        BtnLineAdd34 = New Button()
        TxtLine34 = New TextBox()
        BtnLineCancel34 = New Button()
        BtnLineAdd31 = New Button()
        BtnLineAdd32 = New Button()
        BtnLineAdd33 = New Button()
        BtnLineCancel31 = New Button()
        BtnLineCancel32 = New Button()
        BtnLineCancel33 = New Button()
        PanelStep21_4 = New Panel()
        CheckMarkers41 = New CheckBox()
        CheckMarkers44 = New CheckBox()
        CheckMarkers43 = New CheckBox()
        CheckMarkers42 = New CheckBox()
        CbxFormatMarkers42 = New ComboBox()
        CbxFormatMarkers44 = New ComboBox()
        CbxFormatMarkers43 = New ComboBox()
        CbxFormatMarkers41 = New ComboBox()
        Label30 = New Label()
        CheckLine41 = New CheckBox()
        Label31 = New Label()
        Label32 = New Label()
        CbxFormatLine41 = New ComboBox()
        CheckLine44 = New CheckBox()
        CheckLine43 = New CheckBox()
        CbxFormatLine42 = New ComboBox()
        Label33 = New Label()
        CheckLine42 = New CheckBox()
        CbxFormatLine43 = New ComboBox()
        CbxFormatLine44 = New ComboBox()
        TxtLine41 = New TextBox()
        TxtLine42 = New TextBox()
        TxtLine43 = New TextBox()
        BtnLineAdd44 = New Button()
        TxtLine44 = New TextBox()
        BtnLineCancel44 = New Button()
        BtnLineAdd41 = New Button()
        BtnLineAdd42 = New Button()
        BtnLineAdd43 = New Button()
        BtnLineCancel41 = New Button()
        BtnLineCancel42 = New Button()
        BtnLineCancel43 = New Button()
        PanelStep21_5 = New Panel()
        CheckMarkers51 = New CheckBox()
        CheckMarkers54 = New CheckBox()
        CheckMarkers53 = New CheckBox()
        CheckMarkers52 = New CheckBox()
        CbxFormatMarkers52 = New ComboBox()
        CbxFormatMarkers54 = New ComboBox()
        CbxFormatMarkers53 = New ComboBox()
        CbxFormatMarkers51 = New ComboBox()
        Label34 = New Label()
        CheckLine51 = New CheckBox()
        Label35 = New Label()
        Label36 = New Label()
        CbxFormatLine51 = New ComboBox()
        CheckLine54 = New CheckBox()
        CheckLine53 = New CheckBox()
        CbxFormatLine52 = New ComboBox()
        Label37 = New Label()
        CheckLine52 = New CheckBox()
        CbxFormatLine53 = New ComboBox()
        CbxFormatLine54 = New ComboBox()
        TxtLine51 = New TextBox()
        TxtLine52 = New TextBox()
        TxtLine53 = New TextBox()
        BtnLineAdd54 = New Button()
        TxtLine54 = New TextBox()
        BtnLineCancel54 = New Button()
        BtnLineAdd51 = New Button()
        BtnLineAdd52 = New Button()
        BtnLineAdd53 = New Button()
        BtnLineCancel51 = New Button()
        BtnLineCancel52 = New Button()
        BtnLineCancel53 = New Button()
        PanelStep21_6 = New Panel()
        CheckMarkers61 = New CheckBox()
        CheckMarkers64 = New CheckBox()
        CheckMarkers63 = New CheckBox()
        CheckMarkers62 = New CheckBox()
        CbxFormatMarkers62 = New ComboBox()
        CbxFormatMarkers64 = New ComboBox()
        CbxFormatMarkers63 = New ComboBox()
        CbxFormatMarkers61 = New ComboBox()
        Label38 = New Label()
        CheckLine61 = New CheckBox()
        Label39 = New Label()
        Label40 = New Label()
        CbxFormatLine61 = New ComboBox()
        CheckLine64 = New CheckBox()
        CheckLine63 = New CheckBox()
        CbxFormatLine62 = New ComboBox()
        Label41 = New Label()
        CheckLine62 = New CheckBox()
        CbxFormatLine63 = New ComboBox()
        CbxFormatLine64 = New ComboBox()
        TxtLine61 = New TextBox()
        TxtLine62 = New TextBox()
        TxtLine63 = New TextBox()
        BtnLineAdd64 = New Button()
        TxtLine64 = New TextBox()
        BtnLineCancel64 = New Button()
        BtnLineAdd61 = New Button()
        BtnLineAdd62 = New Button()
        BtnLineAdd63 = New Button()
        BtnLineCancel61 = New Button()
        BtnLineCancel62 = New Button()
        BtnLineCancel63 = New Button()
        Panel1 = New Panel()
        PanelStep21_1 = New Panel()
        CheckMarkers11 = New CheckBox()
        CheckMarkers14 = New CheckBox()
        CheckMarkers13 = New CheckBox()
        CheckMarkers12 = New CheckBox()
        CbxFormatMarkers12 = New ComboBox()
        CbxFormatMarkers14 = New ComboBox()
        CbxFormatMarkers13 = New ComboBox()
        CbxFormatMarkers11 = New ComboBox()
        Label24 = New Label()
        Label8 = New Label()
        BtnLineAdd11 = New Button()
        BtnLineCancel11 = New Button()
        Label4 = New Label()
        BtnChangeLineNext = New Button()
        Label2 = New Label()
        BtnChangeLinePrevious = New Button()
        BtnCreate = New Button()
        PanelStep4 = New Panel()
        Label19 = New Label()
        PanelStep3_1 = New Panel()
        CheckAxis4 = New CheckBox()
        CheckAxis3 = New CheckBox()
        CheckAxis2 = New CheckBox()
        CheckAxis1 = New CheckBox()
        Label12 = New Label()
        PanelStep2_2 = New Panel()
        CheckPivotMarkers6 = New CheckBox()
        CbxPivotMarkersFormat6 = New ComboBox()
        CheckPivotMarkers5 = New CheckBox()
        CbxPivotMarkersFormat5 = New ComboBox()
        CheckPivotMarkers4 = New CheckBox()
        CbxPivotMarkersFormat4 = New ComboBox()
        CheckPivotMarkers3 = New CheckBox()
        CbxPivotMarkersFormat3 = New ComboBox()
        CheckPivotMarkers2 = New CheckBox()
        CbxPivotMarkersFormat2 = New ComboBox()
        CheckPivotMarkers1 = New CheckBox()
        CbxPivotMarkersFormat1 = New ComboBox()
        Label42 = New Label()
        Panel2 = New Panel()
        CheckPivotLine6 = New CheckBox()
        Label23 = New Label()
        CheckPivotLine5 = New CheckBox()
        Label22 = New Label()
        CheckPivotLine4 = New CheckBox()
        Label21 = New Label()
        CheckPivotLine3 = New CheckBox()
        Label5 = New Label()
        CbxDataPivotFormat6 = New ComboBox()
        CbxDataPivotName6 = New ComboBox()
        CbxDataPivotFormat5 = New ComboBox()
        CbxDataPivotName5 = New ComboBox()
        CbxDataPivotFormat4 = New ComboBox()
        CbxDataPivotName4 = New ComboBox()
        CbxDataPivotFormat3 = New ComboBox()
        CbxDataPivotName3 = New ComboBox()
        Label18 = New Label()
        CheckPivotLine2 = New CheckBox()
        Panel3 = New Panel()
        Label17 = New Label()
        CheckAxisPivot = New CheckBox()
        CbxDataPivotFormat2 = New ComboBox()
        CbxDataPivotName2 = New ComboBox()
        CheckGrandTotal = New CheckBox()
        CheckSmartSort = New CheckBox()
        Label13 = New Label()
        Label14 = New Label()
        CbxDataPivotFormat1 = New ComboBox()
        Label15 = New Label()
        Label16 = New Label()
        CbxDataPivotName1 = New ComboBox()
        CbxDataPivotName = New ComboBox()
        Label20 = New Label()
        PanelMain.SuspendLayout()
        PanelCenter.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        Panel8.SuspendLayout()
        CType(PboxArrow, ComponentModel.ISupportInitialize).BeginInit()
        PanelStep1.SuspendLayout()
        PanelStep2_1.SuspendLayout()
        PanelStep21_2.SuspendLayout()
        PanelStep21_3.SuspendLayout()
        PanelStep21_4.SuspendLayout()
        PanelStep21_5.SuspendLayout()
        PanelStep21_6.SuspendLayout()
        PanelStep21_1.SuspendLayout()
        PanelStep4.SuspendLayout()
        PanelStep3_1.SuspendLayout()
        PanelStep2_2.SuspendLayout()
        SuspendLayout()
        ' 
        ' CbxFormatLine14
        ' 
        CbxFormatLine14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine14.FormattingEnabled = True
        CbxFormatLine14.Location = New Point(296, 162)
        CbxFormatLine14.Name = "CbxFormatLine14"
        CbxFormatLine14.Size = New Size(150, 25)
        CbxFormatLine14.TabIndex = 61
        CbxFormatLine14.TabStop = False
        ' 
        ' TxtXaxis4
        ' 
        TxtXaxis4.BackColor = SystemColors.Window
        TxtXaxis4.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis4.Location = New Point(49, 188)
        TxtXaxis4.Name = "TxtXaxis4"
        TxtXaxis4.ReadOnly = True
        TxtXaxis4.Size = New Size(150, 25)
        TxtXaxis4.TabIndex = 58
        TxtXaxis4.TabStop = False
        ' 
        ' TxtLine14
        ' 
        TxtLine14.BackColor = SystemColors.Window
        TxtLine14.BorderStyle = BorderStyle.FixedSingle
        TxtLine14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine14.Location = New Point(49, 162)
        TxtLine14.Name = "TxtLine14"
        TxtLine14.ReadOnly = True
        TxtLine14.Size = New Size(150, 25)
        TxtLine14.TabIndex = 55
        TxtLine14.TabStop = False
        ' 
        ' CbxFormatLine13
        ' 
        CbxFormatLine13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine13.FormattingEnabled = True
        CbxFormatLine13.Location = New Point(296, 131)
        CbxFormatLine13.Name = "CbxFormatLine13"
        CbxFormatLine13.Size = New Size(150, 25)
        CbxFormatLine13.TabIndex = 54
        CbxFormatLine13.TabStop = False
        ' 
        ' TxtXaxis3
        ' 
        TxtXaxis3.BackColor = SystemColors.Window
        TxtXaxis3.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis3.Location = New Point(49, 157)
        TxtXaxis3.Name = "TxtXaxis3"
        TxtXaxis3.ReadOnly = True
        TxtXaxis3.Size = New Size(150, 25)
        TxtXaxis3.TabIndex = 51
        TxtXaxis3.TabStop = False
        ' 
        ' TxtLine13
        ' 
        TxtLine13.BackColor = SystemColors.Window
        TxtLine13.BorderStyle = BorderStyle.FixedSingle
        TxtLine13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine13.Location = New Point(49, 131)
        TxtLine13.Name = "TxtLine13"
        TxtLine13.ReadOnly = True
        TxtLine13.Size = New Size(150, 25)
        TxtLine13.TabIndex = 48
        TxtLine13.TabStop = False
        ' 
        ' CbxFormatLine12
        ' 
        CbxFormatLine12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine12.FormattingEnabled = True
        CbxFormatLine12.Location = New Point(296, 100)
        CbxFormatLine12.Name = "CbxFormatLine12"
        CbxFormatLine12.Size = New Size(150, 25)
        CbxFormatLine12.TabIndex = 47
        CbxFormatLine12.TabStop = False
        ' 
        ' TxtXaxis2
        ' 
        TxtXaxis2.BackColor = SystemColors.Window
        TxtXaxis2.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis2.Location = New Point(49, 126)
        TxtXaxis2.Name = "TxtXaxis2"
        TxtXaxis2.ReadOnly = True
        TxtXaxis2.Size = New Size(150, 25)
        TxtXaxis2.TabIndex = 44
        TxtXaxis2.TabStop = False
        ' 
        ' TxtLine12
        ' 
        TxtLine12.BackColor = SystemColors.Window
        TxtLine12.BorderStyle = BorderStyle.FixedSingle
        TxtLine12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine12.Location = New Point(49, 100)
        TxtLine12.Name = "TxtLine12"
        TxtLine12.ReadOnly = True
        TxtLine12.Size = New Size(150, 25)
        TxtLine12.TabIndex = 41
        TxtLine12.TabStop = False
        ' 
        ' LblScenariosFront
        ' 
        LblScenariosFront.AutoSize = True
        LblScenariosFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblScenariosFront.Location = New Point(293, 43)
        LblScenariosFront.Name = "LblScenariosFront"
        LblScenariosFront.Size = New Size(163, 17)
        LblScenariosFront.TabIndex = 40
        LblScenariosFront.Text = "Select formatting scenario:"
        ' 
        ' CbxFormatLine11
        ' 
        CbxFormatLine11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine11.FormattingEnabled = True
        CbxFormatLine11.Location = New Point(296, 69)
        CbxFormatLine11.Name = "CbxFormatLine11"
        CbxFormatLine11.Size = New Size(150, 25)
        CbxFormatLine11.TabIndex = 39
        CbxFormatLine11.TabStop = False
        ' 
        ' LblXlabelsFront
        ' 
        LblXlabelsFront.AutoSize = True
        LblXlabelsFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblXlabelsFront.Location = New Point(46, 72)
        LblXlabelsFront.Name = "LblXlabelsFront"
        LblXlabelsFront.Size = New Size(138, 17)
        LblXlabelsFront.TabIndex = 38
        LblXlabelsFront.Text = "Select category labels:"
        ' 
        ' TxtXaxis1
        ' 
        TxtXaxis1.BackColor = SystemColors.Window
        TxtXaxis1.BorderStyle = BorderStyle.FixedSingle
        TxtXaxis1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtXaxis1.Location = New Point(49, 95)
        TxtXaxis1.Name = "TxtXaxis1"
        TxtXaxis1.ReadOnly = True
        TxtXaxis1.Size = New Size(150, 25)
        TxtXaxis1.TabIndex = 35
        TxtXaxis1.TabStop = False
        ' 
        ' LblChartDataFront
        ' 
        LblChartDataFront.AutoSize = True
        LblChartDataFront.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblChartDataFront.Location = New Point(46, 43)
        LblChartDataFront.Name = "LblChartDataFront"
        LblChartDataFront.Size = New Size(108, 17)
        LblChartDataFront.TabIndex = 10
        LblChartDataFront.Text = "Select chart data:"
        ' 
        ' TxtLine11
        ' 
        TxtLine11.BackColor = SystemColors.Window
        TxtLine11.BorderStyle = BorderStyle.FixedSingle
        TxtLine11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine11.Location = New Point(49, 69)
        TxtLine11.Name = "TxtLine11"
        TxtLine11.ReadOnly = True
        TxtLine11.Size = New Size(150, 25)
        TxtLine11.TabIndex = 7
        TxtLine11.TabStop = False
        ' 
        ' TxtDest
        ' 
        TxtDest.BackColor = SystemColors.Window
        TxtDest.BorderStyle = BorderStyle.FixedSingle
        TxtDest.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtDest.Location = New Point(49, 95)
        TxtDest.Name = "TxtDest"
        TxtDest.ReadOnly = True
        TxtDest.Size = New Size(150, 25)
        TxtDest.TabIndex = 11
        TxtDest.TabStop = False
        ' 
        ' BtnAxisAdd4
        ' 
        BtnAxisAdd4.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd4.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd4.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd4.FlatStyle = FlatStyle.Flat
        BtnAxisAdd4.Image = CType(resources.GetObject("BtnAxisAdd4.Image"), Image)
        BtnAxisAdd4.Location = New Point(205, 188)
        BtnAxisAdd4.Name = "BtnAxisAdd4"
        BtnAxisAdd4.Size = New Size(25, 25)
        BtnAxisAdd4.TabIndex = 101
        BtnAxisAdd4.TabStop = False
        BtnAxisAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel4
        ' 
        BtnAxisCancel4.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel4.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel4.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel4.FlatStyle = FlatStyle.Flat
        BtnAxisCancel4.Image = CType(resources.GetObject("BtnAxisCancel4.Image"), Image)
        BtnAxisCancel4.Location = New Point(236, 188)
        BtnAxisCancel4.Name = "BtnAxisCancel4"
        BtnAxisCancel4.Size = New Size(25, 25)
        BtnAxisCancel4.TabIndex = 100
        BtnAxisCancel4.TabStop = False
        BtnAxisCancel4.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd3
        ' 
        BtnAxisAdd3.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd3.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd3.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd3.FlatStyle = FlatStyle.Flat
        BtnAxisAdd3.Image = CType(resources.GetObject("BtnAxisAdd3.Image"), Image)
        BtnAxisAdd3.Location = New Point(205, 157)
        BtnAxisAdd3.Name = "BtnAxisAdd3"
        BtnAxisAdd3.Size = New Size(25, 25)
        BtnAxisAdd3.TabIndex = 99
        BtnAxisAdd3.TabStop = False
        BtnAxisAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel3
        ' 
        BtnAxisCancel3.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel3.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel3.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel3.FlatStyle = FlatStyle.Flat
        BtnAxisCancel3.Image = CType(resources.GetObject("BtnAxisCancel3.Image"), Image)
        BtnAxisCancel3.Location = New Point(236, 157)
        BtnAxisCancel3.Name = "BtnAxisCancel3"
        BtnAxisCancel3.Size = New Size(25, 25)
        BtnAxisCancel3.TabIndex = 98
        BtnAxisCancel3.TabStop = False
        BtnAxisCancel3.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd2
        ' 
        BtnAxisAdd2.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd2.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd2.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd2.FlatStyle = FlatStyle.Flat
        BtnAxisAdd2.Image = CType(resources.GetObject("BtnAxisAdd2.Image"), Image)
        BtnAxisAdd2.Location = New Point(205, 126)
        BtnAxisAdd2.Name = "BtnAxisAdd2"
        BtnAxisAdd2.Size = New Size(25, 25)
        BtnAxisAdd2.TabIndex = 97
        BtnAxisAdd2.TabStop = False
        BtnAxisAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel2
        ' 
        BtnAxisCancel2.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel2.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel2.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel2.FlatStyle = FlatStyle.Flat
        BtnAxisCancel2.Image = CType(resources.GetObject("BtnAxisCancel2.Image"), Image)
        BtnAxisCancel2.Location = New Point(236, 126)
        BtnAxisCancel2.Name = "BtnAxisCancel2"
        BtnAxisCancel2.Size = New Size(25, 25)
        BtnAxisCancel2.TabIndex = 96
        BtnAxisCancel2.TabStop = False
        BtnAxisCancel2.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisAdd1
        ' 
        BtnAxisAdd1.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisAdd1.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisAdd1.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisAdd1.FlatStyle = FlatStyle.Flat
        BtnAxisAdd1.Image = CType(resources.GetObject("BtnAxisAdd1.Image"), Image)
        BtnAxisAdd1.Location = New Point(205, 95)
        BtnAxisAdd1.Name = "BtnAxisAdd1"
        BtnAxisAdd1.Size = New Size(25, 25)
        BtnAxisAdd1.TabIndex = 95
        BtnAxisAdd1.TabStop = False
        BtnAxisAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnAxisCancel1
        ' 
        BtnAxisCancel1.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnAxisCancel1.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnAxisCancel1.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnAxisCancel1.FlatStyle = FlatStyle.Flat
        BtnAxisCancel1.Image = CType(resources.GetObject("BtnAxisCancel1.Image"), Image)
        BtnAxisCancel1.Location = New Point(236, 95)
        BtnAxisCancel1.Name = "BtnAxisCancel1"
        BtnAxisCancel1.Size = New Size(25, 25)
        BtnAxisCancel1.TabIndex = 94
        BtnAxisCancel1.TabStop = False
        BtnAxisCancel1.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd14
        ' 
        BtnLineAdd14.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd14.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd14.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd14.FlatStyle = FlatStyle.Flat
        BtnLineAdd14.Image = CType(resources.GetObject("BtnLineAdd14.Image"), Image)
        BtnLineAdd14.Location = New Point(205, 162)
        BtnLineAdd14.Name = "BtnLineAdd14"
        BtnLineAdd14.Size = New Size(25, 25)
        BtnLineAdd14.TabIndex = 93
        BtnLineAdd14.TabStop = False
        BtnLineAdd14.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel14
        ' 
        BtnLineCancel14.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel14.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel14.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel14.FlatStyle = FlatStyle.Flat
        BtnLineCancel14.Image = CType(resources.GetObject("BtnLineCancel14.Image"), Image)
        BtnLineCancel14.Location = New Point(236, 162)
        BtnLineCancel14.Name = "BtnLineCancel14"
        BtnLineCancel14.Size = New Size(25, 25)
        BtnLineCancel14.TabIndex = 92
        BtnLineCancel14.TabStop = False
        BtnLineCancel14.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd13
        ' 
        BtnLineAdd13.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd13.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd13.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd13.FlatStyle = FlatStyle.Flat
        BtnLineAdd13.Image = CType(resources.GetObject("BtnLineAdd13.Image"), Image)
        BtnLineAdd13.Location = New Point(205, 131)
        BtnLineAdd13.Name = "BtnLineAdd13"
        BtnLineAdd13.Size = New Size(25, 25)
        BtnLineAdd13.TabIndex = 91
        BtnLineAdd13.TabStop = False
        BtnLineAdd13.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel13
        ' 
        BtnLineCancel13.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel13.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel13.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel13.FlatStyle = FlatStyle.Flat
        BtnLineCancel13.Image = CType(resources.GetObject("BtnLineCancel13.Image"), Image)
        BtnLineCancel13.Location = New Point(236, 131)
        BtnLineCancel13.Name = "BtnLineCancel13"
        BtnLineCancel13.Size = New Size(25, 25)
        BtnLineCancel13.TabIndex = 90
        BtnLineCancel13.TabStop = False
        BtnLineCancel13.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd12
        ' 
        BtnLineAdd12.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd12.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd12.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd12.FlatStyle = FlatStyle.Flat
        BtnLineAdd12.Image = CType(resources.GetObject("BtnLineAdd12.Image"), Image)
        BtnLineAdd12.Location = New Point(205, 100)
        BtnLineAdd12.Name = "BtnLineAdd12"
        BtnLineAdd12.Size = New Size(25, 25)
        BtnLineAdd12.TabIndex = 89
        BtnLineAdd12.TabStop = False
        BtnLineAdd12.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel12
        ' 
        BtnLineCancel12.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel12.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel12.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel12.FlatStyle = FlatStyle.Flat
        BtnLineCancel12.Image = CType(resources.GetObject("BtnLineCancel12.Image"), Image)
        BtnLineCancel12.Location = New Point(236, 100)
        BtnLineCancel12.Name = "BtnLineCancel12"
        BtnLineCancel12.Size = New Size(25, 25)
        BtnLineCancel12.TabIndex = 88
        BtnLineCancel12.TabStop = False
        BtnLineCancel12.UseVisualStyleBackColor = True
        ' 
        ' CheckLine14
        ' 
        CheckLine14.AutoSize = True
        CheckLine14.Location = New Point(28, 167)
        CheckLine14.Name = "CheckLine14"
        CheckLine14.Size = New Size(15, 14)
        CheckLine14.TabIndex = 68
        CheckLine14.TabStop = False
        CheckLine14.UseVisualStyleBackColor = True
        ' 
        ' CheckLine13
        ' 
        CheckLine13.AutoSize = True
        CheckLine13.Location = New Point(28, 136)
        CheckLine13.Name = "CheckLine13"
        CheckLine13.Size = New Size(15, 14)
        CheckLine13.TabIndex = 67
        CheckLine13.TabStop = False
        CheckLine13.UseVisualStyleBackColor = True
        ' 
        ' CheckLine12
        ' 
        CheckLine12.AutoSize = True
        CheckLine12.Location = New Point(28, 105)
        CheckLine12.Name = "CheckLine12"
        CheckLine12.Size = New Size(15, 14)
        CheckLine12.TabIndex = 66
        CheckLine12.TabStop = False
        CheckLine12.UseVisualStyleBackColor = True
        ' 
        ' CheckLine21
        ' 
        CheckLine21.AutoSize = True
        CheckLine21.Location = New Point(28, 74)
        CheckLine21.Name = "CheckLine21"
        CheckLine21.Size = New Size(15, 14)
        CheckLine21.TabIndex = 103
        CheckLine21.TabStop = False
        CheckLine21.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd24
        ' 
        BtnLineAdd24.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd24.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd24.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd24.FlatStyle = FlatStyle.Flat
        BtnLineAdd24.Image = CType(resources.GetObject("BtnLineAdd24.Image"), Image)
        BtnLineAdd24.Location = New Point(205, 162)
        BtnLineAdd24.Name = "BtnLineAdd24"
        BtnLineAdd24.Size = New Size(25, 25)
        BtnLineAdd24.TabIndex = 101
        BtnLineAdd24.TabStop = False
        BtnLineAdd24.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel24
        ' 
        BtnLineCancel24.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel24.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel24.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel24.FlatStyle = FlatStyle.Flat
        BtnLineCancel24.Image = CType(resources.GetObject("BtnLineCancel24.Image"), Image)
        BtnLineCancel24.Location = New Point(236, 162)
        BtnLineCancel24.Name = "BtnLineCancel24"
        BtnLineCancel24.Size = New Size(25, 25)
        BtnLineCancel24.TabIndex = 100
        BtnLineCancel24.TabStop = False
        BtnLineCancel24.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd23
        ' 
        BtnLineAdd23.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd23.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd23.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd23.FlatStyle = FlatStyle.Flat
        BtnLineAdd23.Image = CType(resources.GetObject("BtnLineAdd23.Image"), Image)
        BtnLineAdd23.Location = New Point(205, 131)
        BtnLineAdd23.Name = "BtnLineAdd23"
        BtnLineAdd23.Size = New Size(25, 25)
        BtnLineAdd23.TabIndex = 99
        BtnLineAdd23.TabStop = False
        BtnLineAdd23.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel23
        ' 
        BtnLineCancel23.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel23.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel23.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel23.FlatStyle = FlatStyle.Flat
        BtnLineCancel23.Image = CType(resources.GetObject("BtnLineCancel23.Image"), Image)
        BtnLineCancel23.Location = New Point(236, 131)
        BtnLineCancel23.Name = "BtnLineCancel23"
        BtnLineCancel23.Size = New Size(25, 25)
        BtnLineCancel23.TabIndex = 98
        BtnLineCancel23.TabStop = False
        BtnLineCancel23.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd22
        ' 
        BtnLineAdd22.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd22.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd22.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd22.FlatStyle = FlatStyle.Flat
        BtnLineAdd22.Image = CType(resources.GetObject("BtnLineAdd22.Image"), Image)
        BtnLineAdd22.Location = New Point(205, 100)
        BtnLineAdd22.Name = "BtnLineAdd22"
        BtnLineAdd22.Size = New Size(25, 25)
        BtnLineAdd22.TabIndex = 97
        BtnLineAdd22.TabStop = False
        BtnLineAdd22.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel22
        ' 
        BtnLineCancel22.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel22.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel22.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel22.FlatStyle = FlatStyle.Flat
        BtnLineCancel22.Image = CType(resources.GetObject("BtnLineCancel22.Image"), Image)
        BtnLineCancel22.Location = New Point(236, 100)
        BtnLineCancel22.Name = "BtnLineCancel22"
        BtnLineCancel22.Size = New Size(25, 25)
        BtnLineCancel22.TabIndex = 96
        BtnLineCancel22.TabStop = False
        BtnLineCancel22.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd21
        ' 
        BtnLineAdd21.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd21.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd21.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd21.FlatStyle = FlatStyle.Flat
        BtnLineAdd21.Image = CType(resources.GetObject("BtnLineAdd21.Image"), Image)
        BtnLineAdd21.Location = New Point(205, 69)
        BtnLineAdd21.Name = "BtnLineAdd21"
        BtnLineAdd21.Size = New Size(25, 25)
        BtnLineAdd21.TabIndex = 95
        BtnLineAdd21.TabStop = False
        BtnLineAdd21.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel21
        ' 
        BtnLineCancel21.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel21.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel21.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel21.FlatStyle = FlatStyle.Flat
        BtnLineCancel21.Image = CType(resources.GetObject("BtnLineCancel21.Image"), Image)
        BtnLineCancel21.Location = New Point(236, 69)
        BtnLineCancel21.Name = "BtnLineCancel21"
        BtnLineCancel21.Size = New Size(25, 25)
        BtnLineCancel21.TabIndex = 94
        BtnLineCancel21.TabStop = False
        BtnLineCancel21.UseVisualStyleBackColor = True
        ' 
        ' CheckLine24
        ' 
        CheckLine24.AutoSize = True
        CheckLine24.Location = New Point(28, 167)
        CheckLine24.Name = "CheckLine24"
        CheckLine24.Size = New Size(15, 14)
        CheckLine24.TabIndex = 65
        CheckLine24.TabStop = False
        CheckLine24.UseVisualStyleBackColor = True
        ' 
        ' CheckLine23
        ' 
        CheckLine23.AutoSize = True
        CheckLine23.Location = New Point(28, 136)
        CheckLine23.Name = "CheckLine23"
        CheckLine23.Size = New Size(15, 14)
        CheckLine23.TabIndex = 64
        CheckLine23.TabStop = False
        CheckLine23.UseVisualStyleBackColor = True
        ' 
        ' CheckLine22
        ' 
        CheckLine22.AutoSize = True
        CheckLine22.Location = New Point(28, 105)
        CheckLine22.Name = "CheckLine22"
        CheckLine22.Size = New Size(15, 14)
        CheckLine22.TabIndex = 63
        CheckLine22.TabStop = False
        CheckLine22.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine24
        ' 
        CbxFormatLine24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine24.FormattingEnabled = True
        CbxFormatLine24.Location = New Point(296, 162)
        CbxFormatLine24.Name = "CbxFormatLine24"
        CbxFormatLine24.Size = New Size(150, 25)
        CbxFormatLine24.TabIndex = 61
        CbxFormatLine24.TabStop = False
        ' 
        ' TxtLine21
        ' 
        TxtLine21.BackColor = SystemColors.Window
        TxtLine21.BorderStyle = BorderStyle.FixedSingle
        TxtLine21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine21.Location = New Point(49, 69)
        TxtLine21.Name = "TxtLine21"
        TxtLine21.ReadOnly = True
        TxtLine21.Size = New Size(150, 25)
        TxtLine21.TabIndex = 7
        TxtLine21.TabStop = False
        ' 
        ' TxtLine24
        ' 
        TxtLine24.BackColor = SystemColors.Window
        TxtLine24.BorderStyle = BorderStyle.FixedSingle
        TxtLine24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine24.Location = New Point(49, 162)
        TxtLine24.Name = "TxtLine24"
        TxtLine24.ReadOnly = True
        TxtLine24.Size = New Size(150, 25)
        TxtLine24.TabIndex = 55
        TxtLine24.TabStop = False
        ' 
        ' CbxFormatLine23
        ' 
        CbxFormatLine23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine23.FormattingEnabled = True
        CbxFormatLine23.Location = New Point(296, 131)
        CbxFormatLine23.Name = "CbxFormatLine23"
        CbxFormatLine23.Size = New Size(150, 25)
        CbxFormatLine23.TabIndex = 54
        CbxFormatLine23.TabStop = False
        ' 
        ' CbxFormatLine21
        ' 
        CbxFormatLine21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine21.FormattingEnabled = True
        CbxFormatLine21.Location = New Point(296, 69)
        CbxFormatLine21.Name = "CbxFormatLine21"
        CbxFormatLine21.Size = New Size(150, 25)
        CbxFormatLine21.TabIndex = 39
        CbxFormatLine21.TabStop = False
        ' 
        ' TxtLine22
        ' 
        TxtLine22.BackColor = SystemColors.Window
        TxtLine22.BorderStyle = BorderStyle.FixedSingle
        TxtLine22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine22.Location = New Point(49, 100)
        TxtLine22.Name = "TxtLine22"
        TxtLine22.ReadOnly = True
        TxtLine22.Size = New Size(150, 25)
        TxtLine22.TabIndex = 41
        TxtLine22.TabStop = False
        ' 
        ' TxtLine23
        ' 
        TxtLine23.BackColor = SystemColors.Window
        TxtLine23.BorderStyle = BorderStyle.FixedSingle
        TxtLine23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine23.Location = New Point(49, 131)
        TxtLine23.Name = "TxtLine23"
        TxtLine23.ReadOnly = True
        TxtLine23.Size = New Size(150, 25)
        TxtLine23.TabIndex = 48
        TxtLine23.TabStop = False
        ' 
        ' CbxFormatLine22
        ' 
        CbxFormatLine22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine22.FormattingEnabled = True
        CbxFormatLine22.Location = New Point(296, 100)
        CbxFormatLine22.Name = "CbxFormatLine22"
        CbxFormatLine22.Size = New Size(150, 25)
        CbxFormatLine22.TabIndex = 47
        CbxFormatLine22.TabStop = False
        ' 
        ' BtnDestAdd
        ' 
        BtnDestAdd.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnDestAdd.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnDestAdd.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnDestAdd.FlatStyle = FlatStyle.Flat
        BtnDestAdd.Image = CType(resources.GetObject("BtnDestAdd.Image"), Image)
        BtnDestAdd.Location = New Point(205, 95)
        BtnDestAdd.Name = "BtnDestAdd"
        BtnDestAdd.Size = New Size(25, 25)
        BtnDestAdd.TabIndex = 97
        BtnDestAdd.TabStop = False
        BtnDestAdd.UseVisualStyleBackColor = True
        ' 
        ' BtnDestCancel
        ' 
        BtnDestCancel.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnDestCancel.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnDestCancel.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnDestCancel.FlatStyle = FlatStyle.Flat
        BtnDestCancel.Image = CType(resources.GetObject("BtnDestCancel.Image"), Image)
        BtnDestCancel.Location = New Point(236, 95)
        BtnDestCancel.Name = "BtnDestCancel"
        BtnDestCancel.Size = New Size(25, 25)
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
        PanelMain.Location = New Point(12, 12)
        PanelMain.Name = "PanelMain"
        PanelMain.Size = New Size(960, 588)
        PanelMain.TabIndex = 99
        ' 
        ' PanelCenter
        ' 
        PanelCenter.Controls.Add(PictureBox1)
        PanelCenter.Controls.Add(Label3)
        PanelCenter.Location = New Point(208, 93)
        PanelCenter.Name = "PanelCenter"
        PanelCenter.Size = New Size(740, 442)
        PanelCenter.TabIndex = 110
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = My.Resources.Resources.velbenoSTEP
        PictureBox1.Location = New Point(28, 128)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(700, 300)
        PictureBox1.TabIndex = 117
        PictureBox1.TabStop = False
        ' 
        ' Label3
        ' 
        Label3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label3.ForeColor = Color.Black
        Label3.Location = New Point(25, 25)
        Label3.Name = "Label3"
        Label3.Size = New Size(655, 105)
        Label3.TabIndex = 116
        Label3.Text = resources.GetString("Label3.Text")
        ' 
        ' LblTitle
        ' 
        LblTitle.Font = New Font("Segoe UI Semibold", 14.25F, FontStyle.Bold)
        LblTitle.ForeColor = Color.Black
        LblTitle.Location = New Point(213, 32)
        LblTitle.Name = "LblTitle"
        LblTitle.Size = New Size(735, 31)
        LblTitle.TabIndex = 109
        LblTitle.Text = "Line chart creator"
        ' 
        ' PanelLineTop
        ' 
        PanelLineTop.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelLineTop.Location = New Point(208, 88)
        PanelLineTop.Name = "PanelLineTop"
        PanelLineTop.Size = New Size(740, 2)
        PanelLineTop.TabIndex = 104
        ' 
        ' PanelLineBottom
        ' 
        PanelLineBottom.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelLineBottom.Location = New Point(208, 539)
        PanelLineBottom.Name = "PanelLineBottom"
        PanelLineBottom.Size = New Size(740, 2)
        PanelLineBottom.TabIndex = 103
        ' 
        ' BtnCancel
        ' 
        BtnCancel.BackColor = Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnCancel.FlatAppearance.BorderSize = 0
        BtnCancel.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnCancel.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnCancel.FlatStyle = FlatStyle.Flat
        BtnCancel.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        BtnCancel.ForeColor = Color.White
        BtnCancel.ImageAlign = ContentAlignment.MiddleLeft
        BtnCancel.Location = New Point(838, 547)
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Size = New Size(110, 30)
        BtnCancel.TabIndex = 102
        BtnCancel.Text = "Cancel"
        BtnCancel.UseVisualStyleBackColor = False
        ' 
        ' BtnBack
        ' 
        BtnBack.BackColor = Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnBack.FlatAppearance.BorderSize = 0
        BtnBack.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnBack.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnBack.FlatStyle = FlatStyle.Flat
        BtnBack.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        BtnBack.ForeColor = Color.White
        BtnBack.ImageAlign = ContentAlignment.MiddleLeft
        BtnBack.Location = New Point(606, 547)
        BtnBack.Name = "BtnBack"
        BtnBack.Size = New Size(110, 30)
        BtnBack.TabIndex = 101
        BtnBack.Text = "< Back"
        BtnBack.UseVisualStyleBackColor = False
        ' 
        ' BtnNext
        ' 
        BtnNext.BackColor = Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnNext.FlatAppearance.BorderSize = 0
        BtnNext.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnNext.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnNext.FlatStyle = FlatStyle.Flat
        BtnNext.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        BtnNext.ForeColor = Color.White
        BtnNext.ImageAlign = ContentAlignment.MiddleLeft
        BtnNext.Location = New Point(722, 547)
        BtnNext.Name = "BtnNext"
        BtnNext.Size = New Size(110, 30)
        BtnNext.TabIndex = 100
        BtnNext.Text = "Next >"
        BtnNext.UseVisualStyleBackColor = False
        ' 
        ' Panel8
        ' 
        Panel8.BackColor = Color.FromArgb(CByte(56), CByte(114), CByte(70))
        Panel8.BackgroundImage = My.Resources.Resources.BackgroundGreen
        Panel8.BackgroundImageLayout = ImageLayout.Stretch
        Panel8.Controls.Add(PboxArrow)
        Panel8.Controls.Add(LblStep4)
        Panel8.Controls.Add(Panel5)
        Panel8.Controls.Add(LblStep1)
        Panel8.Controls.Add(LblStep0)
        Panel8.Controls.Add(LblStep3)
        Panel8.Controls.Add(LblStep2)
        Panel8.Dock = DockStyle.Left
        Panel8.Location = New Point(0, 0)
        Panel8.Name = "Panel8"
        Panel8.Size = New Size(200, 588)
        Panel8.TabIndex = 0
        ' 
        ' PboxArrow
        ' 
        PboxArrow.Image = My.Resources.Resources.ArrowWizard_18
        PboxArrow.Location = New Point(13, 121)
        PboxArrow.Name = "PboxArrow"
        PboxArrow.Size = New Size(20, 20)
        PboxArrow.TabIndex = 0
        PboxArrow.TabStop = False
        ' 
        ' LblStep4
        ' 
        LblStep4.AutoSize = True
        LblStep4.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep4.ForeColor = Color.White
        LblStep4.Location = New Point(35, 320)
        LblStep4.Name = "LblStep4"
        LblStep4.Size = New Size(85, 20)
        LblStep4.TabIndex = 111
        LblStep4.Text = "Finalization"
        ' 
        ' Panel5
        ' 
        Panel5.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel5.Location = New Point(206, 308)
        Panel5.Name = "Panel5"
        Panel5.Size = New Size(819, 2)
        Panel5.TabIndex = 110
        ' 
        ' LblStep1
        ' 
        LblStep1.AutoSize = True
        LblStep1.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep1.ForeColor = Color.White
        LblStep1.Location = New Point(35, 170)
        LblStep1.Name = "LblStep1"
        LblStep1.Size = New Size(87, 20)
        LblStep1.TabIndex = 109
        LblStep1.Text = "Source type"
        ' 
        ' LblStep0
        ' 
        LblStep0.AutoSize = True
        LblStep0.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LblStep0.ForeColor = Color.White
        LblStep0.Location = New Point(35, 120)
        LblStep0.Name = "LblStep0"
        LblStep0.Size = New Size(74, 20)
        LblStep0.TabIndex = 107
        LblStep0.Text = "Welcome"
        ' 
        ' LblStep3
        ' 
        LblStep3.AutoSize = True
        LblStep3.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep3.ForeColor = Color.White
        LblStep3.Location = New Point(35, 270)
        LblStep3.Name = "LblStep3"
        LblStep3.Size = New Size(80, 20)
        LblStep3.TabIndex = 106
        LblStep3.Text = "Categories"
        ' 
        ' LblStep2
        ' 
        LblStep2.AutoSize = True
        LblStep2.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep2.ForeColor = Color.White
        LblStep2.Location = New Point(35, 220)
        LblStep2.Name = "LblStep2"
        LblStep2.Size = New Size(78, 20)
        LblStep2.TabIndex = 105
        LblStep2.Text = "Chart data"
        ' 
        ' PanelOutlineBottom
        ' 
        PanelOutlineBottom.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineBottom.Location = New Point(12, 600)
        PanelOutlineBottom.Name = "PanelOutlineBottom"
        PanelOutlineBottom.Size = New Size(960, 1)
        PanelOutlineBottom.TabIndex = 110
        ' 
        ' PanelOutlineTop
        ' 
        PanelOutlineTop.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineTop.Location = New Point(12, 12)
        PanelOutlineTop.Name = "PanelOutlineTop"
        PanelOutlineTop.Size = New Size(960, 1)
        PanelOutlineTop.TabIndex = 111
        ' 
        ' PanelOutlineRight
        ' 
        PanelOutlineRight.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        PanelOutlineRight.Location = New Point(972, 12)
        PanelOutlineRight.Name = "PanelOutlineRight"
        PanelOutlineRight.Size = New Size(1, 588)
        PanelOutlineRight.TabIndex = 111
        ' 
        ' PanelStep1
        ' 
        PanelStep1.Controls.Add(RadioPivot)
        PanelStep1.Controls.Add(RadioStandard)
        PanelStep1.Controls.Add(Label7)
        PanelStep1.Controls.Add(Label6)
        PanelStep1.Location = New Point(996, 18)
        PanelStep1.Name = "PanelStep1"
        PanelStep1.Size = New Size(740, 304)
        PanelStep1.TabIndex = 112
        ' 
        ' RadioPivot
        ' 
        RadioPivot.AutoSize = True
        RadioPivot.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioPivot.Location = New Point(157, 195)
        RadioPivot.Name = "RadioPivot"
        RadioPivot.Size = New Size(87, 21)
        RadioPivot.TabIndex = 112
        RadioPivot.Text = "Pivot table"
        RadioPivot.UseVisualStyleBackColor = True
        ' 
        ' RadioStandard
        ' 
        RadioStandard.AutoSize = True
        RadioStandard.Checked = True
        RadioStandard.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioStandard.Location = New Point(28, 195)
        RadioStandard.Name = "RadioStandard"
        RadioStandard.Size = New Size(84, 21)
        RadioStandard.TabIndex = 111
        RadioStandard.TabStop = True
        RadioStandard.Text = "Excel cells"
        RadioStandard.UseVisualStyleBackColor = True
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label7.Location = New Point(25, 168)
        Label7.Name = "Label7"
        Label7.Size = New Size(223, 17)
        Label7.TabIndex = 110
        Label7.Text = "Choose a data source for your chart:"
        ' 
        ' Label6
        ' 
        Label6.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label6.Location = New Point(25, 25)
        Label6.Name = "Label6"
        Label6.Size = New Size(700, 159)
        Label6.TabIndex = 109
        Label6.Text = resources.GetString("Label6.Text")
        ' 
        ' PanelStep2_1
        ' 
        PanelStep2_1.Controls.Add(PanelStep21_2)
        PanelStep2_1.Controls.Add(PanelStep21_3)
        PanelStep2_1.Controls.Add(PanelStep21_4)
        PanelStep2_1.Controls.Add(PanelStep21_5)
        PanelStep2_1.Controls.Add(PanelStep21_6)
        PanelStep2_1.Controls.Add(Panel1)
        PanelStep2_1.Controls.Add(PanelStep21_1)
        PanelStep2_1.Controls.Add(Label4)
        PanelStep2_1.Controls.Add(BtnChangeLineNext)
        PanelStep2_1.Controls.Add(Label2)
        PanelStep2_1.Controls.Add(BtnChangeLinePrevious)
        PanelStep2_1.Location = New Point(996, 343)
        PanelStep2_1.Name = "PanelStep2_1"
        PanelStep2_1.Size = New Size(740, 440)
        PanelStep2_1.TabIndex = 113
        ' 
        ' PanelStep21_2
        ' 
        PanelStep21_2.Controls.Add(CheckMarkers21)
        PanelStep21_2.Controls.Add(CheckMarkers24)
        PanelStep21_2.Controls.Add(CheckMarkers23)
        PanelStep21_2.Controls.Add(CheckMarkers22)
        PanelStep21_2.Controls.Add(CbxFormatMarkers22)
        PanelStep21_2.Controls.Add(CbxFormatMarkers24)
        PanelStep21_2.Controls.Add(CbxFormatMarkers23)
        PanelStep21_2.Controls.Add(CbxFormatMarkers21)
        PanelStep21_2.Controls.Add(Label25)
        PanelStep21_2.Controls.Add(CheckLine21)
        PanelStep21_2.Controls.Add(Label9)
        PanelStep21_2.Controls.Add(Label10)
        PanelStep21_2.Controls.Add(CbxFormatLine21)
        PanelStep21_2.Controls.Add(CheckLine24)
        PanelStep21_2.Controls.Add(CheckLine23)
        PanelStep21_2.Controls.Add(CbxFormatLine22)
        PanelStep21_2.Controls.Add(Label11)
        PanelStep21_2.Controls.Add(CheckLine22)
        PanelStep21_2.Controls.Add(CbxFormatLine23)
        PanelStep21_2.Controls.Add(CbxFormatLine24)
        PanelStep21_2.Controls.Add(TxtLine21)
        PanelStep21_2.Controls.Add(TxtLine22)
        PanelStep21_2.Controls.Add(TxtLine23)
        PanelStep21_2.Controls.Add(BtnLineAdd24)
        PanelStep21_2.Controls.Add(TxtLine24)
        PanelStep21_2.Controls.Add(BtnLineCancel24)
        PanelStep21_2.Controls.Add(BtnLineAdd21)
        PanelStep21_2.Controls.Add(BtnLineAdd22)
        PanelStep21_2.Controls.Add(BtnLineAdd23)
        PanelStep21_2.Controls.Add(BtnLineCancel21)
        PanelStep21_2.Controls.Add(BtnLineCancel22)
        PanelStep21_2.Controls.Add(BtnLineCancel23)
        PanelStep21_2.Location = New Point(253, 397)
        PanelStep21_2.Name = "PanelStep21_2"
        PanelStep21_2.Size = New Size(740, 203)
        PanelStep21_2.TabIndex = 118
        ' 
        ' CheckMarkers21
        ' 
        CheckMarkers21.AutoSize = True
        CheckMarkers21.Location = New Point(489, 74)
        CheckMarkers21.Name = "CheckMarkers21"
        CheckMarkers21.Size = New Size(15, 14)
        CheckMarkers21.TabIndex = 131
        CheckMarkers21.TabStop = False
        CheckMarkers21.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers24
        ' 
        CheckMarkers24.AutoSize = True
        CheckMarkers24.Location = New Point(489, 167)
        CheckMarkers24.Name = "CheckMarkers24"
        CheckMarkers24.Size = New Size(15, 14)
        CheckMarkers24.TabIndex = 130
        CheckMarkers24.TabStop = False
        CheckMarkers24.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers23
        ' 
        CheckMarkers23.AutoSize = True
        CheckMarkers23.Location = New Point(489, 136)
        CheckMarkers23.Name = "CheckMarkers23"
        CheckMarkers23.Size = New Size(15, 14)
        CheckMarkers23.TabIndex = 129
        CheckMarkers23.TabStop = False
        CheckMarkers23.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers22
        ' 
        CheckMarkers22.AutoSize = True
        CheckMarkers22.Location = New Point(489, 105)
        CheckMarkers22.Name = "CheckMarkers22"
        CheckMarkers22.Size = New Size(15, 14)
        CheckMarkers22.TabIndex = 128
        CheckMarkers22.TabStop = False
        CheckMarkers22.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers22
        ' 
        CbxFormatMarkers22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers22.FormattingEnabled = True
        CbxFormatMarkers22.Location = New Point(510, 100)
        CbxFormatMarkers22.Name = "CbxFormatMarkers22"
        CbxFormatMarkers22.Size = New Size(150, 25)
        CbxFormatMarkers22.TabIndex = 125
        CbxFormatMarkers22.TabStop = False
        ' 
        ' CbxFormatMarkers24
        ' 
        CbxFormatMarkers24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers24.FormattingEnabled = True
        CbxFormatMarkers24.Location = New Point(510, 162)
        CbxFormatMarkers24.Name = "CbxFormatMarkers24"
        CbxFormatMarkers24.Size = New Size(150, 25)
        CbxFormatMarkers24.TabIndex = 127
        CbxFormatMarkers24.TabStop = False
        ' 
        ' CbxFormatMarkers23
        ' 
        CbxFormatMarkers23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers23.FormattingEnabled = True
        CbxFormatMarkers23.Location = New Point(510, 131)
        CbxFormatMarkers23.Name = "CbxFormatMarkers23"
        CbxFormatMarkers23.Size = New Size(150, 25)
        CbxFormatMarkers23.TabIndex = 126
        CbxFormatMarkers23.TabStop = False
        ' 
        ' CbxFormatMarkers21
        ' 
        CbxFormatMarkers21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers21.FormattingEnabled = True
        CbxFormatMarkers21.Location = New Point(510, 69)
        CbxFormatMarkers21.Name = "CbxFormatMarkers21"
        CbxFormatMarkers21.Size = New Size(150, 25)
        CbxFormatMarkers21.TabIndex = 124
        CbxFormatMarkers21.TabStop = False
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label25.Location = New Point(507, 43)
        Label25.Name = "Label25"
        Label25.Size = New Size(84, 17)
        Label25.TabIndex = 123
        Label25.Text = "Plot markers:"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label9.Location = New Point(24, 9)
        Label9.Name = "Label9"
        Label9.Size = New Size(88, 20)
        Label9.TabIndex = 113
        Label9.Text = "Second line"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label10.Location = New Point(293, 43)
        Label10.Name = "Label10"
        Label10.Size = New Size(185, 17)
        Label10.TabIndex = 40
        Label10.Text = "Select the formatting scenario:"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label11.Location = New Point(46, 43)
        Label11.Name = "Label11"
        Label11.Size = New Size(130, 17)
        Label11.TabIndex = 10
        Label11.Text = "Select the chart data:"
        ' 
        ' PanelStep21_3
        ' 
        PanelStep21_3.Controls.Add(CheckMarkers31)
        PanelStep21_3.Controls.Add(CheckMarkers34)
        PanelStep21_3.Controls.Add(CheckMarkers33)
        PanelStep21_3.Controls.Add(CheckMarkers32)
        PanelStep21_3.Controls.Add(CbxFormatMarkers32)
        PanelStep21_3.Controls.Add(CbxFormatMarkers34)
        PanelStep21_3.Controls.Add(CbxFormatMarkers33)
        PanelStep21_3.Controls.Add(CbxFormatMarkers31)
        PanelStep21_3.Controls.Add(Label26)
        PanelStep21_3.Controls.Add(CheckLine31)
        PanelStep21_3.Controls.Add(Label27)
        PanelStep21_3.Controls.Add(Label28)
        PanelStep21_3.Controls.Add(CbxFormatLine31)
        PanelStep21_3.Controls.Add(CheckLine34)
        PanelStep21_3.Controls.Add(CheckLine33)
        PanelStep21_3.Controls.Add(CbxFormatLine32)
        PanelStep21_3.Controls.Add(Label29)
        PanelStep21_3.Controls.Add(CheckLine32)
        PanelStep21_3.Controls.Add(CbxFormatLine33)
        PanelStep21_3.Controls.Add(CbxFormatLine34)
        PanelStep21_3.Controls.Add(TxtLine31)
        PanelStep21_3.Controls.Add(TxtLine32)
        PanelStep21_3.Controls.Add(TxtLine33)
        PanelStep21_3.Controls.Add(BtnLineAdd34)
        PanelStep21_3.Controls.Add(TxtLine34)
        PanelStep21_3.Controls.Add(BtnLineCancel34)
        PanelStep21_3.Controls.Add(BtnLineAdd31)
        PanelStep21_3.Controls.Add(BtnLineAdd32)
        PanelStep21_3.Controls.Add(BtnLineAdd33)
        PanelStep21_3.Controls.Add(BtnLineCancel31)
        PanelStep21_3.Controls.Add(BtnLineCancel32)
        PanelStep21_3.Controls.Add(BtnLineCancel33)
        PanelStep21_3.Location = New Point(351, 388)
        PanelStep21_3.Name = "PanelStep21_3"
        PanelStep21_3.Size = New Size(740, 203)
        PanelStep21_3.TabIndex = 121
        ' 
        ' CheckMarkers31
        ' 
        CheckMarkers31.AutoSize = True
        CheckMarkers31.Location = New Point(489, 74)
        CheckMarkers31.Name = "CheckMarkers31"
        CheckMarkers31.Size = New Size(15, 14)
        CheckMarkers31.TabIndex = 131
        CheckMarkers31.TabStop = False
        CheckMarkers31.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers34
        ' 
        CheckMarkers34.AutoSize = True
        CheckMarkers34.Location = New Point(489, 167)
        CheckMarkers34.Name = "CheckMarkers34"
        CheckMarkers34.Size = New Size(15, 14)
        CheckMarkers34.TabIndex = 130
        CheckMarkers34.TabStop = False
        CheckMarkers34.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers33
        ' 
        CheckMarkers33.AutoSize = True
        CheckMarkers33.Location = New Point(489, 136)
        CheckMarkers33.Name = "CheckMarkers33"
        CheckMarkers33.Size = New Size(15, 14)
        CheckMarkers33.TabIndex = 129
        CheckMarkers33.TabStop = False
        CheckMarkers33.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers32
        ' 
        CheckMarkers32.AutoSize = True
        CheckMarkers32.Location = New Point(489, 105)
        CheckMarkers32.Name = "CheckMarkers32"
        CheckMarkers32.Size = New Size(15, 14)
        CheckMarkers32.TabIndex = 128
        CheckMarkers32.TabStop = False
        CheckMarkers32.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers32
        ' 
        CbxFormatMarkers32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers32.FormattingEnabled = True
        CbxFormatMarkers32.Location = New Point(510, 100)
        CbxFormatMarkers32.Name = "CbxFormatMarkers32"
        CbxFormatMarkers32.Size = New Size(150, 25)
        CbxFormatMarkers32.TabIndex = 125
        CbxFormatMarkers32.TabStop = False
        ' 
        ' CbxFormatMarkers34
        ' 
        CbxFormatMarkers34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers34.FormattingEnabled = True
        CbxFormatMarkers34.Location = New Point(510, 162)
        CbxFormatMarkers34.Name = "CbxFormatMarkers34"
        CbxFormatMarkers34.Size = New Size(150, 25)
        CbxFormatMarkers34.TabIndex = 127
        CbxFormatMarkers34.TabStop = False
        ' 
        ' CbxFormatMarkers33
        ' 
        CbxFormatMarkers33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers33.FormattingEnabled = True
        CbxFormatMarkers33.Location = New Point(510, 131)
        CbxFormatMarkers33.Name = "CbxFormatMarkers33"
        CbxFormatMarkers33.Size = New Size(150, 25)
        CbxFormatMarkers33.TabIndex = 126
        CbxFormatMarkers33.TabStop = False
        ' 
        ' CbxFormatMarkers31
        ' 
        CbxFormatMarkers31.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers31.FormattingEnabled = True
        CbxFormatMarkers31.Location = New Point(510, 69)
        CbxFormatMarkers31.Name = "CbxFormatMarkers31"
        CbxFormatMarkers31.Size = New Size(150, 25)
        CbxFormatMarkers31.TabIndex = 124
        CbxFormatMarkers31.TabStop = False
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label26.Location = New Point(507, 43)
        Label26.Name = "Label26"
        Label26.Size = New Size(84, 17)
        Label26.TabIndex = 123
        Label26.Text = "Plot markers:"
        ' 
        ' CheckLine31
        ' 
        CheckLine31.AutoSize = True
        CheckLine31.Location = New Point(28, 74)
        CheckLine31.Name = "CheckLine31"
        CheckLine31.Size = New Size(15, 14)
        CheckLine31.TabIndex = 103
        CheckLine31.TabStop = False
        CheckLine31.UseVisualStyleBackColor = True
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label27.Location = New Point(24, 9)
        Label27.Name = "Label27"
        Label27.Size = New Size(75, 20)
        Label27.TabIndex = 113
        Label27.Text = "Third line"
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label28.Location = New Point(293, 43)
        Label28.Name = "Label28"
        Label28.Size = New Size(185, 17)
        Label28.TabIndex = 40
        Label28.Text = "Select the formatting scenario:"
        ' 
        ' CbxFormatLine31
        ' 
        CbxFormatLine31.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine31.FormattingEnabled = True
        CbxFormatLine31.Location = New Point(296, 69)
        CbxFormatLine31.Name = "CbxFormatLine31"
        CbxFormatLine31.Size = New Size(150, 25)
        CbxFormatLine31.TabIndex = 39
        CbxFormatLine31.TabStop = False
        ' 
        ' CheckLine34
        ' 
        CheckLine34.AutoSize = True
        CheckLine34.Location = New Point(28, 167)
        CheckLine34.Name = "CheckLine34"
        CheckLine34.Size = New Size(15, 14)
        CheckLine34.TabIndex = 65
        CheckLine34.TabStop = False
        CheckLine34.UseVisualStyleBackColor = True
        ' 
        ' CheckLine33
        ' 
        CheckLine33.AutoSize = True
        CheckLine33.Location = New Point(28, 136)
        CheckLine33.Name = "CheckLine33"
        CheckLine33.Size = New Size(15, 14)
        CheckLine33.TabIndex = 64
        CheckLine33.TabStop = False
        CheckLine33.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine32
        ' 
        CbxFormatLine32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine32.FormattingEnabled = True
        CbxFormatLine32.Location = New Point(296, 100)
        CbxFormatLine32.Name = "CbxFormatLine32"
        CbxFormatLine32.Size = New Size(150, 25)
        CbxFormatLine32.TabIndex = 47
        CbxFormatLine32.TabStop = False
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label29.Location = New Point(46, 43)
        Label29.Name = "Label29"
        Label29.Size = New Size(130, 17)
        Label29.TabIndex = 10
        Label29.Text = "Select the chart data:"
        ' 
        ' CheckLine32
        ' 
        CheckLine32.AutoSize = True
        CheckLine32.Location = New Point(28, 105)
        CheckLine32.Name = "CheckLine32"
        CheckLine32.Size = New Size(15, 14)
        CheckLine32.TabIndex = 63
        CheckLine32.TabStop = False
        CheckLine32.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine33
        ' 
        CbxFormatLine33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine33.FormattingEnabled = True
        CbxFormatLine33.Location = New Point(296, 131)
        CbxFormatLine33.Name = "CbxFormatLine33"
        CbxFormatLine33.Size = New Size(150, 25)
        CbxFormatLine33.TabIndex = 54
        CbxFormatLine33.TabStop = False
        ' 
        ' CbxFormatLine34
        ' 
        CbxFormatLine34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine34.FormattingEnabled = True
        CbxFormatLine34.Location = New Point(296, 162)
        CbxFormatLine34.Name = "CbxFormatLine34"
        CbxFormatLine34.Size = New Size(150, 25)
        CbxFormatLine34.TabIndex = 61
        CbxFormatLine34.TabStop = False
        ' 
        ' TxtLine31
        ' 
        TxtLine31.BackColor = SystemColors.Window
        TxtLine31.BorderStyle = BorderStyle.FixedSingle
        TxtLine31.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine31.Location = New Point(49, 69)
        TxtLine31.Name = "TxtLine31"
        TxtLine31.ReadOnly = True
        TxtLine31.Size = New Size(150, 25)
        TxtLine31.TabIndex = 7
        TxtLine31.TabStop = False
        ' 
        ' TxtLine32
        ' 
        TxtLine32.BackColor = SystemColors.Window
        TxtLine32.BorderStyle = BorderStyle.FixedSingle
        TxtLine32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine32.Location = New Point(49, 100)
        TxtLine32.Name = "TxtLine32"
        TxtLine32.ReadOnly = True
        TxtLine32.Size = New Size(150, 25)
        TxtLine32.TabIndex = 41
        TxtLine32.TabStop = False
        ' 
        ' TxtLine33
        ' 
        TxtLine33.BackColor = SystemColors.Window
        TxtLine33.BorderStyle = BorderStyle.FixedSingle
        TxtLine33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine33.Location = New Point(49, 131)
        TxtLine33.Name = "TxtLine33"
        TxtLine33.ReadOnly = True
        TxtLine33.Size = New Size(150, 25)
        TxtLine33.TabIndex = 48
        TxtLine33.TabStop = False
        ' 
        ' BtnLineAdd34
        ' 
        BtnLineAdd34.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd34.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd34.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd34.FlatStyle = FlatStyle.Flat
        BtnLineAdd34.Image = CType(resources.GetObject("BtnLineAdd34.Image"), Image)
        BtnLineAdd34.Location = New Point(205, 162)
        BtnLineAdd34.Name = "BtnLineAdd34"
        BtnLineAdd34.Size = New Size(25, 25)
        BtnLineAdd34.TabIndex = 101
        BtnLineAdd34.TabStop = False
        BtnLineAdd34.UseVisualStyleBackColor = True
        ' 
        ' TxtLine34
        ' 
        TxtLine34.BackColor = SystemColors.Window
        TxtLine34.BorderStyle = BorderStyle.FixedSingle
        TxtLine34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine34.Location = New Point(49, 162)
        TxtLine34.Name = "TxtLine34"
        TxtLine34.ReadOnly = True
        TxtLine34.Size = New Size(150, 25)
        TxtLine34.TabIndex = 55
        TxtLine34.TabStop = False
        ' 
        ' BtnLineCancel34
        ' 
        BtnLineCancel34.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel34.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel34.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel34.FlatStyle = FlatStyle.Flat
        BtnLineCancel34.Image = CType(resources.GetObject("BtnLineCancel34.Image"), Image)
        BtnLineCancel34.Location = New Point(236, 162)
        BtnLineCancel34.Name = "BtnLineCancel34"
        BtnLineCancel34.Size = New Size(25, 25)
        BtnLineCancel34.TabIndex = 100
        BtnLineCancel34.TabStop = False
        BtnLineCancel34.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd31
        ' 
        BtnLineAdd31.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd31.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd31.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd31.FlatStyle = FlatStyle.Flat
        BtnLineAdd31.Image = CType(resources.GetObject("BtnLineAdd31.Image"), Image)
        BtnLineAdd31.Location = New Point(205, 69)
        BtnLineAdd31.Name = "BtnLineAdd31"
        BtnLineAdd31.Size = New Size(25, 25)
        BtnLineAdd31.TabIndex = 95
        BtnLineAdd31.TabStop = False
        BtnLineAdd31.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd32
        ' 
        BtnLineAdd32.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd32.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd32.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd32.FlatStyle = FlatStyle.Flat
        BtnLineAdd32.Image = CType(resources.GetObject("BtnLineAdd32.Image"), Image)
        BtnLineAdd32.Location = New Point(205, 100)
        BtnLineAdd32.Name = "BtnLineAdd32"
        BtnLineAdd32.Size = New Size(25, 25)
        BtnLineAdd32.TabIndex = 97
        BtnLineAdd32.TabStop = False
        BtnLineAdd32.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd33
        ' 
        BtnLineAdd33.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd33.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd33.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd33.FlatStyle = FlatStyle.Flat
        BtnLineAdd33.Image = CType(resources.GetObject("BtnLineAdd33.Image"), Image)
        BtnLineAdd33.Location = New Point(205, 131)
        BtnLineAdd33.Name = "BtnLineAdd33"
        BtnLineAdd33.Size = New Size(25, 25)
        BtnLineAdd33.TabIndex = 99
        BtnLineAdd33.TabStop = False
        BtnLineAdd33.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel31
        ' 
        BtnLineCancel31.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel31.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel31.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel31.FlatStyle = FlatStyle.Flat
        BtnLineCancel31.Image = CType(resources.GetObject("BtnLineCancel31.Image"), Image)
        BtnLineCancel31.Location = New Point(236, 69)
        BtnLineCancel31.Name = "BtnLineCancel31"
        BtnLineCancel31.Size = New Size(25, 25)
        BtnLineCancel31.TabIndex = 94
        BtnLineCancel31.TabStop = False
        BtnLineCancel31.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel32
        ' 
        BtnLineCancel32.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel32.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel32.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel32.FlatStyle = FlatStyle.Flat
        BtnLineCancel32.Image = CType(resources.GetObject("BtnLineCancel32.Image"), Image)
        BtnLineCancel32.Location = New Point(236, 100)
        BtnLineCancel32.Name = "BtnLineCancel32"
        BtnLineCancel32.Size = New Size(25, 25)
        BtnLineCancel32.TabIndex = 96
        BtnLineCancel32.TabStop = False
        BtnLineCancel32.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel33
        ' 
        BtnLineCancel33.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel33.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel33.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel33.FlatStyle = FlatStyle.Flat
        BtnLineCancel33.Image = CType(resources.GetObject("BtnLineCancel33.Image"), Image)
        BtnLineCancel33.Location = New Point(236, 131)
        BtnLineCancel33.Name = "BtnLineCancel33"
        BtnLineCancel33.Size = New Size(25, 25)
        BtnLineCancel33.TabIndex = 98
        BtnLineCancel33.TabStop = False
        BtnLineCancel33.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_4
        ' 
        PanelStep21_4.Controls.Add(CheckMarkers41)
        PanelStep21_4.Controls.Add(CheckMarkers44)
        PanelStep21_4.Controls.Add(CheckMarkers43)
        PanelStep21_4.Controls.Add(CheckMarkers42)
        PanelStep21_4.Controls.Add(CbxFormatMarkers42)
        PanelStep21_4.Controls.Add(CbxFormatMarkers44)
        PanelStep21_4.Controls.Add(CbxFormatMarkers43)
        PanelStep21_4.Controls.Add(CbxFormatMarkers41)
        PanelStep21_4.Controls.Add(Label30)
        PanelStep21_4.Controls.Add(CheckLine41)
        PanelStep21_4.Controls.Add(Label31)
        PanelStep21_4.Controls.Add(Label32)
        PanelStep21_4.Controls.Add(CbxFormatLine41)
        PanelStep21_4.Controls.Add(CheckLine44)
        PanelStep21_4.Controls.Add(CheckLine43)
        PanelStep21_4.Controls.Add(CbxFormatLine42)
        PanelStep21_4.Controls.Add(Label33)
        PanelStep21_4.Controls.Add(CheckLine42)
        PanelStep21_4.Controls.Add(CbxFormatLine43)
        PanelStep21_4.Controls.Add(CbxFormatLine44)
        PanelStep21_4.Controls.Add(TxtLine41)
        PanelStep21_4.Controls.Add(TxtLine42)
        PanelStep21_4.Controls.Add(TxtLine43)
        PanelStep21_4.Controls.Add(BtnLineAdd44)
        PanelStep21_4.Controls.Add(TxtLine44)
        PanelStep21_4.Controls.Add(BtnLineCancel44)
        PanelStep21_4.Controls.Add(BtnLineAdd41)
        PanelStep21_4.Controls.Add(BtnLineAdd42)
        PanelStep21_4.Controls.Add(BtnLineAdd43)
        PanelStep21_4.Controls.Add(BtnLineCancel41)
        PanelStep21_4.Controls.Add(BtnLineCancel42)
        PanelStep21_4.Controls.Add(BtnLineCancel43)
        PanelStep21_4.Location = New Point(451, 375)
        PanelStep21_4.Name = "PanelStep21_4"
        PanelStep21_4.Size = New Size(740, 203)
        PanelStep21_4.TabIndex = 122
        ' 
        ' CheckMarkers41
        ' 
        CheckMarkers41.AutoSize = True
        CheckMarkers41.Location = New Point(489, 74)
        CheckMarkers41.Name = "CheckMarkers41"
        CheckMarkers41.Size = New Size(15, 14)
        CheckMarkers41.TabIndex = 131
        CheckMarkers41.TabStop = False
        CheckMarkers41.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers44
        ' 
        CheckMarkers44.AutoSize = True
        CheckMarkers44.Location = New Point(489, 167)
        CheckMarkers44.Name = "CheckMarkers44"
        CheckMarkers44.Size = New Size(15, 14)
        CheckMarkers44.TabIndex = 130
        CheckMarkers44.TabStop = False
        CheckMarkers44.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers43
        ' 
        CheckMarkers43.AutoSize = True
        CheckMarkers43.Location = New Point(489, 136)
        CheckMarkers43.Name = "CheckMarkers43"
        CheckMarkers43.Size = New Size(15, 14)
        CheckMarkers43.TabIndex = 129
        CheckMarkers43.TabStop = False
        CheckMarkers43.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers42
        ' 
        CheckMarkers42.AutoSize = True
        CheckMarkers42.Location = New Point(489, 105)
        CheckMarkers42.Name = "CheckMarkers42"
        CheckMarkers42.Size = New Size(15, 14)
        CheckMarkers42.TabIndex = 128
        CheckMarkers42.TabStop = False
        CheckMarkers42.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers42
        ' 
        CbxFormatMarkers42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers42.FormattingEnabled = True
        CbxFormatMarkers42.Location = New Point(510, 100)
        CbxFormatMarkers42.Name = "CbxFormatMarkers42"
        CbxFormatMarkers42.Size = New Size(150, 25)
        CbxFormatMarkers42.TabIndex = 125
        CbxFormatMarkers42.TabStop = False
        ' 
        ' CbxFormatMarkers44
        ' 
        CbxFormatMarkers44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers44.FormattingEnabled = True
        CbxFormatMarkers44.Location = New Point(510, 162)
        CbxFormatMarkers44.Name = "CbxFormatMarkers44"
        CbxFormatMarkers44.Size = New Size(150, 25)
        CbxFormatMarkers44.TabIndex = 127
        CbxFormatMarkers44.TabStop = False
        ' 
        ' CbxFormatMarkers43
        ' 
        CbxFormatMarkers43.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers43.FormattingEnabled = True
        CbxFormatMarkers43.Location = New Point(510, 131)
        CbxFormatMarkers43.Name = "CbxFormatMarkers43"
        CbxFormatMarkers43.Size = New Size(150, 25)
        CbxFormatMarkers43.TabIndex = 126
        CbxFormatMarkers43.TabStop = False
        ' 
        ' CbxFormatMarkers41
        ' 
        CbxFormatMarkers41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers41.FormattingEnabled = True
        CbxFormatMarkers41.Location = New Point(510, 69)
        CbxFormatMarkers41.Name = "CbxFormatMarkers41"
        CbxFormatMarkers41.Size = New Size(150, 25)
        CbxFormatMarkers41.TabIndex = 124
        CbxFormatMarkers41.TabStop = False
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label30.Location = New Point(507, 43)
        Label30.Name = "Label30"
        Label30.Size = New Size(84, 17)
        Label30.TabIndex = 123
        Label30.Text = "Plot markers:"
        ' 
        ' CheckLine41
        ' 
        CheckLine41.AutoSize = True
        CheckLine41.Location = New Point(28, 74)
        CheckLine41.Name = "CheckLine41"
        CheckLine41.Size = New Size(15, 14)
        CheckLine41.TabIndex = 103
        CheckLine41.TabStop = False
        CheckLine41.UseVisualStyleBackColor = True
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label31.Location = New Point(24, 9)
        Label31.Name = "Label31"
        Label31.Size = New Size(85, 20)
        Label31.TabIndex = 113
        Label31.Text = "Fourth line"
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label32.Location = New Point(293, 43)
        Label32.Name = "Label32"
        Label32.Size = New Size(185, 17)
        Label32.TabIndex = 40
        Label32.Text = "Select the formatting scenario:"
        ' 
        ' CbxFormatLine41
        ' 
        CbxFormatLine41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine41.FormattingEnabled = True
        CbxFormatLine41.Location = New Point(296, 69)
        CbxFormatLine41.Name = "CbxFormatLine41"
        CbxFormatLine41.Size = New Size(150, 25)
        CbxFormatLine41.TabIndex = 39
        CbxFormatLine41.TabStop = False
        ' 
        ' CheckLine44
        ' 
        CheckLine44.AutoSize = True
        CheckLine44.Location = New Point(28, 167)
        CheckLine44.Name = "CheckLine44"
        CheckLine44.Size = New Size(15, 14)
        CheckLine44.TabIndex = 65
        CheckLine44.TabStop = False
        CheckLine44.UseVisualStyleBackColor = True
        ' 
        ' CheckLine43
        ' 
        CheckLine43.AutoSize = True
        CheckLine43.Location = New Point(28, 136)
        CheckLine43.Name = "CheckLine43"
        CheckLine43.Size = New Size(15, 14)
        CheckLine43.TabIndex = 64
        CheckLine43.TabStop = False
        CheckLine43.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine42
        ' 
        CbxFormatLine42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine42.FormattingEnabled = True
        CbxFormatLine42.Location = New Point(296, 100)
        CbxFormatLine42.Name = "CbxFormatLine42"
        CbxFormatLine42.Size = New Size(150, 25)
        CbxFormatLine42.TabIndex = 47
        CbxFormatLine42.TabStop = False
        ' 
        ' Label33
        ' 
        Label33.AutoSize = True
        Label33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label33.Location = New Point(46, 43)
        Label33.Name = "Label33"
        Label33.Size = New Size(130, 17)
        Label33.TabIndex = 10
        Label33.Text = "Select the chart data:"
        ' 
        ' CheckLine42
        ' 
        CheckLine42.AutoSize = True
        CheckLine42.Location = New Point(28, 105)
        CheckLine42.Name = "CheckLine42"
        CheckLine42.Size = New Size(15, 14)
        CheckLine42.TabIndex = 63
        CheckLine42.TabStop = False
        CheckLine42.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine43
        ' 
        CbxFormatLine43.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine43.FormattingEnabled = True
        CbxFormatLine43.Location = New Point(296, 131)
        CbxFormatLine43.Name = "CbxFormatLine43"
        CbxFormatLine43.Size = New Size(150, 25)
        CbxFormatLine43.TabIndex = 54
        CbxFormatLine43.TabStop = False
        ' 
        ' CbxFormatLine44
        ' 
        CbxFormatLine44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine44.FormattingEnabled = True
        CbxFormatLine44.Location = New Point(296, 162)
        CbxFormatLine44.Name = "CbxFormatLine44"
        CbxFormatLine44.Size = New Size(150, 25)
        CbxFormatLine44.TabIndex = 61
        CbxFormatLine44.TabStop = False
        ' 
        ' TxtLine41
        ' 
        TxtLine41.BackColor = SystemColors.Window
        TxtLine41.BorderStyle = BorderStyle.FixedSingle
        TxtLine41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine41.Location = New Point(49, 69)
        TxtLine41.Name = "TxtLine41"
        TxtLine41.ReadOnly = True
        TxtLine41.Size = New Size(150, 25)
        TxtLine41.TabIndex = 7
        TxtLine41.TabStop = False
        ' 
        ' TxtLine42
        ' 
        TxtLine42.BackColor = SystemColors.Window
        TxtLine42.BorderStyle = BorderStyle.FixedSingle
        TxtLine42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine42.Location = New Point(49, 100)
        TxtLine42.Name = "TxtLine42"
        TxtLine42.ReadOnly = True
        TxtLine42.Size = New Size(150, 25)
        TxtLine42.TabIndex = 41
        TxtLine42.TabStop = False
        ' 
        ' TxtLine43
        ' 
        TxtLine43.BackColor = SystemColors.Window
        TxtLine43.BorderStyle = BorderStyle.FixedSingle
        TxtLine43.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine43.Location = New Point(49, 131)
        TxtLine43.Name = "TxtLine43"
        TxtLine43.ReadOnly = True
        TxtLine43.Size = New Size(150, 25)
        TxtLine43.TabIndex = 48
        TxtLine43.TabStop = False
        ' 
        ' BtnLineAdd44
        ' 
        BtnLineAdd44.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd44.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd44.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd44.FlatStyle = FlatStyle.Flat
        BtnLineAdd44.Image = CType(resources.GetObject("BtnLineAdd44.Image"), Image)
        BtnLineAdd44.Location = New Point(205, 162)
        BtnLineAdd44.Name = "BtnLineAdd44"
        BtnLineAdd44.Size = New Size(25, 25)
        BtnLineAdd44.TabIndex = 101
        BtnLineAdd44.TabStop = False
        BtnLineAdd44.UseVisualStyleBackColor = True
        ' 
        ' TxtLine44
        ' 
        TxtLine44.BackColor = SystemColors.Window
        TxtLine44.BorderStyle = BorderStyle.FixedSingle
        TxtLine44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine44.Location = New Point(49, 162)
        TxtLine44.Name = "TxtLine44"
        TxtLine44.ReadOnly = True
        TxtLine44.Size = New Size(150, 25)
        TxtLine44.TabIndex = 55
        TxtLine44.TabStop = False
        ' 
        ' BtnLineCancel44
        ' 
        BtnLineCancel44.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel44.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel44.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel44.FlatStyle = FlatStyle.Flat
        BtnLineCancel44.Image = CType(resources.GetObject("BtnLineCancel44.Image"), Image)
        BtnLineCancel44.Location = New Point(236, 162)
        BtnLineCancel44.Name = "BtnLineCancel44"
        BtnLineCancel44.Size = New Size(25, 25)
        BtnLineCancel44.TabIndex = 100
        BtnLineCancel44.TabStop = False
        BtnLineCancel44.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd41
        ' 
        BtnLineAdd41.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd41.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd41.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd41.FlatStyle = FlatStyle.Flat
        BtnLineAdd41.Image = CType(resources.GetObject("BtnLineAdd41.Image"), Image)
        BtnLineAdd41.Location = New Point(205, 69)
        BtnLineAdd41.Name = "BtnLineAdd41"
        BtnLineAdd41.Size = New Size(25, 25)
        BtnLineAdd41.TabIndex = 95
        BtnLineAdd41.TabStop = False
        BtnLineAdd41.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd42
        ' 
        BtnLineAdd42.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd42.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd42.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd42.FlatStyle = FlatStyle.Flat
        BtnLineAdd42.Image = CType(resources.GetObject("BtnLineAdd42.Image"), Image)
        BtnLineAdd42.Location = New Point(205, 100)
        BtnLineAdd42.Name = "BtnLineAdd42"
        BtnLineAdd42.Size = New Size(25, 25)
        BtnLineAdd42.TabIndex = 97
        BtnLineAdd42.TabStop = False
        BtnLineAdd42.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd43
        ' 
        BtnLineAdd43.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd43.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd43.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd43.FlatStyle = FlatStyle.Flat
        BtnLineAdd43.Image = CType(resources.GetObject("BtnLineAdd43.Image"), Image)
        BtnLineAdd43.Location = New Point(205, 131)
        BtnLineAdd43.Name = "BtnLineAdd43"
        BtnLineAdd43.Size = New Size(25, 25)
        BtnLineAdd43.TabIndex = 99
        BtnLineAdd43.TabStop = False
        BtnLineAdd43.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel41
        ' 
        BtnLineCancel41.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel41.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel41.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel41.FlatStyle = FlatStyle.Flat
        BtnLineCancel41.Image = CType(resources.GetObject("BtnLineCancel41.Image"), Image)
        BtnLineCancel41.Location = New Point(236, 69)
        BtnLineCancel41.Name = "BtnLineCancel41"
        BtnLineCancel41.Size = New Size(25, 25)
        BtnLineCancel41.TabIndex = 94
        BtnLineCancel41.TabStop = False
        BtnLineCancel41.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel42
        ' 
        BtnLineCancel42.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel42.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel42.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel42.FlatStyle = FlatStyle.Flat
        BtnLineCancel42.Image = CType(resources.GetObject("BtnLineCancel42.Image"), Image)
        BtnLineCancel42.Location = New Point(236, 100)
        BtnLineCancel42.Name = "BtnLineCancel42"
        BtnLineCancel42.Size = New Size(25, 25)
        BtnLineCancel42.TabIndex = 96
        BtnLineCancel42.TabStop = False
        BtnLineCancel42.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel43
        ' 
        BtnLineCancel43.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel43.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel43.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel43.FlatStyle = FlatStyle.Flat
        BtnLineCancel43.Image = CType(resources.GetObject("BtnLineCancel43.Image"), Image)
        BtnLineCancel43.Location = New Point(236, 131)
        BtnLineCancel43.Name = "BtnLineCancel43"
        BtnLineCancel43.Size = New Size(25, 25)
        BtnLineCancel43.TabIndex = 98
        BtnLineCancel43.TabStop = False
        BtnLineCancel43.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_5
        ' 
        PanelStep21_5.Controls.Add(CheckMarkers51)
        PanelStep21_5.Controls.Add(CheckMarkers54)
        PanelStep21_5.Controls.Add(CheckMarkers53)
        PanelStep21_5.Controls.Add(CheckMarkers52)
        PanelStep21_5.Controls.Add(CbxFormatMarkers52)
        PanelStep21_5.Controls.Add(CbxFormatMarkers54)
        PanelStep21_5.Controls.Add(CbxFormatMarkers53)
        PanelStep21_5.Controls.Add(CbxFormatMarkers51)
        PanelStep21_5.Controls.Add(Label34)
        PanelStep21_5.Controls.Add(CheckLine51)
        PanelStep21_5.Controls.Add(Label35)
        PanelStep21_5.Controls.Add(Label36)
        PanelStep21_5.Controls.Add(CbxFormatLine51)
        PanelStep21_5.Controls.Add(CheckLine54)
        PanelStep21_5.Controls.Add(CheckLine53)
        PanelStep21_5.Controls.Add(CbxFormatLine52)
        PanelStep21_5.Controls.Add(Label37)
        PanelStep21_5.Controls.Add(CheckLine52)
        PanelStep21_5.Controls.Add(CbxFormatLine53)
        PanelStep21_5.Controls.Add(CbxFormatLine54)
        PanelStep21_5.Controls.Add(TxtLine51)
        PanelStep21_5.Controls.Add(TxtLine52)
        PanelStep21_5.Controls.Add(TxtLine53)
        PanelStep21_5.Controls.Add(BtnLineAdd54)
        PanelStep21_5.Controls.Add(TxtLine54)
        PanelStep21_5.Controls.Add(BtnLineCancel54)
        PanelStep21_5.Controls.Add(BtnLineAdd51)
        PanelStep21_5.Controls.Add(BtnLineAdd52)
        PanelStep21_5.Controls.Add(BtnLineAdd53)
        PanelStep21_5.Controls.Add(BtnLineCancel51)
        PanelStep21_5.Controls.Add(BtnLineCancel52)
        PanelStep21_5.Controls.Add(BtnLineCancel53)
        PanelStep21_5.Location = New Point(569, 366)
        PanelStep21_5.Name = "PanelStep21_5"
        PanelStep21_5.Size = New Size(740, 203)
        PanelStep21_5.TabIndex = 123
        ' 
        ' CheckMarkers51
        ' 
        CheckMarkers51.AutoSize = True
        CheckMarkers51.Location = New Point(489, 74)
        CheckMarkers51.Name = "CheckMarkers51"
        CheckMarkers51.Size = New Size(15, 14)
        CheckMarkers51.TabIndex = 131
        CheckMarkers51.TabStop = False
        CheckMarkers51.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers54
        ' 
        CheckMarkers54.AutoSize = True
        CheckMarkers54.Location = New Point(489, 167)
        CheckMarkers54.Name = "CheckMarkers54"
        CheckMarkers54.Size = New Size(15, 14)
        CheckMarkers54.TabIndex = 130
        CheckMarkers54.TabStop = False
        CheckMarkers54.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers53
        ' 
        CheckMarkers53.AutoSize = True
        CheckMarkers53.Location = New Point(489, 136)
        CheckMarkers53.Name = "CheckMarkers53"
        CheckMarkers53.Size = New Size(15, 14)
        CheckMarkers53.TabIndex = 129
        CheckMarkers53.TabStop = False
        CheckMarkers53.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers52
        ' 
        CheckMarkers52.AutoSize = True
        CheckMarkers52.Location = New Point(489, 105)
        CheckMarkers52.Name = "CheckMarkers52"
        CheckMarkers52.Size = New Size(15, 14)
        CheckMarkers52.TabIndex = 128
        CheckMarkers52.TabStop = False
        CheckMarkers52.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers52
        ' 
        CbxFormatMarkers52.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers52.FormattingEnabled = True
        CbxFormatMarkers52.Location = New Point(510, 100)
        CbxFormatMarkers52.Name = "CbxFormatMarkers52"
        CbxFormatMarkers52.Size = New Size(150, 25)
        CbxFormatMarkers52.TabIndex = 125
        CbxFormatMarkers52.TabStop = False
        ' 
        ' CbxFormatMarkers54
        ' 
        CbxFormatMarkers54.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers54.FormattingEnabled = True
        CbxFormatMarkers54.Location = New Point(510, 162)
        CbxFormatMarkers54.Name = "CbxFormatMarkers54"
        CbxFormatMarkers54.Size = New Size(150, 25)
        CbxFormatMarkers54.TabIndex = 127
        CbxFormatMarkers54.TabStop = False
        ' 
        ' CbxFormatMarkers53
        ' 
        CbxFormatMarkers53.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers53.FormattingEnabled = True
        CbxFormatMarkers53.Location = New Point(510, 131)
        CbxFormatMarkers53.Name = "CbxFormatMarkers53"
        CbxFormatMarkers53.Size = New Size(150, 25)
        CbxFormatMarkers53.TabIndex = 126
        CbxFormatMarkers53.TabStop = False
        ' 
        ' CbxFormatMarkers51
        ' 
        CbxFormatMarkers51.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers51.FormattingEnabled = True
        CbxFormatMarkers51.Location = New Point(510, 69)
        CbxFormatMarkers51.Name = "CbxFormatMarkers51"
        CbxFormatMarkers51.Size = New Size(150, 25)
        CbxFormatMarkers51.TabIndex = 124
        CbxFormatMarkers51.TabStop = False
        ' 
        ' Label34
        ' 
        Label34.AutoSize = True
        Label34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label34.Location = New Point(507, 43)
        Label34.Name = "Label34"
        Label34.Size = New Size(84, 17)
        Label34.TabIndex = 123
        Label34.Text = "Plot markers:"
        ' 
        ' CheckLine51
        ' 
        CheckLine51.AutoSize = True
        CheckLine51.Location = New Point(28, 74)
        CheckLine51.Name = "CheckLine51"
        CheckLine51.Size = New Size(15, 14)
        CheckLine51.TabIndex = 103
        CheckLine51.TabStop = False
        CheckLine51.UseVisualStyleBackColor = True
        ' 
        ' Label35
        ' 
        Label35.AutoSize = True
        Label35.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label35.Location = New Point(24, 9)
        Label35.Name = "Label35"
        Label35.Size = New Size(71, 20)
        Label35.TabIndex = 113
        Label35.Text = "Fifth line"
        ' 
        ' Label36
        ' 
        Label36.AutoSize = True
        Label36.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label36.Location = New Point(293, 43)
        Label36.Name = "Label36"
        Label36.Size = New Size(185, 17)
        Label36.TabIndex = 40
        Label36.Text = "Select the formatting scenario:"
        ' 
        ' CbxFormatLine51
        ' 
        CbxFormatLine51.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine51.FormattingEnabled = True
        CbxFormatLine51.Location = New Point(296, 69)
        CbxFormatLine51.Name = "CbxFormatLine51"
        CbxFormatLine51.Size = New Size(150, 25)
        CbxFormatLine51.TabIndex = 39
        CbxFormatLine51.TabStop = False
        ' 
        ' CheckLine54
        ' 
        CheckLine54.AutoSize = True
        CheckLine54.Location = New Point(28, 167)
        CheckLine54.Name = "CheckLine54"
        CheckLine54.Size = New Size(15, 14)
        CheckLine54.TabIndex = 65
        CheckLine54.TabStop = False
        CheckLine54.UseVisualStyleBackColor = True
        ' 
        ' CheckLine53
        ' 
        CheckLine53.AutoSize = True
        CheckLine53.Location = New Point(28, 136)
        CheckLine53.Name = "CheckLine53"
        CheckLine53.Size = New Size(15, 14)
        CheckLine53.TabIndex = 64
        CheckLine53.TabStop = False
        CheckLine53.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine52
        ' 
        CbxFormatLine52.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine52.FormattingEnabled = True
        CbxFormatLine52.Location = New Point(296, 100)
        CbxFormatLine52.Name = "CbxFormatLine52"
        CbxFormatLine52.Size = New Size(150, 25)
        CbxFormatLine52.TabIndex = 47
        CbxFormatLine52.TabStop = False
        ' 
        ' Label37
        ' 
        Label37.AutoSize = True
        Label37.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label37.Location = New Point(46, 43)
        Label37.Name = "Label37"
        Label37.Size = New Size(130, 17)
        Label37.TabIndex = 10
        Label37.Text = "Select the chart data:"
        ' 
        ' CheckLine52
        ' 
        CheckLine52.AutoSize = True
        CheckLine52.Location = New Point(28, 105)
        CheckLine52.Name = "CheckLine52"
        CheckLine52.Size = New Size(15, 14)
        CheckLine52.TabIndex = 63
        CheckLine52.TabStop = False
        CheckLine52.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine53
        ' 
        CbxFormatLine53.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine53.FormattingEnabled = True
        CbxFormatLine53.Location = New Point(296, 131)
        CbxFormatLine53.Name = "CbxFormatLine53"
        CbxFormatLine53.Size = New Size(150, 25)
        CbxFormatLine53.TabIndex = 54
        CbxFormatLine53.TabStop = False
        ' 
        ' CbxFormatLine54
        ' 
        CbxFormatLine54.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine54.FormattingEnabled = True
        CbxFormatLine54.Location = New Point(296, 162)
        CbxFormatLine54.Name = "CbxFormatLine54"
        CbxFormatLine54.Size = New Size(150, 25)
        CbxFormatLine54.TabIndex = 61
        CbxFormatLine54.TabStop = False
        ' 
        ' TxtLine51
        ' 
        TxtLine51.BackColor = SystemColors.Window
        TxtLine51.BorderStyle = BorderStyle.FixedSingle
        TxtLine51.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine51.Location = New Point(49, 69)
        TxtLine51.Name = "TxtLine51"
        TxtLine51.ReadOnly = True
        TxtLine51.Size = New Size(150, 25)
        TxtLine51.TabIndex = 7
        TxtLine51.TabStop = False
        ' 
        ' TxtLine52
        ' 
        TxtLine52.BackColor = SystemColors.Window
        TxtLine52.BorderStyle = BorderStyle.FixedSingle
        TxtLine52.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine52.Location = New Point(49, 100)
        TxtLine52.Name = "TxtLine52"
        TxtLine52.ReadOnly = True
        TxtLine52.Size = New Size(150, 25)
        TxtLine52.TabIndex = 41
        TxtLine52.TabStop = False
        ' 
        ' TxtLine53
        ' 
        TxtLine53.BackColor = SystemColors.Window
        TxtLine53.BorderStyle = BorderStyle.FixedSingle
        TxtLine53.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine53.Location = New Point(49, 131)
        TxtLine53.Name = "TxtLine53"
        TxtLine53.ReadOnly = True
        TxtLine53.Size = New Size(150, 25)
        TxtLine53.TabIndex = 48
        TxtLine53.TabStop = False
        ' 
        ' BtnLineAdd54
        ' 
        BtnLineAdd54.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd54.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd54.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd54.FlatStyle = FlatStyle.Flat
        BtnLineAdd54.Image = CType(resources.GetObject("BtnLineAdd54.Image"), Image)
        BtnLineAdd54.Location = New Point(205, 162)
        BtnLineAdd54.Name = "BtnLineAdd54"
        BtnLineAdd54.Size = New Size(25, 25)
        BtnLineAdd54.TabIndex = 101
        BtnLineAdd54.TabStop = False
        BtnLineAdd54.UseVisualStyleBackColor = True
        ' 
        ' TxtLine54
        ' 
        TxtLine54.BackColor = SystemColors.Window
        TxtLine54.BorderStyle = BorderStyle.FixedSingle
        TxtLine54.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine54.Location = New Point(49, 162)
        TxtLine54.Name = "TxtLine54"
        TxtLine54.ReadOnly = True
        TxtLine54.Size = New Size(150, 25)
        TxtLine54.TabIndex = 55
        TxtLine54.TabStop = False
        ' 
        ' BtnLineCancel54
        ' 
        BtnLineCancel54.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel54.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel54.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel54.FlatStyle = FlatStyle.Flat
        BtnLineCancel54.Image = CType(resources.GetObject("BtnLineCancel54.Image"), Image)
        BtnLineCancel54.Location = New Point(236, 162)
        BtnLineCancel54.Name = "BtnLineCancel54"
        BtnLineCancel54.Size = New Size(25, 25)
        BtnLineCancel54.TabIndex = 100
        BtnLineCancel54.TabStop = False
        BtnLineCancel54.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd51
        ' 
        BtnLineAdd51.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd51.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd51.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd51.FlatStyle = FlatStyle.Flat
        BtnLineAdd51.Image = CType(resources.GetObject("BtnLineAdd51.Image"), Image)
        BtnLineAdd51.Location = New Point(205, 69)
        BtnLineAdd51.Name = "BtnLineAdd51"
        BtnLineAdd51.Size = New Size(25, 25)
        BtnLineAdd51.TabIndex = 95
        BtnLineAdd51.TabStop = False
        BtnLineAdd51.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd52
        ' 
        BtnLineAdd52.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd52.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd52.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd52.FlatStyle = FlatStyle.Flat
        BtnLineAdd52.Image = CType(resources.GetObject("BtnLineAdd52.Image"), Image)
        BtnLineAdd52.Location = New Point(205, 100)
        BtnLineAdd52.Name = "BtnLineAdd52"
        BtnLineAdd52.Size = New Size(25, 25)
        BtnLineAdd52.TabIndex = 97
        BtnLineAdd52.TabStop = False
        BtnLineAdd52.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd53
        ' 
        BtnLineAdd53.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd53.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd53.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd53.FlatStyle = FlatStyle.Flat
        BtnLineAdd53.Image = CType(resources.GetObject("BtnLineAdd53.Image"), Image)
        BtnLineAdd53.Location = New Point(205, 131)
        BtnLineAdd53.Name = "BtnLineAdd53"
        BtnLineAdd53.Size = New Size(25, 25)
        BtnLineAdd53.TabIndex = 99
        BtnLineAdd53.TabStop = False
        BtnLineAdd53.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel51
        ' 
        BtnLineCancel51.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel51.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel51.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel51.FlatStyle = FlatStyle.Flat
        BtnLineCancel51.Image = CType(resources.GetObject("BtnLineCancel51.Image"), Image)
        BtnLineCancel51.Location = New Point(236, 69)
        BtnLineCancel51.Name = "BtnLineCancel51"
        BtnLineCancel51.Size = New Size(25, 25)
        BtnLineCancel51.TabIndex = 94
        BtnLineCancel51.TabStop = False
        BtnLineCancel51.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel52
        ' 
        BtnLineCancel52.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel52.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel52.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel52.FlatStyle = FlatStyle.Flat
        BtnLineCancel52.Image = CType(resources.GetObject("BtnLineCancel52.Image"), Image)
        BtnLineCancel52.Location = New Point(236, 100)
        BtnLineCancel52.Name = "BtnLineCancel52"
        BtnLineCancel52.Size = New Size(25, 25)
        BtnLineCancel52.TabIndex = 96
        BtnLineCancel52.TabStop = False
        BtnLineCancel52.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel53
        ' 
        BtnLineCancel53.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel53.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel53.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel53.FlatStyle = FlatStyle.Flat
        BtnLineCancel53.Image = CType(resources.GetObject("BtnLineCancel53.Image"), Image)
        BtnLineCancel53.Location = New Point(236, 131)
        BtnLineCancel53.Name = "BtnLineCancel53"
        BtnLineCancel53.Size = New Size(25, 25)
        BtnLineCancel53.TabIndex = 98
        BtnLineCancel53.TabStop = False
        BtnLineCancel53.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_6
        ' 
        PanelStep21_6.Controls.Add(CheckMarkers61)
        PanelStep21_6.Controls.Add(CheckMarkers64)
        PanelStep21_6.Controls.Add(CheckMarkers63)
        PanelStep21_6.Controls.Add(CheckMarkers62)
        PanelStep21_6.Controls.Add(CbxFormatMarkers62)
        PanelStep21_6.Controls.Add(CbxFormatMarkers64)
        PanelStep21_6.Controls.Add(CbxFormatMarkers63)
        PanelStep21_6.Controls.Add(CbxFormatMarkers61)
        PanelStep21_6.Controls.Add(Label38)
        PanelStep21_6.Controls.Add(CheckLine61)
        PanelStep21_6.Controls.Add(Label39)
        PanelStep21_6.Controls.Add(Label40)
        PanelStep21_6.Controls.Add(CbxFormatLine61)
        PanelStep21_6.Controls.Add(CheckLine64)
        PanelStep21_6.Controls.Add(CheckLine63)
        PanelStep21_6.Controls.Add(CbxFormatLine62)
        PanelStep21_6.Controls.Add(Label41)
        PanelStep21_6.Controls.Add(CheckLine62)
        PanelStep21_6.Controls.Add(CbxFormatLine63)
        PanelStep21_6.Controls.Add(CbxFormatLine64)
        PanelStep21_6.Controls.Add(TxtLine61)
        PanelStep21_6.Controls.Add(TxtLine62)
        PanelStep21_6.Controls.Add(TxtLine63)
        PanelStep21_6.Controls.Add(BtnLineAdd64)
        PanelStep21_6.Controls.Add(TxtLine64)
        PanelStep21_6.Controls.Add(BtnLineCancel64)
        PanelStep21_6.Controls.Add(BtnLineAdd61)
        PanelStep21_6.Controls.Add(BtnLineAdd62)
        PanelStep21_6.Controls.Add(BtnLineAdd63)
        PanelStep21_6.Controls.Add(BtnLineCancel61)
        PanelStep21_6.Controls.Add(BtnLineCancel62)
        PanelStep21_6.Controls.Add(BtnLineCancel63)
        PanelStep21_6.Location = New Point(690, 356)
        PanelStep21_6.Name = "PanelStep21_6"
        PanelStep21_6.Size = New Size(740, 203)
        PanelStep21_6.TabIndex = 124
        ' 
        ' CheckMarkers61
        ' 
        CheckMarkers61.AutoSize = True
        CheckMarkers61.Location = New Point(489, 74)
        CheckMarkers61.Name = "CheckMarkers61"
        CheckMarkers61.Size = New Size(15, 14)
        CheckMarkers61.TabIndex = 131
        CheckMarkers61.TabStop = False
        CheckMarkers61.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers64
        ' 
        CheckMarkers64.AutoSize = True
        CheckMarkers64.Location = New Point(489, 167)
        CheckMarkers64.Name = "CheckMarkers64"
        CheckMarkers64.Size = New Size(15, 14)
        CheckMarkers64.TabIndex = 130
        CheckMarkers64.TabStop = False
        CheckMarkers64.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers63
        ' 
        CheckMarkers63.AutoSize = True
        CheckMarkers63.Location = New Point(489, 136)
        CheckMarkers63.Name = "CheckMarkers63"
        CheckMarkers63.Size = New Size(15, 14)
        CheckMarkers63.TabIndex = 129
        CheckMarkers63.TabStop = False
        CheckMarkers63.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers62
        ' 
        CheckMarkers62.AutoSize = True
        CheckMarkers62.Location = New Point(489, 105)
        CheckMarkers62.Name = "CheckMarkers62"
        CheckMarkers62.Size = New Size(15, 14)
        CheckMarkers62.TabIndex = 128
        CheckMarkers62.TabStop = False
        CheckMarkers62.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers62
        ' 
        CbxFormatMarkers62.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers62.FormattingEnabled = True
        CbxFormatMarkers62.Location = New Point(510, 100)
        CbxFormatMarkers62.Name = "CbxFormatMarkers62"
        CbxFormatMarkers62.Size = New Size(150, 25)
        CbxFormatMarkers62.TabIndex = 125
        CbxFormatMarkers62.TabStop = False
        ' 
        ' CbxFormatMarkers64
        ' 
        CbxFormatMarkers64.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers64.FormattingEnabled = True
        CbxFormatMarkers64.Location = New Point(510, 162)
        CbxFormatMarkers64.Name = "CbxFormatMarkers64"
        CbxFormatMarkers64.Size = New Size(150, 25)
        CbxFormatMarkers64.TabIndex = 127
        CbxFormatMarkers64.TabStop = False
        ' 
        ' CbxFormatMarkers63
        ' 
        CbxFormatMarkers63.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers63.FormattingEnabled = True
        CbxFormatMarkers63.Location = New Point(510, 131)
        CbxFormatMarkers63.Name = "CbxFormatMarkers63"
        CbxFormatMarkers63.Size = New Size(150, 25)
        CbxFormatMarkers63.TabIndex = 126
        CbxFormatMarkers63.TabStop = False
        ' 
        ' CbxFormatMarkers61
        ' 
        CbxFormatMarkers61.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers61.FormattingEnabled = True
        CbxFormatMarkers61.Location = New Point(510, 69)
        CbxFormatMarkers61.Name = "CbxFormatMarkers61"
        CbxFormatMarkers61.Size = New Size(150, 25)
        CbxFormatMarkers61.TabIndex = 124
        CbxFormatMarkers61.TabStop = False
        ' 
        ' Label38
        ' 
        Label38.AutoSize = True
        Label38.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label38.Location = New Point(507, 43)
        Label38.Name = "Label38"
        Label38.Size = New Size(84, 17)
        Label38.TabIndex = 123
        Label38.Text = "Plot markers:"
        ' 
        ' CheckLine61
        ' 
        CheckLine61.AutoSize = True
        CheckLine61.Location = New Point(28, 74)
        CheckLine61.Name = "CheckLine61"
        CheckLine61.Size = New Size(15, 14)
        CheckLine61.TabIndex = 103
        CheckLine61.TabStop = False
        CheckLine61.UseVisualStyleBackColor = True
        ' 
        ' Label39
        ' 
        Label39.AutoSize = True
        Label39.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label39.Location = New Point(24, 9)
        Label39.Name = "Label39"
        Label39.Size = New Size(73, 20)
        Label39.TabIndex = 113
        Label39.Text = "Sixth line"
        ' 
        ' Label40
        ' 
        Label40.AutoSize = True
        Label40.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label40.Location = New Point(293, 43)
        Label40.Name = "Label40"
        Label40.Size = New Size(185, 17)
        Label40.TabIndex = 40
        Label40.Text = "Select the formatting scenario:"
        ' 
        ' CbxFormatLine61
        ' 
        CbxFormatLine61.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine61.FormattingEnabled = True
        CbxFormatLine61.Location = New Point(296, 69)
        CbxFormatLine61.Name = "CbxFormatLine61"
        CbxFormatLine61.Size = New Size(150, 25)
        CbxFormatLine61.TabIndex = 39
        CbxFormatLine61.TabStop = False
        ' 
        ' CheckLine64
        ' 
        CheckLine64.AutoSize = True
        CheckLine64.Location = New Point(28, 167)
        CheckLine64.Name = "CheckLine64"
        CheckLine64.Size = New Size(15, 14)
        CheckLine64.TabIndex = 65
        CheckLine64.TabStop = False
        CheckLine64.UseVisualStyleBackColor = True
        ' 
        ' CheckLine63
        ' 
        CheckLine63.AutoSize = True
        CheckLine63.Location = New Point(28, 136)
        CheckLine63.Name = "CheckLine63"
        CheckLine63.Size = New Size(15, 14)
        CheckLine63.TabIndex = 64
        CheckLine63.TabStop = False
        CheckLine63.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine62
        ' 
        CbxFormatLine62.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine62.FormattingEnabled = True
        CbxFormatLine62.Location = New Point(296, 100)
        CbxFormatLine62.Name = "CbxFormatLine62"
        CbxFormatLine62.Size = New Size(150, 25)
        CbxFormatLine62.TabIndex = 47
        CbxFormatLine62.TabStop = False
        ' 
        ' Label41
        ' 
        Label41.AutoSize = True
        Label41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label41.Location = New Point(46, 43)
        Label41.Name = "Label41"
        Label41.Size = New Size(130, 17)
        Label41.TabIndex = 10
        Label41.Text = "Select the chart data:"
        ' 
        ' CheckLine62
        ' 
        CheckLine62.AutoSize = True
        CheckLine62.Location = New Point(28, 105)
        CheckLine62.Name = "CheckLine62"
        CheckLine62.Size = New Size(15, 14)
        CheckLine62.TabIndex = 63
        CheckLine62.TabStop = False
        CheckLine62.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLine63
        ' 
        CbxFormatLine63.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine63.FormattingEnabled = True
        CbxFormatLine63.Location = New Point(296, 131)
        CbxFormatLine63.Name = "CbxFormatLine63"
        CbxFormatLine63.Size = New Size(150, 25)
        CbxFormatLine63.TabIndex = 54
        CbxFormatLine63.TabStop = False
        ' 
        ' CbxFormatLine64
        ' 
        CbxFormatLine64.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLine64.FormattingEnabled = True
        CbxFormatLine64.Location = New Point(296, 162)
        CbxFormatLine64.Name = "CbxFormatLine64"
        CbxFormatLine64.Size = New Size(150, 25)
        CbxFormatLine64.TabIndex = 61
        CbxFormatLine64.TabStop = False
        ' 
        ' TxtLine61
        ' 
        TxtLine61.BackColor = SystemColors.Window
        TxtLine61.BorderStyle = BorderStyle.FixedSingle
        TxtLine61.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine61.Location = New Point(49, 69)
        TxtLine61.Name = "TxtLine61"
        TxtLine61.ReadOnly = True
        TxtLine61.Size = New Size(150, 25)
        TxtLine61.TabIndex = 7
        TxtLine61.TabStop = False
        ' 
        ' TxtLine62
        ' 
        TxtLine62.BackColor = SystemColors.Window
        TxtLine62.BorderStyle = BorderStyle.FixedSingle
        TxtLine62.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine62.Location = New Point(49, 100)
        TxtLine62.Name = "TxtLine62"
        TxtLine62.ReadOnly = True
        TxtLine62.Size = New Size(150, 25)
        TxtLine62.TabIndex = 41
        TxtLine62.TabStop = False
        ' 
        ' TxtLine63
        ' 
        TxtLine63.BackColor = SystemColors.Window
        TxtLine63.BorderStyle = BorderStyle.FixedSingle
        TxtLine63.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine63.Location = New Point(49, 131)
        TxtLine63.Name = "TxtLine63"
        TxtLine63.ReadOnly = True
        TxtLine63.Size = New Size(150, 25)
        TxtLine63.TabIndex = 48
        TxtLine63.TabStop = False
        ' 
        ' BtnLineAdd64
        ' 
        BtnLineAdd64.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd64.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd64.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd64.FlatStyle = FlatStyle.Flat
        BtnLineAdd64.Image = CType(resources.GetObject("BtnLineAdd64.Image"), Image)
        BtnLineAdd64.Location = New Point(205, 162)
        BtnLineAdd64.Name = "BtnLineAdd64"
        BtnLineAdd64.Size = New Size(25, 25)
        BtnLineAdd64.TabIndex = 101
        BtnLineAdd64.TabStop = False
        BtnLineAdd64.UseVisualStyleBackColor = True
        ' 
        ' TxtLine64
        ' 
        TxtLine64.BackColor = SystemColors.Window
        TxtLine64.BorderStyle = BorderStyle.FixedSingle
        TxtLine64.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLine64.Location = New Point(49, 162)
        TxtLine64.Name = "TxtLine64"
        TxtLine64.ReadOnly = True
        TxtLine64.Size = New Size(150, 25)
        TxtLine64.TabIndex = 55
        TxtLine64.TabStop = False
        ' 
        ' BtnLineCancel64
        ' 
        BtnLineCancel64.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel64.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel64.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel64.FlatStyle = FlatStyle.Flat
        BtnLineCancel64.Image = CType(resources.GetObject("BtnLineCancel64.Image"), Image)
        BtnLineCancel64.Location = New Point(236, 162)
        BtnLineCancel64.Name = "BtnLineCancel64"
        BtnLineCancel64.Size = New Size(25, 25)
        BtnLineCancel64.TabIndex = 100
        BtnLineCancel64.TabStop = False
        BtnLineCancel64.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd61
        ' 
        BtnLineAdd61.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd61.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd61.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd61.FlatStyle = FlatStyle.Flat
        BtnLineAdd61.Image = CType(resources.GetObject("BtnLineAdd61.Image"), Image)
        BtnLineAdd61.Location = New Point(205, 69)
        BtnLineAdd61.Name = "BtnLineAdd61"
        BtnLineAdd61.Size = New Size(25, 25)
        BtnLineAdd61.TabIndex = 95
        BtnLineAdd61.TabStop = False
        BtnLineAdd61.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd62
        ' 
        BtnLineAdd62.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd62.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd62.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd62.FlatStyle = FlatStyle.Flat
        BtnLineAdd62.Image = CType(resources.GetObject("BtnLineAdd62.Image"), Image)
        BtnLineAdd62.Location = New Point(205, 100)
        BtnLineAdd62.Name = "BtnLineAdd62"
        BtnLineAdd62.Size = New Size(25, 25)
        BtnLineAdd62.TabIndex = 97
        BtnLineAdd62.TabStop = False
        BtnLineAdd62.UseVisualStyleBackColor = True
        ' 
        ' BtnLineAdd63
        ' 
        BtnLineAdd63.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd63.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd63.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd63.FlatStyle = FlatStyle.Flat
        BtnLineAdd63.Image = CType(resources.GetObject("BtnLineAdd63.Image"), Image)
        BtnLineAdd63.Location = New Point(205, 131)
        BtnLineAdd63.Name = "BtnLineAdd63"
        BtnLineAdd63.Size = New Size(25, 25)
        BtnLineAdd63.TabIndex = 99
        BtnLineAdd63.TabStop = False
        BtnLineAdd63.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel61
        ' 
        BtnLineCancel61.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel61.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel61.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel61.FlatStyle = FlatStyle.Flat
        BtnLineCancel61.Image = CType(resources.GetObject("BtnLineCancel61.Image"), Image)
        BtnLineCancel61.Location = New Point(236, 69)
        BtnLineCancel61.Name = "BtnLineCancel61"
        BtnLineCancel61.Size = New Size(25, 25)
        BtnLineCancel61.TabIndex = 94
        BtnLineCancel61.TabStop = False
        BtnLineCancel61.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel62
        ' 
        BtnLineCancel62.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel62.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel62.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel62.FlatStyle = FlatStyle.Flat
        BtnLineCancel62.Image = CType(resources.GetObject("BtnLineCancel62.Image"), Image)
        BtnLineCancel62.Location = New Point(236, 100)
        BtnLineCancel62.Name = "BtnLineCancel62"
        BtnLineCancel62.Size = New Size(25, 25)
        BtnLineCancel62.TabIndex = 96
        BtnLineCancel62.TabStop = False
        BtnLineCancel62.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel63
        ' 
        BtnLineCancel63.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel63.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel63.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel63.FlatStyle = FlatStyle.Flat
        BtnLineCancel63.Image = CType(resources.GetObject("BtnLineCancel63.Image"), Image)
        BtnLineCancel63.Location = New Point(236, 131)
        BtnLineCancel63.Name = "BtnLineCancel63"
        BtnLineCancel63.Size = New Size(25, 25)
        BtnLineCancel63.TabIndex = 98
        BtnLineCancel63.TabStop = False
        BtnLineCancel63.UseVisualStyleBackColor = True
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel1.Location = New Point(28, 142)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(680, 1)
        Panel1.TabIndex = 117
        ' 
        ' PanelStep21_1
        ' 
        PanelStep21_1.Controls.Add(CheckMarkers11)
        PanelStep21_1.Controls.Add(CheckMarkers14)
        PanelStep21_1.Controls.Add(CheckMarkers13)
        PanelStep21_1.Controls.Add(CheckMarkers12)
        PanelStep21_1.Controls.Add(CbxFormatMarkers12)
        PanelStep21_1.Controls.Add(CbxFormatMarkers14)
        PanelStep21_1.Controls.Add(CbxFormatMarkers13)
        PanelStep21_1.Controls.Add(CbxFormatMarkers11)
        PanelStep21_1.Controls.Add(Label24)
        PanelStep21_1.Controls.Add(Label8)
        PanelStep21_1.Controls.Add(BtnLineCancel14)
        PanelStep21_1.Controls.Add(LblScenariosFront)
        PanelStep21_1.Controls.Add(LblChartDataFront)
        PanelStep21_1.Controls.Add(CheckLine14)
        PanelStep21_1.Controls.Add(BtnLineAdd11)
        PanelStep21_1.Controls.Add(TxtLine14)
        PanelStep21_1.Controls.Add(BtnLineAdd13)
        PanelStep21_1.Controls.Add(BtnLineAdd12)
        PanelStep21_1.Controls.Add(BtnLineAdd14)
        PanelStep21_1.Controls.Add(CbxFormatLine12)
        PanelStep21_1.Controls.Add(TxtLine11)
        PanelStep21_1.Controls.Add(CbxFormatLine14)
        PanelStep21_1.Controls.Add(BtnLineCancel11)
        PanelStep21_1.Controls.Add(TxtLine13)
        PanelStep21_1.Controls.Add(BtnLineCancel12)
        PanelStep21_1.Controls.Add(CheckLine13)
        PanelStep21_1.Controls.Add(CbxFormatLine13)
        PanelStep21_1.Controls.Add(TxtLine12)
        PanelStep21_1.Controls.Add(BtnLineCancel13)
        PanelStep21_1.Controls.Add(CheckLine12)
        PanelStep21_1.Controls.Add(CbxFormatLine11)
        PanelStep21_1.Location = New Point(0, 147)
        PanelStep21_1.Name = "PanelStep21_1"
        PanelStep21_1.Size = New Size(740, 222)
        PanelStep21_1.TabIndex = 117
        ' 
        ' CheckMarkers11
        ' 
        CheckMarkers11.AutoSize = True
        CheckMarkers11.Location = New Point(489, 74)
        CheckMarkers11.Name = "CheckMarkers11"
        CheckMarkers11.Size = New Size(15, 14)
        CheckMarkers11.TabIndex = 122
        CheckMarkers11.TabStop = False
        CheckMarkers11.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers14
        ' 
        CheckMarkers14.AutoSize = True
        CheckMarkers14.Location = New Point(489, 167)
        CheckMarkers14.Name = "CheckMarkers14"
        CheckMarkers14.Size = New Size(15, 14)
        CheckMarkers14.TabIndex = 121
        CheckMarkers14.TabStop = False
        CheckMarkers14.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers13
        ' 
        CheckMarkers13.AutoSize = True
        CheckMarkers13.Location = New Point(489, 136)
        CheckMarkers13.Name = "CheckMarkers13"
        CheckMarkers13.Size = New Size(15, 14)
        CheckMarkers13.TabIndex = 120
        CheckMarkers13.TabStop = False
        CheckMarkers13.UseVisualStyleBackColor = True
        ' 
        ' CheckMarkers12
        ' 
        CheckMarkers12.AutoSize = True
        CheckMarkers12.Location = New Point(489, 105)
        CheckMarkers12.Name = "CheckMarkers12"
        CheckMarkers12.Size = New Size(15, 14)
        CheckMarkers12.TabIndex = 119
        CheckMarkers12.TabStop = False
        CheckMarkers12.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatMarkers12
        ' 
        CbxFormatMarkers12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers12.FormattingEnabled = True
        CbxFormatMarkers12.Location = New Point(510, 100)
        CbxFormatMarkers12.Name = "CbxFormatMarkers12"
        CbxFormatMarkers12.Size = New Size(150, 25)
        CbxFormatMarkers12.TabIndex = 116
        CbxFormatMarkers12.TabStop = False
        ' 
        ' CbxFormatMarkers14
        ' 
        CbxFormatMarkers14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers14.FormattingEnabled = True
        CbxFormatMarkers14.Location = New Point(510, 162)
        CbxFormatMarkers14.Name = "CbxFormatMarkers14"
        CbxFormatMarkers14.Size = New Size(150, 25)
        CbxFormatMarkers14.TabIndex = 118
        CbxFormatMarkers14.TabStop = False
        ' 
        ' CbxFormatMarkers13
        ' 
        CbxFormatMarkers13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers13.FormattingEnabled = True
        CbxFormatMarkers13.Location = New Point(510, 131)
        CbxFormatMarkers13.Name = "CbxFormatMarkers13"
        CbxFormatMarkers13.Size = New Size(150, 25)
        CbxFormatMarkers13.TabIndex = 117
        CbxFormatMarkers13.TabStop = False
        ' 
        ' CbxFormatMarkers11
        ' 
        CbxFormatMarkers11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatMarkers11.FormattingEnabled = True
        CbxFormatMarkers11.Location = New Point(510, 69)
        CbxFormatMarkers11.Name = "CbxFormatMarkers11"
        CbxFormatMarkers11.Size = New Size(150, 25)
        CbxFormatMarkers11.TabIndex = 115
        CbxFormatMarkers11.TabStop = False
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label24.Location = New Point(507, 43)
        Label24.Name = "Label24"
        Label24.Size = New Size(84, 17)
        Label24.TabIndex = 114
        Label24.Text = "Plot markers:"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label8.Location = New Point(24, 9)
        Label8.Name = "Label8"
        Label8.Size = New Size(69, 20)
        Label8.TabIndex = 113
        Label8.Text = "First line"
        ' 
        ' BtnLineAdd11
        ' 
        BtnLineAdd11.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineAdd11.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineAdd11.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineAdd11.FlatStyle = FlatStyle.Flat
        BtnLineAdd11.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLineAdd11.Location = New Point(205, 69)
        BtnLineAdd11.Name = "BtnLineAdd11"
        BtnLineAdd11.Size = New Size(25, 25)
        BtnLineAdd11.TabIndex = 107
        BtnLineAdd11.TabStop = False
        BtnLineAdd11.UseVisualStyleBackColor = True
        ' 
        ' BtnLineCancel11
        ' 
        BtnLineCancel11.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLineCancel11.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLineCancel11.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLineCancel11.FlatStyle = FlatStyle.Flat
        BtnLineCancel11.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLineCancel11.Location = New Point(236, 69)
        BtnLineCancel11.Name = "BtnLineCancel11"
        BtnLineCancel11.Size = New Size(25, 25)
        BtnLineCancel11.TabIndex = 106
        BtnLineCancel11.TabStop = False
        BtnLineCancel11.UseVisualStyleBackColor = True
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label4.Location = New Point(25, 112)
        Label4.Name = "Label4"
        Label4.Size = New Size(163, 17)
        Label4.TabIndex = 112
        Label4.Text = "Switch between chart lines:"
        ' 
        ' BtnChangeLineNext
        ' 
        BtnChangeLineNext.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnChangeLineNext.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnChangeLineNext.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnChangeLineNext.FlatStyle = FlatStyle.Flat
        BtnChangeLineNext.Image = My.Resources.Resources.ArrowRight_16px
        BtnChangeLineNext.Location = New Point(225, 109)
        BtnChangeLineNext.Name = "BtnChangeLineNext"
        BtnChangeLineNext.Size = New Size(25, 25)
        BtnChangeLineNext.TabIndex = 111
        BtnChangeLineNext.TabStop = False
        BtnChangeLineNext.UseVisualStyleBackColor = True
        ' 
        ' Label2
        ' 
        Label2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label2.Location = New Point(25, 25)
        Label2.Name = "Label2"
        Label2.Size = New Size(700, 81)
        Label2.TabIndex = 108
        Label2.Text = resources.GetString("Label2.Text")
        ' 
        ' BtnChangeLinePrevious
        ' 
        BtnChangeLinePrevious.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnChangeLinePrevious.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnChangeLinePrevious.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnChangeLinePrevious.FlatStyle = FlatStyle.Flat
        BtnChangeLinePrevious.Image = My.Resources.Resources.ArrowLeft_16px
        BtnChangeLinePrevious.Location = New Point(194, 109)
        BtnChangeLinePrevious.Name = "BtnChangeLinePrevious"
        BtnChangeLinePrevious.Size = New Size(25, 25)
        BtnChangeLinePrevious.TabIndex = 110
        BtnChangeLinePrevious.TabStop = False
        BtnChangeLinePrevious.UseVisualStyleBackColor = True
        ' 
        ' 
        ' 
        ' BtnCreate
        ' 
        BtnCreate.BackColor = Color.FromArgb(CByte(56), CByte(114), CByte(70))
        BtnCreate.FlatAppearance.BorderSize = 0
        BtnCreate.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(33), CByte(74), CByte(47))
        BtnCreate.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(43), CByte(92), CByte(55))
        BtnCreate.FlatStyle = FlatStyle.Flat
        BtnCreate.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        BtnCreate.ForeColor = Color.White
        BtnCreate.Image = My.Resources.Resources.InterfejsChart
        BtnCreate.ImageAlign = ContentAlignment.MiddleLeft
        BtnCreate.Location = New Point(399, 632)
        BtnCreate.Name = "BtnCreate"
        BtnCreate.Padding = New Padding(7, 0, 0, 0)
        BtnCreate.Size = New Size(110, 30)
        BtnCreate.TabIndex = 115
        BtnCreate.Text = "Create"
        BtnCreate.UseVisualStyleBackColor = False
        ' 
        ' PanelStep4
        ' 
        PanelStep4.Controls.Add(Label19)
        PanelStep4.Controls.Add(BtnDestAdd)
        PanelStep4.Controls.Add(BtnDestCancel)
        PanelStep4.Controls.Add(TxtDest)
        PanelStep4.Location = New Point(25, 970)
        PanelStep4.Name = "PanelStep4"
        PanelStep4.Size = New Size(740, 314)
        PanelStep4.TabIndex = 119
        ' 
        ' Label19
        ' 
        Label19.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label19.Location = New Point(25, 25)
        Label19.Name = "Label19"
        Label19.Size = New Size(678, 21)
        Label19.TabIndex = 110
        Label19.Text = "Here you need to select the location for your chart"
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
        PanelStep3_1.Location = New Point(25, 668)
        PanelStep3_1.Name = "PanelStep3_1"
        PanelStep3_1.Size = New Size(740, 296)
        PanelStep3_1.TabIndex = 114
        ' 
        ' CheckAxis4
        ' 
        CheckAxis4.AutoSize = True
        CheckAxis4.Location = New Point(28, 194)
        CheckAxis4.Name = "CheckAxis4"
        CheckAxis4.Size = New Size(15, 14)
        CheckAxis4.TabIndex = 113
        CheckAxis4.TabStop = False
        CheckAxis4.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis3
        ' 
        CheckAxis3.AutoSize = True
        CheckAxis3.Location = New Point(28, 163)
        CheckAxis3.Name = "CheckAxis3"
        CheckAxis3.Size = New Size(15, 14)
        CheckAxis3.TabIndex = 112
        CheckAxis3.TabStop = False
        CheckAxis3.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis2
        ' 
        CheckAxis2.AutoSize = True
        CheckAxis2.Location = New Point(28, 132)
        CheckAxis2.Name = "CheckAxis2"
        CheckAxis2.Size = New Size(15, 14)
        CheckAxis2.TabIndex = 111
        CheckAxis2.TabStop = False
        CheckAxis2.UseVisualStyleBackColor = True
        ' 
        ' CheckAxis1
        ' 
        CheckAxis1.AutoSize = True
        CheckAxis1.Location = New Point(28, 101)
        CheckAxis1.Name = "CheckAxis1"
        CheckAxis1.Size = New Size(15, 14)
        CheckAxis1.TabIndex = 110
        CheckAxis1.TabStop = False
        CheckAxis1.UseVisualStyleBackColor = True
        ' 
        ' Label12
        ' 
        Label12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label12.Location = New Point(25, 25)
        Label12.Name = "Label12"
        Label12.Size = New Size(678, 39)
        Label12.TabIndex = 109
        Label12.Text = "On this screen, you can select the cell ranges (up to four) containing the category labels you would like to plot on the chart"
        ' 
        ' PanelStep2_2
        ' 
        PanelStep2_2.Controls.Add(CheckPivotMarkers6)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat6)
        PanelStep2_2.Controls.Add(CheckPivotMarkers5)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat5)
        PanelStep2_2.Controls.Add(CheckPivotMarkers4)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat4)
        PanelStep2_2.Controls.Add(CheckPivotMarkers3)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat3)
        PanelStep2_2.Controls.Add(CheckPivotMarkers2)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat2)
        PanelStep2_2.Controls.Add(CheckPivotMarkers1)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat1)
        PanelStep2_2.Controls.Add(Label42)
        PanelStep2_2.Controls.Add(Panel2)
        PanelStep2_2.Controls.Add(CheckPivotLine6)
        PanelStep2_2.Controls.Add(Label23)
        PanelStep2_2.Controls.Add(CheckPivotLine5)
        PanelStep2_2.Controls.Add(Label22)
        PanelStep2_2.Controls.Add(CheckPivotLine4)
        PanelStep2_2.Controls.Add(Label21)
        PanelStep2_2.Controls.Add(CheckPivotLine3)
        PanelStep2_2.Controls.Add(Label5)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat6)
        PanelStep2_2.Controls.Add(CbxDataPivotName6)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat5)
        PanelStep2_2.Controls.Add(CbxDataPivotName5)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat4)
        PanelStep2_2.Controls.Add(CbxDataPivotName4)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat3)
        PanelStep2_2.Controls.Add(CbxDataPivotName3)
        PanelStep2_2.Controls.Add(Label18)
        PanelStep2_2.Controls.Add(CheckPivotLine2)
        PanelStep2_2.Controls.Add(Panel3)
        PanelStep2_2.Controls.Add(Label17)
        PanelStep2_2.Controls.Add(CheckAxisPivot)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat2)
        PanelStep2_2.Controls.Add(CbxDataPivotName2)
        PanelStep2_2.Controls.Add(CheckGrandTotal)
        PanelStep2_2.Controls.Add(CheckSmartSort)
        PanelStep2_2.Controls.Add(Label13)
        PanelStep2_2.Controls.Add(Label14)
        PanelStep2_2.Controls.Add(CbxDataPivotFormat1)
        PanelStep2_2.Controls.Add(Label15)
        PanelStep2_2.Controls.Add(Label16)
        PanelStep2_2.Controls.Add(CbxDataPivotName1)
        PanelStep2_2.Controls.Add(CbxDataPivotName)
        PanelStep2_2.Controls.Add(Label20)
        PanelStep2_2.Location = New Point(850, 804)
        PanelStep2_2.Name = "PanelStep2_2"
        PanelStep2_2.Size = New Size(740, 440)
        PanelStep2_2.TabIndex = 120
        ' 
        ' CheckPivotMarkers6
        ' 
        CheckPivotMarkers6.AutoSize = True
        CheckPivotMarkers6.Location = New Point(502, 376)
        CheckPivotMarkers6.Name = "CheckPivotMarkers6"
        CheckPivotMarkers6.Size = New Size(15, 14)
        CheckPivotMarkers6.TabIndex = 249
        CheckPivotMarkers6.TabStop = False
        CheckPivotMarkers6.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat6
        ' 
        CbxPivotMarkersFormat6.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat6.FormattingEnabled = True
        CbxPivotMarkersFormat6.Location = New Point(523, 371)
        CbxPivotMarkersFormat6.Name = "CbxPivotMarkersFormat6"
        CbxPivotMarkersFormat6.Size = New Size(150, 25)
        CbxPivotMarkersFormat6.TabIndex = 248
        CbxPivotMarkersFormat6.TabStop = False
        ' 
        ' CheckPivotMarkers5
        ' 
        CheckPivotMarkers5.AutoSize = True
        CheckPivotMarkers5.Location = New Point(502, 345)
        CheckPivotMarkers5.Name = "CheckPivotMarkers5"
        CheckPivotMarkers5.Size = New Size(15, 14)
        CheckPivotMarkers5.TabIndex = 247
        CheckPivotMarkers5.TabStop = False
        CheckPivotMarkers5.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat5
        ' 
        CbxPivotMarkersFormat5.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat5.FormattingEnabled = True
        CbxPivotMarkersFormat5.Location = New Point(523, 340)
        CbxPivotMarkersFormat5.Name = "CbxPivotMarkersFormat5"
        CbxPivotMarkersFormat5.Size = New Size(150, 25)
        CbxPivotMarkersFormat5.TabIndex = 246
        CbxPivotMarkersFormat5.TabStop = False
        ' 
        ' CheckPivotMarkers4
        ' 
        CheckPivotMarkers4.AutoSize = True
        CheckPivotMarkers4.Location = New Point(502, 314)
        CheckPivotMarkers4.Name = "CheckPivotMarkers4"
        CheckPivotMarkers4.Size = New Size(15, 14)
        CheckPivotMarkers4.TabIndex = 245
        CheckPivotMarkers4.TabStop = False
        CheckPivotMarkers4.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat4
        ' 
        CbxPivotMarkersFormat4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat4.FormattingEnabled = True
        CbxPivotMarkersFormat4.Location = New Point(523, 309)
        CbxPivotMarkersFormat4.Name = "CbxPivotMarkersFormat4"
        CbxPivotMarkersFormat4.Size = New Size(150, 25)
        CbxPivotMarkersFormat4.TabIndex = 244
        CbxPivotMarkersFormat4.TabStop = False
        ' 
        ' CheckPivotMarkers3
        ' 
        CheckPivotMarkers3.AutoSize = True
        CheckPivotMarkers3.Location = New Point(502, 283)
        CheckPivotMarkers3.Name = "CheckPivotMarkers3"
        CheckPivotMarkers3.Size = New Size(15, 14)
        CheckPivotMarkers3.TabIndex = 243
        CheckPivotMarkers3.TabStop = False
        CheckPivotMarkers3.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat3
        ' 
        CbxPivotMarkersFormat3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat3.FormattingEnabled = True
        CbxPivotMarkersFormat3.Location = New Point(523, 278)
        CbxPivotMarkersFormat3.Name = "CbxPivotMarkersFormat3"
        CbxPivotMarkersFormat3.Size = New Size(150, 25)
        CbxPivotMarkersFormat3.TabIndex = 242
        CbxPivotMarkersFormat3.TabStop = False
        ' 
        ' CheckPivotMarkers2
        ' 
        CheckPivotMarkers2.AutoSize = True
        CheckPivotMarkers2.Location = New Point(502, 252)
        CheckPivotMarkers2.Name = "CheckPivotMarkers2"
        CheckPivotMarkers2.Size = New Size(15, 14)
        CheckPivotMarkers2.TabIndex = 241
        CheckPivotMarkers2.TabStop = False
        CheckPivotMarkers2.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat2
        ' 
        CbxPivotMarkersFormat2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat2.FormattingEnabled = True
        CbxPivotMarkersFormat2.Location = New Point(523, 247)
        CbxPivotMarkersFormat2.Name = "CbxPivotMarkersFormat2"
        CbxPivotMarkersFormat2.Size = New Size(150, 25)
        CbxPivotMarkersFormat2.TabIndex = 240
        CbxPivotMarkersFormat2.TabStop = False
        ' 
        ' CheckPivotMarkers1
        ' 
        CheckPivotMarkers1.AutoSize = True
        CheckPivotMarkers1.Location = New Point(502, 221)
        CheckPivotMarkers1.Name = "CheckPivotMarkers1"
        CheckPivotMarkers1.Size = New Size(15, 14)
        CheckPivotMarkers1.TabIndex = 239
        CheckPivotMarkers1.TabStop = False
        CheckPivotMarkers1.UseVisualStyleBackColor = True
        ' 
        ' CbxPivotMarkersFormat1
        ' 
        CbxPivotMarkersFormat1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxPivotMarkersFormat1.FormattingEnabled = True
        CbxPivotMarkersFormat1.Location = New Point(523, 216)
        CbxPivotMarkersFormat1.Name = "CbxPivotMarkersFormat1"
        CbxPivotMarkersFormat1.Size = New Size(150, 25)
        CbxPivotMarkersFormat1.TabIndex = 238
        CbxPivotMarkersFormat1.TabStop = False
        ' 
        ' Label42
        ' 
        Label42.AutoSize = True
        Label42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label42.Location = New Point(522, 195)
        Label42.Name = "Label42"
        Label42.Size = New Size(84, 17)
        Label42.TabIndex = 237
        Label42.Text = "Plot markers:"
        ' 
        ' Panel2
        ' 
        Panel2.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel2.Location = New Point(30, 402)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(680, 1)
        Panel2.TabIndex = 236
        ' 
        ' CheckPivotLine6
        ' 
        CheckPivotLine6.AutoSize = True
        CheckPivotLine6.Location = New Point(23, 377)
        CheckPivotLine6.Name = "CheckPivotLine6"
        CheckPivotLine6.Size = New Size(15, 14)
        CheckPivotLine6.TabIndex = 235
        CheckPivotLine6.TabStop = False
        CheckPivotLine6.UseVisualStyleBackColor = True
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label23.Location = New Point(44, 374)
        Label23.Name = "Label23"
        Label23.Size = New Size(62, 17)
        Label23.TabIndex = 234
        Label23.Text = "Sixth line:"
        ' 
        ' CheckPivotLine5
        ' 
        CheckPivotLine5.AutoSize = True
        CheckPivotLine5.Location = New Point(23, 346)
        CheckPivotLine5.Name = "CheckPivotLine5"
        CheckPivotLine5.Size = New Size(15, 14)
        CheckPivotLine5.TabIndex = 233
        CheckPivotLine5.TabStop = False
        CheckPivotLine5.UseVisualStyleBackColor = True
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label22.Location = New Point(44, 343)
        Label22.Name = "Label22"
        Label22.Size = New Size(59, 17)
        Label22.TabIndex = 232
        Label22.Text = "Fifth line:"
        ' 
        ' CheckPivotLine4
        ' 
        CheckPivotLine4.AutoSize = True
        CheckPivotLine4.Location = New Point(23, 315)
        CheckPivotLine4.Name = "CheckPivotLine4"
        CheckPivotLine4.Size = New Size(15, 14)
        CheckPivotLine4.TabIndex = 231
        CheckPivotLine4.TabStop = False
        CheckPivotLine4.UseVisualStyleBackColor = True
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label21.Location = New Point(44, 312)
        Label21.Name = "Label21"
        Label21.Size = New Size(72, 17)
        Label21.TabIndex = 230
        Label21.Text = "Fourth line:"
        ' 
        ' CheckPivotLine3
        ' 
        CheckPivotLine3.AutoSize = True
        CheckPivotLine3.Location = New Point(23, 284)
        CheckPivotLine3.Name = "CheckPivotLine3"
        CheckPivotLine3.Size = New Size(15, 14)
        CheckPivotLine3.TabIndex = 229
        CheckPivotLine3.TabStop = False
        CheckPivotLine3.UseVisualStyleBackColor = True
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label5.Location = New Point(44, 281)
        Label5.Name = "Label5"
        Label5.Size = New Size(65, 17)
        Label5.TabIndex = 228
        Label5.Text = "Third line:"
        ' 
        ' CbxDataPivotFormat6
        ' 
        CbxDataPivotFormat6.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat6.FormattingEnabled = True
        CbxDataPivotFormat6.Location = New Point(346, 371)
        CbxDataPivotFormat6.Name = "CbxDataPivotFormat6"
        CbxDataPivotFormat6.Size = New Size(130, 25)
        CbxDataPivotFormat6.TabIndex = 227
        CbxDataPivotFormat6.TabStop = False
        ' 
        ' CbxDataPivotName6
        ' 
        CbxDataPivotName6.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName6.FormattingEnabled = True
        CbxDataPivotName6.Location = New Point(181, 371)
        CbxDataPivotName6.Name = "CbxDataPivotName6"
        CbxDataPivotName6.Size = New Size(159, 25)
        CbxDataPivotName6.TabIndex = 226
        CbxDataPivotName6.TabStop = False
        ' 
        ' CbxDataPivotFormat5
        ' 
        CbxDataPivotFormat5.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat5.FormattingEnabled = True
        CbxDataPivotFormat5.Location = New Point(346, 340)
        CbxDataPivotFormat5.Name = "CbxDataPivotFormat5"
        CbxDataPivotFormat5.Size = New Size(130, 25)
        CbxDataPivotFormat5.TabIndex = 225
        CbxDataPivotFormat5.TabStop = False
        ' 
        ' CbxDataPivotName5
        ' 
        CbxDataPivotName5.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName5.FormattingEnabled = True
        CbxDataPivotName5.Location = New Point(181, 340)
        CbxDataPivotName5.Name = "CbxDataPivotName5"
        CbxDataPivotName5.Size = New Size(159, 25)
        CbxDataPivotName5.TabIndex = 224
        CbxDataPivotName5.TabStop = False
        ' 
        ' CbxDataPivotFormat4
        ' 
        CbxDataPivotFormat4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat4.FormattingEnabled = True
        CbxDataPivotFormat4.Location = New Point(346, 309)
        CbxDataPivotFormat4.Name = "CbxDataPivotFormat4"
        CbxDataPivotFormat4.Size = New Size(130, 25)
        CbxDataPivotFormat4.TabIndex = 223
        CbxDataPivotFormat4.TabStop = False
        ' 
        ' CbxDataPivotName4
        ' 
        CbxDataPivotName4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName4.FormattingEnabled = True
        CbxDataPivotName4.Location = New Point(181, 309)
        CbxDataPivotName4.Name = "CbxDataPivotName4"
        CbxDataPivotName4.Size = New Size(159, 25)
        CbxDataPivotName4.TabIndex = 222
        CbxDataPivotName4.TabStop = False
        ' 
        ' CbxDataPivotFormat3
        ' 
        CbxDataPivotFormat3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat3.FormattingEnabled = True
        CbxDataPivotFormat3.Location = New Point(346, 278)
        CbxDataPivotFormat3.Name = "CbxDataPivotFormat3"
        CbxDataPivotFormat3.Size = New Size(130, 25)
        CbxDataPivotFormat3.TabIndex = 221
        CbxDataPivotFormat3.TabStop = False
        ' 
        ' CbxDataPivotName3
        ' 
        CbxDataPivotName3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName3.FormattingEnabled = True
        CbxDataPivotName3.Location = New Point(181, 278)
        CbxDataPivotName3.Name = "CbxDataPivotName3"
        CbxDataPivotName3.Size = New Size(159, 25)
        CbxDataPivotName3.TabIndex = 220
        CbxDataPivotName3.TabStop = False
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label18.Location = New Point(44, 412)
        Label18.Name = "Label18"
        Label18.Size = New Size(57, 17)
        Label18.TabIndex = 219
        Label18.Text = "Options:"
        ' 
        ' CheckPivotLine2
        ' 
        CheckPivotLine2.AutoSize = True
        CheckPivotLine2.Location = New Point(23, 253)
        CheckPivotLine2.Name = "CheckPivotLine2"
        CheckPivotLine2.Size = New Size(15, 14)
        CheckPivotLine2.TabIndex = 217
        CheckPivotLine2.TabStop = False
        CheckPivotLine2.UseVisualStyleBackColor = True
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Color.FromArgb(CByte(222), CByte(222), CByte(222))
        Panel3.Location = New Point(30, 153)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(680, 1)
        Panel3.TabIndex = 216
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label17.Location = New Point(178, 193)
        Label17.Name = "Label17"
        Label17.Size = New Size(73, 17)
        Label17.TabIndex = 215
        Label17.Text = "Data fields:"
        ' 
        ' CheckAxisPivot
        ' 
        CheckAxisPivot.AutoSize = True
        CheckAxisPivot.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckAxisPivot.Location = New Point(181, 411)
        CheckAxisPivot.Name = "CheckAxisPivot"
        CheckAxisPivot.Size = New Size(142, 21)
        CheckAxisPivot.TabIndex = 214
        CheckAxisPivot.TabStop = False
        CheckAxisPivot.Text = "Plot category labels"
        CheckAxisPivot.UseVisualStyleBackColor = True
        ' 
        ' CbxDataPivotFormat2
        ' 
        CbxDataPivotFormat2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat2.FormattingEnabled = True
        CbxDataPivotFormat2.Location = New Point(346, 247)
        CbxDataPivotFormat2.Name = "CbxDataPivotFormat2"
        CbxDataPivotFormat2.Size = New Size(130, 25)
        CbxDataPivotFormat2.TabIndex = 213
        CbxDataPivotFormat2.TabStop = False
        ' 
        ' CbxDataPivotName2
        ' 
        CbxDataPivotName2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName2.FormattingEnabled = True
        CbxDataPivotName2.Location = New Point(181, 247)
        CbxDataPivotName2.Name = "CbxDataPivotName2"
        CbxDataPivotName2.Size = New Size(159, 25)
        CbxDataPivotName2.TabIndex = 212
        CbxDataPivotName2.TabStop = False
        ' 
        ' CheckGrandTotal
        ' 
        CheckGrandTotal.AutoSize = True
        CheckGrandTotal.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckGrandTotal.Location = New Point(349, 411)
        CheckGrandTotal.Name = "CheckGrandTotal"
        CheckGrandTotal.Size = New Size(118, 21)
        CheckGrandTotal.TabIndex = 210
        CheckGrandTotal.TabStop = False
        CheckGrandTotal.Text = "Plot grand total"
        CheckGrandTotal.UseVisualStyleBackColor = True
        ' 
        ' CheckSmartSort
        ' 
        CheckSmartSort.AutoSize = True
        CheckSmartSort.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckSmartSort.Location = New Point(494, 411)
        CheckSmartSort.Name = "CheckSmartSort"
        CheckSmartSort.Size = New Size(120, 21)
        CheckSmartSort.TabIndex = 209
        CheckSmartSort.TabStop = False
        CheckSmartSort.Text = "Use 'Smart sort'"
        CheckSmartSort.UseVisualStyleBackColor = True
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label13.Location = New Point(44, 217)
        Label13.Name = "Label13"
        Label13.Size = New Size(59, 17)
        Label13.TabIndex = 211
        Label13.Text = "First line:"
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label14.Location = New Point(343, 193)
        Label14.Name = "Label14"
        Label14.Size = New Size(58, 17)
        Label14.TabIndex = 208
        Label14.Text = "Formats:"
        ' 
        ' CbxDataPivotFormat1
        ' 
        CbxDataPivotFormat1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotFormat1.FormattingEnabled = True
        CbxDataPivotFormat1.Location = New Point(346, 216)
        CbxDataPivotFormat1.Name = "CbxDataPivotFormat1"
        CbxDataPivotFormat1.Size = New Size(130, 25)
        CbxDataPivotFormat1.TabIndex = 207
        CbxDataPivotFormat1.TabStop = False
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label15.Location = New Point(44, 250)
        Label15.Name = "Label15"
        Label15.Size = New Size(78, 17)
        Label15.TabIndex = 206
        Label15.Text = "Second line:"
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label16.Location = New Point(42, 165)
        Label16.Name = "Label16"
        Label16.Size = New Size(133, 17)
        Label16.TabIndex = 205
        Label16.Text = "Select the pivot table:"
        ' 
        ' CbxDataPivotName1
        ' 
        CbxDataPivotName1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName1.FormattingEnabled = True
        CbxDataPivotName1.Location = New Point(181, 216)
        CbxDataPivotName1.Name = "CbxDataPivotName1"
        CbxDataPivotName1.Size = New Size(159, 25)
        CbxDataPivotName1.TabIndex = 204
        CbxDataPivotName1.TabStop = False
        ' 
        ' CbxDataPivotName
        ' 
        CbxDataPivotName.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxDataPivotName.FormattingEnabled = True
        CbxDataPivotName.Location = New Point(181, 162)
        CbxDataPivotName.Name = "CbxDataPivotName"
        CbxDataPivotName.Size = New Size(295, 25)
        CbxDataPivotName.TabIndex = 203
        CbxDataPivotName.TabStop = False
        ' 
        ' Label20
        ' 
        Label20.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label20.Location = New Point(25, 25)
        Label20.Name = "Label20"
        Label20.Size = New Size(700, 124)
        Label20.TabIndex = 108
        Label20.Text = resources.GetString("Label20.Text")
        ' 
        ' FrmChtCreatorLineWIZ
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(2038, 1296)
        Controls.Add(PanelStep2_2)
        Controls.Add(PanelStep4)
        Controls.Add(BtnCreate)
        Controls.Add(PanelStep3_1)
        Controls.Add(PanelOutlineBottom)
        Controls.Add(PanelOutlineRight)
        Controls.Add(PanelOutlineTop)
        Controls.Add(PanelMain)
        Controls.Add(PanelStep1)
        Controls.Add(PanelStep2_1)
        Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmChtCreatorLineWIZ"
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
        PanelStep2_1.ResumeLayout(False)
        PanelStep2_1.PerformLayout()
        PanelStep21_2.ResumeLayout(False)
        PanelStep21_2.PerformLayout()
        PanelStep21_3.ResumeLayout(False)
        PanelStep21_3.PerformLayout()
        PanelStep21_4.ResumeLayout(False)
        PanelStep21_4.PerformLayout()
        PanelStep21_5.ResumeLayout(False)
        PanelStep21_5.PerformLayout()
        PanelStep21_6.ResumeLayout(False)
        PanelStep21_6.PerformLayout()
        PanelStep21_1.ResumeLayout(False)
        PanelStep21_1.PerformLayout()
        PanelStep4.ResumeLayout(False)
        PanelStep4.PerformLayout()
        PanelStep3_1.ResumeLayout(False)
        PanelStep3_1.PerformLayout()
        PanelStep2_2.ResumeLayout(False)
        PanelStep2_2.PerformLayout()
        ResumeLayout(False)
    End Sub
End Class
