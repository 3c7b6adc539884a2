' Layout of the stacked chart wizard. Its controls are those of the line chart wizard with the
' lines as layers, the marker column of each layer replaced by the layer's label, and one page
' more: the settings page (step 4: totals, the 100 % line, the side of the layer labels) before
' the destination page (step 5). So it is laid out as FrmChtCreatorLineWIZ.Layout.Designer.vb lays out
' that wizard; like it, it reads its button images and icon from the step chart wizard's
' resources.
Partial Public Class FrmChtCreatorStackedWiz

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmChtCreatorStepWIZ))
        CheckLayerLabel1 = New CheckBox()
        TxtLayerLabel1 = New TextBox()
        BtnLayerLabelAdd1 = New Button()
        BtnLayerLabelCancel1 = New Button()
        CheckLayerLabel2 = New CheckBox()
        TxtLayerLabel2 = New TextBox()
        BtnLayerLabelAdd2 = New Button()
        BtnLayerLabelCancel2 = New Button()
        CheckLayerLabel3 = New CheckBox()
        TxtLayerLabel3 = New TextBox()
        BtnLayerLabelAdd3 = New Button()
        BtnLayerLabelCancel3 = New Button()
        CheckLayerLabel4 = New CheckBox()
        TxtLayerLabel4 = New TextBox()
        BtnLayerLabelAdd4 = New Button()
        BtnLayerLabelCancel4 = New Button()
        CheckLayerLabel5 = New CheckBox()
        TxtLayerLabel5 = New TextBox()
        BtnLayerLabelAdd5 = New Button()
        BtnLayerLabelCancel5 = New Button()
        CheckLayerLabel6 = New CheckBox()
        TxtLayerLabel6 = New TextBox()
        BtnLayerLabelAdd6 = New Button()
        BtnLayerLabelCancel6 = New Button()
        LblStep4 = New Label()
        PanelStep4 = New Panel()
        Label42 = New Label()
        PanelSettingsTotals = New Panel()
        PanelTop1 = New Panel()
        CheckTotalValues = New CheckBox()
        PanelSettingsTopLine = New Panel()
        PanelTop2 = New Panel()
        CheckTopLine = New CheckBox()
        CheckTopLineMarker = New CheckBox()
        CheckTopLineLabel = New CheckBox()
        RadioTopLineMarkerLeft = New RadioButton()
        RadioTopLineMarkerRight = New RadioButton()
        PanelSettingsLabel = New Panel()
        Panel6 = New Panel()
        Label44 = New Label()
        RadioLayerLabelsLeft = New RadioButton()
        RadioLayerLabelsRight = New RadioButton()
        CbxFormatLayer14 = New ComboBox()
        TxtXaxis4 = New TextBox()
        TxtLayer14 = New TextBox()
        CbxFormatLayer13 = New ComboBox()
        TxtXaxis3 = New TextBox()
        TxtLayer13 = New TextBox()
        CbxFormatLayer12 = New ComboBox()
        TxtXaxis2 = New TextBox()
        TxtLayer12 = New TextBox()
        LblScenariosFront = New Label()
        CbxFormatLayer11 = New ComboBox()
        LblXlabelsFront = New Label()
        TxtXaxis1 = New TextBox()
        LblChartDataFront = New Label()
        TxtLayer11 = New TextBox()
        TxtDest = New TextBox()
        BtnAxisAdd4 = New Button()
        BtnAxisCancel4 = New Button()
        BtnAxisAdd3 = New Button()
        BtnAxisCancel3 = New Button()
        BtnAxisAdd2 = New Button()
        BtnAxisCancel2 = New Button()
        BtnAxisAdd1 = New Button()
        BtnAxisCancel1 = New Button()
        BtnLayerAdd14 = New Button()
        BtnLayerCancel14 = New Button()
        BtnLayerAdd13 = New Button()
        BtnLayerCancel13 = New Button()
        BtnLayerAdd12 = New Button()
        BtnLayerCancel12 = New Button()
        CheckLayer14 = New CheckBox()
        CheckLayer13 = New CheckBox()
        CheckLayer12 = New CheckBox()
        CheckLayer21 = New CheckBox()
        BtnLayerAdd24 = New Button()
        BtnLayerCancel24 = New Button()
        BtnLayerAdd23 = New Button()
        BtnLayerCancel23 = New Button()
        BtnLayerAdd22 = New Button()
        BtnLayerCancel22 = New Button()
        BtnLayerAdd21 = New Button()
        BtnLayerCancel21 = New Button()
        CheckLayer24 = New CheckBox()
        CheckLayer23 = New CheckBox()
        CheckLayer22 = New CheckBox()
        CbxFormatLayer24 = New ComboBox()
        TxtLayer21 = New TextBox()
        TxtLayer24 = New TextBox()
        CbxFormatLayer23 = New ComboBox()
        CbxFormatLayer21 = New ComboBox()
        TxtLayer22 = New TextBox()
        TxtLayer23 = New TextBox()
        CbxFormatLayer22 = New ComboBox()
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
        PanelStep2_1 = New Panel()
        PanelStep21_2 = New Panel()
        Label25 = New Label()
        Label9 = New Label()
        Label10 = New Label()
        Label11 = New Label()
        PanelStep21_3 = New Panel()
        Label26 = New Label()
        CheckLayer31 = New CheckBox()
        Label27 = New Label()
        Label28 = New Label()
        CbxFormatLayer31 = New ComboBox()
        CheckLayer34 = New CheckBox()
        CheckLayer33 = New CheckBox()
        CbxFormatLayer32 = New ComboBox()
        Label29 = New Label()
        CheckLayer32 = New CheckBox()
        CbxFormatLayer33 = New ComboBox()
        CbxFormatLayer34 = New ComboBox()
        TxtLayer31 = New TextBox()
        TxtLayer32 = New TextBox()
        TxtLayer33 = New TextBox()
        BtnLayerAdd34 = New Button()
        TxtLayer34 = New TextBox()
        BtnLayerCancel34 = New Button()
        BtnLayerAdd31 = New Button()
        BtnLayerAdd32 = New Button()
        BtnLayerAdd33 = New Button()
        BtnLayerCancel31 = New Button()
        BtnLayerCancel32 = New Button()
        BtnLayerCancel33 = New Button()
        PanelStep21_4 = New Panel()
        Label30 = New Label()
        CheckLayer41 = New CheckBox()
        Label31 = New Label()
        Label32 = New Label()
        CbxFormatLayer41 = New ComboBox()
        CheckLayer44 = New CheckBox()
        CheckLayer43 = New CheckBox()
        CbxFormatLayer42 = New ComboBox()
        Label33 = New Label()
        CheckLayer42 = New CheckBox()
        CbxFormatLayer43 = New ComboBox()
        CbxFormatLayer44 = New ComboBox()
        TxtLayer41 = New TextBox()
        TxtLayer42 = New TextBox()
        TxtLayer43 = New TextBox()
        BtnLayerAdd44 = New Button()
        TxtLayer44 = New TextBox()
        BtnLayerCancel44 = New Button()
        BtnLayerAdd41 = New Button()
        BtnLayerAdd42 = New Button()
        BtnLayerAdd43 = New Button()
        BtnLayerCancel41 = New Button()
        BtnLayerCancel42 = New Button()
        BtnLayerCancel43 = New Button()
        PanelStep21_5 = New Panel()
        Label34 = New Label()
        CheckLayer51 = New CheckBox()
        Label35 = New Label()
        Label36 = New Label()
        CbxFormatLayer51 = New ComboBox()
        CheckLayer54 = New CheckBox()
        CheckLayer53 = New CheckBox()
        CbxFormatLayer52 = New ComboBox()
        Label37 = New Label()
        CheckLayer52 = New CheckBox()
        CbxFormatLayer53 = New ComboBox()
        CbxFormatLayer54 = New ComboBox()
        TxtLayer51 = New TextBox()
        TxtLayer52 = New TextBox()
        TxtLayer53 = New TextBox()
        BtnLayerAdd54 = New Button()
        TxtLayer54 = New TextBox()
        BtnLayerCancel54 = New Button()
        BtnLayerAdd51 = New Button()
        BtnLayerAdd52 = New Button()
        BtnLayerAdd53 = New Button()
        BtnLayerCancel51 = New Button()
        BtnLayerCancel52 = New Button()
        BtnLayerCancel53 = New Button()
        PanelStep21_6 = New Panel()
        Label38 = New Label()
        CheckLayer61 = New CheckBox()
        Label39 = New Label()
        Label40 = New Label()
        CbxFormatLayer61 = New ComboBox()
        CheckLayer64 = New CheckBox()
        CheckLayer63 = New CheckBox()
        CbxFormatLayer62 = New ComboBox()
        Label41 = New Label()
        CheckLayer62 = New CheckBox()
        CbxFormatLayer63 = New ComboBox()
        CbxFormatLayer64 = New ComboBox()
        TxtLayer61 = New TextBox()
        TxtLayer62 = New TextBox()
        TxtLayer63 = New TextBox()
        BtnLayerAdd64 = New Button()
        TxtLayer64 = New TextBox()
        BtnLayerCancel64 = New Button()
        BtnLayerAdd61 = New Button()
        BtnLayerAdd62 = New Button()
        BtnLayerAdd63 = New Button()
        BtnLayerCancel61 = New Button()
        BtnLayerCancel62 = New Button()
        BtnLayerCancel63 = New Button()
        Panel1 = New Panel()
        PanelStep21_1 = New Panel()
        Label24 = New Label()
        Label8 = New Label()
        BtnLayerAdd11 = New Button()
        BtnLayerCancel11 = New Button()
        Label4 = New Label()
        BtnChangeLineNext = New Button()
        Label2 = New Label()
        BtnChangeLinePrevious = New Button()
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
        CheckPivotLayerLabel6 = New CheckBox()
        CbxPivotMarkersFormat6 = New ComboBox()
        CheckPivotLayerLabel5 = New CheckBox()
        CbxPivotMarkersFormat5 = New ComboBox()
        CheckPivotLayerLabel4 = New CheckBox()
        CbxPivotMarkersFormat4 = New ComboBox()
        CheckPivotLayerLabel3 = New CheckBox()
        CbxPivotMarkersFormat3 = New ComboBox()
        CheckPivotLayerLabel2 = New CheckBox()
        CbxPivotMarkersFormat2 = New ComboBox()
        CheckPivotLayerLabel1 = New CheckBox()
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
        PanelStep5.SuspendLayout()
        PanelStep3_1.SuspendLayout()
        PanelStep2_2.SuspendLayout()
        SuspendLayout()
        ' 
        ' CbxFormatLayer14
        ' 
        CbxFormatLayer14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer14.FormattingEnabled = True
        CbxFormatLayer14.Location = New Point(296, 162)
        CbxFormatLayer14.Name = "CbxFormatLayer14"
        CbxFormatLayer14.Size = New Size(150, 25)
        CbxFormatLayer14.TabIndex = 61
        CbxFormatLayer14.TabStop = False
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
        ' TxtLayer14
        ' 
        TxtLayer14.BackColor = SystemColors.Window
        TxtLayer14.BorderStyle = BorderStyle.FixedSingle
        TxtLayer14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer14.Location = New Point(49, 162)
        TxtLayer14.Name = "TxtLayer14"
        TxtLayer14.ReadOnly = True
        TxtLayer14.Size = New Size(150, 25)
        TxtLayer14.TabIndex = 55
        TxtLayer14.TabStop = False
        ' 
        ' CbxFormatLayer13
        ' 
        CbxFormatLayer13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer13.FormattingEnabled = True
        CbxFormatLayer13.Location = New Point(296, 131)
        CbxFormatLayer13.Name = "CbxFormatLayer13"
        CbxFormatLayer13.Size = New Size(150, 25)
        CbxFormatLayer13.TabIndex = 54
        CbxFormatLayer13.TabStop = False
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
        ' TxtLayer13
        ' 
        TxtLayer13.BackColor = SystemColors.Window
        TxtLayer13.BorderStyle = BorderStyle.FixedSingle
        TxtLayer13.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer13.Location = New Point(49, 131)
        TxtLayer13.Name = "TxtLayer13"
        TxtLayer13.ReadOnly = True
        TxtLayer13.Size = New Size(150, 25)
        TxtLayer13.TabIndex = 48
        TxtLayer13.TabStop = False
        ' 
        ' CbxFormatLayer12
        ' 
        CbxFormatLayer12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer12.FormattingEnabled = True
        CbxFormatLayer12.Location = New Point(296, 100)
        CbxFormatLayer12.Name = "CbxFormatLayer12"
        CbxFormatLayer12.Size = New Size(150, 25)
        CbxFormatLayer12.TabIndex = 47
        CbxFormatLayer12.TabStop = False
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
        ' TxtLayer12
        ' 
        TxtLayer12.BackColor = SystemColors.Window
        TxtLayer12.BorderStyle = BorderStyle.FixedSingle
        TxtLayer12.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer12.Location = New Point(49, 100)
        TxtLayer12.Name = "TxtLayer12"
        TxtLayer12.ReadOnly = True
        TxtLayer12.Size = New Size(150, 25)
        TxtLayer12.TabIndex = 41
        TxtLayer12.TabStop = False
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
        ' CbxFormatLayer11
        ' 
        CbxFormatLayer11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer11.FormattingEnabled = True
        CbxFormatLayer11.Location = New Point(296, 69)
        CbxFormatLayer11.Name = "CbxFormatLayer11"
        CbxFormatLayer11.Size = New Size(150, 25)
        CbxFormatLayer11.TabIndex = 39
        CbxFormatLayer11.TabStop = False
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
        ' TxtLayer11
        ' 
        TxtLayer11.BackColor = SystemColors.Window
        TxtLayer11.BorderStyle = BorderStyle.FixedSingle
        TxtLayer11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer11.Location = New Point(49, 69)
        TxtLayer11.Name = "TxtLayer11"
        TxtLayer11.ReadOnly = True
        TxtLayer11.Size = New Size(150, 25)
        TxtLayer11.TabIndex = 7
        TxtLayer11.TabStop = False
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
        ' BtnLayerAdd14
        ' 
        BtnLayerAdd14.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd14.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd14.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd14.FlatStyle = FlatStyle.Flat
        BtnLayerAdd14.Image = CType(resources.GetObject("BtnLineAdd14.Image"), Image)
        BtnLayerAdd14.Location = New Point(205, 162)
        BtnLayerAdd14.Name = "BtnLayerAdd14"
        BtnLayerAdd14.Size = New Size(25, 25)
        BtnLayerAdd14.TabIndex = 93
        BtnLayerAdd14.TabStop = False
        BtnLayerAdd14.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel14
        ' 
        BtnLayerCancel14.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel14.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel14.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel14.FlatStyle = FlatStyle.Flat
        BtnLayerCancel14.Image = CType(resources.GetObject("BtnLineCancel14.Image"), Image)
        BtnLayerCancel14.Location = New Point(236, 162)
        BtnLayerCancel14.Name = "BtnLayerCancel14"
        BtnLayerCancel14.Size = New Size(25, 25)
        BtnLayerCancel14.TabIndex = 92
        BtnLayerCancel14.TabStop = False
        BtnLayerCancel14.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd13
        ' 
        BtnLayerAdd13.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd13.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd13.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd13.FlatStyle = FlatStyle.Flat
        BtnLayerAdd13.Image = CType(resources.GetObject("BtnLineAdd13.Image"), Image)
        BtnLayerAdd13.Location = New Point(205, 131)
        BtnLayerAdd13.Name = "BtnLayerAdd13"
        BtnLayerAdd13.Size = New Size(25, 25)
        BtnLayerAdd13.TabIndex = 91
        BtnLayerAdd13.TabStop = False
        BtnLayerAdd13.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel13
        ' 
        BtnLayerCancel13.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel13.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel13.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel13.FlatStyle = FlatStyle.Flat
        BtnLayerCancel13.Image = CType(resources.GetObject("BtnLineCancel13.Image"), Image)
        BtnLayerCancel13.Location = New Point(236, 131)
        BtnLayerCancel13.Name = "BtnLayerCancel13"
        BtnLayerCancel13.Size = New Size(25, 25)
        BtnLayerCancel13.TabIndex = 90
        BtnLayerCancel13.TabStop = False
        BtnLayerCancel13.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd12
        ' 
        BtnLayerAdd12.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd12.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd12.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd12.FlatStyle = FlatStyle.Flat
        BtnLayerAdd12.Image = CType(resources.GetObject("BtnLineAdd12.Image"), Image)
        BtnLayerAdd12.Location = New Point(205, 100)
        BtnLayerAdd12.Name = "BtnLayerAdd12"
        BtnLayerAdd12.Size = New Size(25, 25)
        BtnLayerAdd12.TabIndex = 89
        BtnLayerAdd12.TabStop = False
        BtnLayerAdd12.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel12
        ' 
        BtnLayerCancel12.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel12.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel12.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel12.FlatStyle = FlatStyle.Flat
        BtnLayerCancel12.Image = CType(resources.GetObject("BtnLineCancel12.Image"), Image)
        BtnLayerCancel12.Location = New Point(236, 100)
        BtnLayerCancel12.Name = "BtnLayerCancel12"
        BtnLayerCancel12.Size = New Size(25, 25)
        BtnLayerCancel12.TabIndex = 88
        BtnLayerCancel12.TabStop = False
        BtnLayerCancel12.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer14
        ' 
        CheckLayer14.AutoSize = True
        CheckLayer14.Location = New Point(28, 167)
        CheckLayer14.Name = "CheckLayer14"
        CheckLayer14.Size = New Size(15, 14)
        CheckLayer14.TabIndex = 68
        CheckLayer14.TabStop = False
        CheckLayer14.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer13
        ' 
        CheckLayer13.AutoSize = True
        CheckLayer13.Location = New Point(28, 136)
        CheckLayer13.Name = "CheckLayer13"
        CheckLayer13.Size = New Size(15, 14)
        CheckLayer13.TabIndex = 67
        CheckLayer13.TabStop = False
        CheckLayer13.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer12
        ' 
        CheckLayer12.AutoSize = True
        CheckLayer12.Location = New Point(28, 105)
        CheckLayer12.Name = "CheckLayer12"
        CheckLayer12.Size = New Size(15, 14)
        CheckLayer12.TabIndex = 66
        CheckLayer12.TabStop = False
        CheckLayer12.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer21
        ' 
        CheckLayer21.AutoSize = True
        CheckLayer21.Location = New Point(28, 74)
        CheckLayer21.Name = "CheckLayer21"
        CheckLayer21.Size = New Size(15, 14)
        CheckLayer21.TabIndex = 103
        CheckLayer21.TabStop = False
        CheckLayer21.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd24
        ' 
        BtnLayerAdd24.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd24.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd24.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd24.FlatStyle = FlatStyle.Flat
        BtnLayerAdd24.Image = CType(resources.GetObject("BtnLineAdd24.Image"), Image)
        BtnLayerAdd24.Location = New Point(205, 162)
        BtnLayerAdd24.Name = "BtnLayerAdd24"
        BtnLayerAdd24.Size = New Size(25, 25)
        BtnLayerAdd24.TabIndex = 101
        BtnLayerAdd24.TabStop = False
        BtnLayerAdd24.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel24
        ' 
        BtnLayerCancel24.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel24.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel24.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel24.FlatStyle = FlatStyle.Flat
        BtnLayerCancel24.Image = CType(resources.GetObject("BtnLineCancel24.Image"), Image)
        BtnLayerCancel24.Location = New Point(236, 162)
        BtnLayerCancel24.Name = "BtnLayerCancel24"
        BtnLayerCancel24.Size = New Size(25, 25)
        BtnLayerCancel24.TabIndex = 100
        BtnLayerCancel24.TabStop = False
        BtnLayerCancel24.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd23
        ' 
        BtnLayerAdd23.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd23.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd23.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd23.FlatStyle = FlatStyle.Flat
        BtnLayerAdd23.Image = CType(resources.GetObject("BtnLineAdd23.Image"), Image)
        BtnLayerAdd23.Location = New Point(205, 131)
        BtnLayerAdd23.Name = "BtnLayerAdd23"
        BtnLayerAdd23.Size = New Size(25, 25)
        BtnLayerAdd23.TabIndex = 99
        BtnLayerAdd23.TabStop = False
        BtnLayerAdd23.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel23
        ' 
        BtnLayerCancel23.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel23.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel23.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel23.FlatStyle = FlatStyle.Flat
        BtnLayerCancel23.Image = CType(resources.GetObject("BtnLineCancel23.Image"), Image)
        BtnLayerCancel23.Location = New Point(236, 131)
        BtnLayerCancel23.Name = "BtnLayerCancel23"
        BtnLayerCancel23.Size = New Size(25, 25)
        BtnLayerCancel23.TabIndex = 98
        BtnLayerCancel23.TabStop = False
        BtnLayerCancel23.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd22
        ' 
        BtnLayerAdd22.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd22.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd22.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd22.FlatStyle = FlatStyle.Flat
        BtnLayerAdd22.Image = CType(resources.GetObject("BtnLineAdd22.Image"), Image)
        BtnLayerAdd22.Location = New Point(205, 100)
        BtnLayerAdd22.Name = "BtnLayerAdd22"
        BtnLayerAdd22.Size = New Size(25, 25)
        BtnLayerAdd22.TabIndex = 97
        BtnLayerAdd22.TabStop = False
        BtnLayerAdd22.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel22
        ' 
        BtnLayerCancel22.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel22.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel22.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel22.FlatStyle = FlatStyle.Flat
        BtnLayerCancel22.Image = CType(resources.GetObject("BtnLineCancel22.Image"), Image)
        BtnLayerCancel22.Location = New Point(236, 100)
        BtnLayerCancel22.Name = "BtnLayerCancel22"
        BtnLayerCancel22.Size = New Size(25, 25)
        BtnLayerCancel22.TabIndex = 96
        BtnLayerCancel22.TabStop = False
        BtnLayerCancel22.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd21
        ' 
        BtnLayerAdd21.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd21.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd21.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd21.FlatStyle = FlatStyle.Flat
        BtnLayerAdd21.Image = CType(resources.GetObject("BtnLineAdd21.Image"), Image)
        BtnLayerAdd21.Location = New Point(205, 69)
        BtnLayerAdd21.Name = "BtnLayerAdd21"
        BtnLayerAdd21.Size = New Size(25, 25)
        BtnLayerAdd21.TabIndex = 95
        BtnLayerAdd21.TabStop = False
        BtnLayerAdd21.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel21
        ' 
        BtnLayerCancel21.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel21.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel21.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel21.FlatStyle = FlatStyle.Flat
        BtnLayerCancel21.Image = CType(resources.GetObject("BtnLineCancel21.Image"), Image)
        BtnLayerCancel21.Location = New Point(236, 69)
        BtnLayerCancel21.Name = "BtnLayerCancel21"
        BtnLayerCancel21.Size = New Size(25, 25)
        BtnLayerCancel21.TabIndex = 94
        BtnLayerCancel21.TabStop = False
        BtnLayerCancel21.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer24
        ' 
        CheckLayer24.AutoSize = True
        CheckLayer24.Location = New Point(28, 167)
        CheckLayer24.Name = "CheckLayer24"
        CheckLayer24.Size = New Size(15, 14)
        CheckLayer24.TabIndex = 65
        CheckLayer24.TabStop = False
        CheckLayer24.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer23
        ' 
        CheckLayer23.AutoSize = True
        CheckLayer23.Location = New Point(28, 136)
        CheckLayer23.Name = "CheckLayer23"
        CheckLayer23.Size = New Size(15, 14)
        CheckLayer23.TabIndex = 64
        CheckLayer23.TabStop = False
        CheckLayer23.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer22
        ' 
        CheckLayer22.AutoSize = True
        CheckLayer22.Location = New Point(28, 105)
        CheckLayer22.Name = "CheckLayer22"
        CheckLayer22.Size = New Size(15, 14)
        CheckLayer22.TabIndex = 63
        CheckLayer22.TabStop = False
        CheckLayer22.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer24
        ' 
        CbxFormatLayer24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer24.FormattingEnabled = True
        CbxFormatLayer24.Location = New Point(296, 162)
        CbxFormatLayer24.Name = "CbxFormatLayer24"
        CbxFormatLayer24.Size = New Size(150, 25)
        CbxFormatLayer24.TabIndex = 61
        CbxFormatLayer24.TabStop = False
        ' 
        ' TxtLayer21
        ' 
        TxtLayer21.BackColor = SystemColors.Window
        TxtLayer21.BorderStyle = BorderStyle.FixedSingle
        TxtLayer21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer21.Location = New Point(49, 69)
        TxtLayer21.Name = "TxtLayer21"
        TxtLayer21.ReadOnly = True
        TxtLayer21.Size = New Size(150, 25)
        TxtLayer21.TabIndex = 7
        TxtLayer21.TabStop = False
        ' 
        ' TxtLayer24
        ' 
        TxtLayer24.BackColor = SystemColors.Window
        TxtLayer24.BorderStyle = BorderStyle.FixedSingle
        TxtLayer24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer24.Location = New Point(49, 162)
        TxtLayer24.Name = "TxtLayer24"
        TxtLayer24.ReadOnly = True
        TxtLayer24.Size = New Size(150, 25)
        TxtLayer24.TabIndex = 55
        TxtLayer24.TabStop = False
        ' 
        ' CbxFormatLayer23
        ' 
        CbxFormatLayer23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer23.FormattingEnabled = True
        CbxFormatLayer23.Location = New Point(296, 131)
        CbxFormatLayer23.Name = "CbxFormatLayer23"
        CbxFormatLayer23.Size = New Size(150, 25)
        CbxFormatLayer23.TabIndex = 54
        CbxFormatLayer23.TabStop = False
        ' 
        ' CbxFormatLayer21
        ' 
        CbxFormatLayer21.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer21.FormattingEnabled = True
        CbxFormatLayer21.Location = New Point(296, 69)
        CbxFormatLayer21.Name = "CbxFormatLayer21"
        CbxFormatLayer21.Size = New Size(150, 25)
        CbxFormatLayer21.TabIndex = 39
        CbxFormatLayer21.TabStop = False
        ' 
        ' TxtLayer22
        ' 
        TxtLayer22.BackColor = SystemColors.Window
        TxtLayer22.BorderStyle = BorderStyle.FixedSingle
        TxtLayer22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer22.Location = New Point(49, 100)
        TxtLayer22.Name = "TxtLayer22"
        TxtLayer22.ReadOnly = True
        TxtLayer22.Size = New Size(150, 25)
        TxtLayer22.TabIndex = 41
        TxtLayer22.TabStop = False
        ' 
        ' TxtLayer23
        ' 
        TxtLayer23.BackColor = SystemColors.Window
        TxtLayer23.BorderStyle = BorderStyle.FixedSingle
        TxtLayer23.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer23.Location = New Point(49, 131)
        TxtLayer23.Name = "TxtLayer23"
        TxtLayer23.ReadOnly = True
        TxtLayer23.Size = New Size(150, 25)
        TxtLayer23.TabIndex = 48
        TxtLayer23.TabStop = False
        ' 
        ' CbxFormatLayer22
        ' 
        CbxFormatLayer22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer22.FormattingEnabled = True
        CbxFormatLayer22.Location = New Point(296, 100)
        CbxFormatLayer22.Name = "CbxFormatLayer22"
        CbxFormatLayer22.Size = New Size(150, 25)
        CbxFormatLayer22.TabIndex = 47
        CbxFormatLayer22.TabStop = False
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
        LblTitle.Text = "Stacked chart creator"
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
        Panel8.Controls.Add(LblStep5)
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
        ' LblStep5
        ' 
        LblStep5.AutoSize = True
        LblStep5.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep5.ForeColor = Color.White
        LblStep5.Location = New Point(35, 370)
        LblStep5.Name = "LblStep5"
        LblStep5.Size = New Size(85, 20)
        LblStep5.TabIndex = 111
        LblStep5.Text = "Finalization"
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
        PanelStep21_2.Controls.Add(Label25)
        PanelStep21_2.Controls.Add(CheckLayer21)
        PanelStep21_2.Controls.Add(Label9)
        PanelStep21_2.Controls.Add(Label10)
        PanelStep21_2.Controls.Add(CbxFormatLayer21)
        PanelStep21_2.Controls.Add(CheckLayer24)
        PanelStep21_2.Controls.Add(CheckLayer23)
        PanelStep21_2.Controls.Add(CbxFormatLayer22)
        PanelStep21_2.Controls.Add(Label11)
        PanelStep21_2.Controls.Add(CheckLayer22)
        PanelStep21_2.Controls.Add(CbxFormatLayer23)
        PanelStep21_2.Controls.Add(CbxFormatLayer24)
        PanelStep21_2.Controls.Add(TxtLayer21)
        PanelStep21_2.Controls.Add(TxtLayer22)
        PanelStep21_2.Controls.Add(TxtLayer23)
        PanelStep21_2.Controls.Add(BtnLayerAdd24)
        PanelStep21_2.Controls.Add(TxtLayer24)
        PanelStep21_2.Controls.Add(BtnLayerCancel24)
        PanelStep21_2.Controls.Add(BtnLayerAdd21)
        PanelStep21_2.Controls.Add(BtnLayerAdd22)
        PanelStep21_2.Controls.Add(BtnLayerAdd23)
        PanelStep21_2.Controls.Add(BtnLayerCancel21)
        PanelStep21_2.Controls.Add(BtnLayerCancel22)
        PanelStep21_2.Controls.Add(BtnLayerCancel23)
        PanelStep21_2.Location = New Point(253, 397)
        PanelStep21_2.Name = "PanelStep21_2"
        PanelStep21_2.Size = New Size(740, 203)
        PanelStep21_2.TabIndex = 118
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label25.Location = New Point(507, 43)
        Label25.Name = "Label25"
        Label25.Size = New Size(84, 17)
        Label25.TabIndex = 123
        Label25.Text = "Layer label:"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label9.Location = New Point(24, 9)
        Label9.Name = "Label9"
        Label9.Size = New Size(88, 20)
        Label9.TabIndex = 113
        Label9.Text = "Second layer"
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
        PanelStep21_3.Controls.Add(Label26)
        PanelStep21_3.Controls.Add(CheckLayer31)
        PanelStep21_3.Controls.Add(Label27)
        PanelStep21_3.Controls.Add(Label28)
        PanelStep21_3.Controls.Add(CbxFormatLayer31)
        PanelStep21_3.Controls.Add(CheckLayer34)
        PanelStep21_3.Controls.Add(CheckLayer33)
        PanelStep21_3.Controls.Add(CbxFormatLayer32)
        PanelStep21_3.Controls.Add(Label29)
        PanelStep21_3.Controls.Add(CheckLayer32)
        PanelStep21_3.Controls.Add(CbxFormatLayer33)
        PanelStep21_3.Controls.Add(CbxFormatLayer34)
        PanelStep21_3.Controls.Add(TxtLayer31)
        PanelStep21_3.Controls.Add(TxtLayer32)
        PanelStep21_3.Controls.Add(TxtLayer33)
        PanelStep21_3.Controls.Add(BtnLayerAdd34)
        PanelStep21_3.Controls.Add(TxtLayer34)
        PanelStep21_3.Controls.Add(BtnLayerCancel34)
        PanelStep21_3.Controls.Add(BtnLayerAdd31)
        PanelStep21_3.Controls.Add(BtnLayerAdd32)
        PanelStep21_3.Controls.Add(BtnLayerAdd33)
        PanelStep21_3.Controls.Add(BtnLayerCancel31)
        PanelStep21_3.Controls.Add(BtnLayerCancel32)
        PanelStep21_3.Controls.Add(BtnLayerCancel33)
        PanelStep21_3.Location = New Point(351, 388)
        PanelStep21_3.Name = "PanelStep21_3"
        PanelStep21_3.Size = New Size(740, 203)
        PanelStep21_3.TabIndex = 121
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label26.Location = New Point(507, 43)
        Label26.Name = "Label26"
        Label26.Size = New Size(84, 17)
        Label26.TabIndex = 123
        Label26.Text = "Layer label:"
        ' 
        ' CheckLayer31
        ' 
        CheckLayer31.AutoSize = True
        CheckLayer31.Location = New Point(28, 74)
        CheckLayer31.Name = "CheckLayer31"
        CheckLayer31.Size = New Size(15, 14)
        CheckLayer31.TabIndex = 103
        CheckLayer31.TabStop = False
        CheckLayer31.UseVisualStyleBackColor = True
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label27.Location = New Point(24, 9)
        Label27.Name = "Label27"
        Label27.Size = New Size(75, 20)
        Label27.TabIndex = 113
        Label27.Text = "Third layer"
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
        ' CbxFormatLayer31
        ' 
        CbxFormatLayer31.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer31.FormattingEnabled = True
        CbxFormatLayer31.Location = New Point(296, 69)
        CbxFormatLayer31.Name = "CbxFormatLayer31"
        CbxFormatLayer31.Size = New Size(150, 25)
        CbxFormatLayer31.TabIndex = 39
        CbxFormatLayer31.TabStop = False
        ' 
        ' CheckLayer34
        ' 
        CheckLayer34.AutoSize = True
        CheckLayer34.Location = New Point(28, 167)
        CheckLayer34.Name = "CheckLayer34"
        CheckLayer34.Size = New Size(15, 14)
        CheckLayer34.TabIndex = 65
        CheckLayer34.TabStop = False
        CheckLayer34.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer33
        ' 
        CheckLayer33.AutoSize = True
        CheckLayer33.Location = New Point(28, 136)
        CheckLayer33.Name = "CheckLayer33"
        CheckLayer33.Size = New Size(15, 14)
        CheckLayer33.TabIndex = 64
        CheckLayer33.TabStop = False
        CheckLayer33.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer32
        ' 
        CbxFormatLayer32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer32.FormattingEnabled = True
        CbxFormatLayer32.Location = New Point(296, 100)
        CbxFormatLayer32.Name = "CbxFormatLayer32"
        CbxFormatLayer32.Size = New Size(150, 25)
        CbxFormatLayer32.TabIndex = 47
        CbxFormatLayer32.TabStop = False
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
        ' CheckLayer32
        ' 
        CheckLayer32.AutoSize = True
        CheckLayer32.Location = New Point(28, 105)
        CheckLayer32.Name = "CheckLayer32"
        CheckLayer32.Size = New Size(15, 14)
        CheckLayer32.TabIndex = 63
        CheckLayer32.TabStop = False
        CheckLayer32.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer33
        ' 
        CbxFormatLayer33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer33.FormattingEnabled = True
        CbxFormatLayer33.Location = New Point(296, 131)
        CbxFormatLayer33.Name = "CbxFormatLayer33"
        CbxFormatLayer33.Size = New Size(150, 25)
        CbxFormatLayer33.TabIndex = 54
        CbxFormatLayer33.TabStop = False
        ' 
        ' CbxFormatLayer34
        ' 
        CbxFormatLayer34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer34.FormattingEnabled = True
        CbxFormatLayer34.Location = New Point(296, 162)
        CbxFormatLayer34.Name = "CbxFormatLayer34"
        CbxFormatLayer34.Size = New Size(150, 25)
        CbxFormatLayer34.TabIndex = 61
        CbxFormatLayer34.TabStop = False
        ' 
        ' TxtLayer31
        ' 
        TxtLayer31.BackColor = SystemColors.Window
        TxtLayer31.BorderStyle = BorderStyle.FixedSingle
        TxtLayer31.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer31.Location = New Point(49, 69)
        TxtLayer31.Name = "TxtLayer31"
        TxtLayer31.ReadOnly = True
        TxtLayer31.Size = New Size(150, 25)
        TxtLayer31.TabIndex = 7
        TxtLayer31.TabStop = False
        ' 
        ' TxtLayer32
        ' 
        TxtLayer32.BackColor = SystemColors.Window
        TxtLayer32.BorderStyle = BorderStyle.FixedSingle
        TxtLayer32.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer32.Location = New Point(49, 100)
        TxtLayer32.Name = "TxtLayer32"
        TxtLayer32.ReadOnly = True
        TxtLayer32.Size = New Size(150, 25)
        TxtLayer32.TabIndex = 41
        TxtLayer32.TabStop = False
        ' 
        ' TxtLayer33
        ' 
        TxtLayer33.BackColor = SystemColors.Window
        TxtLayer33.BorderStyle = BorderStyle.FixedSingle
        TxtLayer33.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer33.Location = New Point(49, 131)
        TxtLayer33.Name = "TxtLayer33"
        TxtLayer33.ReadOnly = True
        TxtLayer33.Size = New Size(150, 25)
        TxtLayer33.TabIndex = 48
        TxtLayer33.TabStop = False
        ' 
        ' BtnLayerAdd34
        ' 
        BtnLayerAdd34.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd34.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd34.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd34.FlatStyle = FlatStyle.Flat
        BtnLayerAdd34.Image = CType(resources.GetObject("BtnLineAdd34.Image"), Image)
        BtnLayerAdd34.Location = New Point(205, 162)
        BtnLayerAdd34.Name = "BtnLayerAdd34"
        BtnLayerAdd34.Size = New Size(25, 25)
        BtnLayerAdd34.TabIndex = 101
        BtnLayerAdd34.TabStop = False
        BtnLayerAdd34.UseVisualStyleBackColor = True
        ' 
        ' TxtLayer34
        ' 
        TxtLayer34.BackColor = SystemColors.Window
        TxtLayer34.BorderStyle = BorderStyle.FixedSingle
        TxtLayer34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer34.Location = New Point(49, 162)
        TxtLayer34.Name = "TxtLayer34"
        TxtLayer34.ReadOnly = True
        TxtLayer34.Size = New Size(150, 25)
        TxtLayer34.TabIndex = 55
        TxtLayer34.TabStop = False
        ' 
        ' BtnLayerCancel34
        ' 
        BtnLayerCancel34.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel34.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel34.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel34.FlatStyle = FlatStyle.Flat
        BtnLayerCancel34.Image = CType(resources.GetObject("BtnLineCancel34.Image"), Image)
        BtnLayerCancel34.Location = New Point(236, 162)
        BtnLayerCancel34.Name = "BtnLayerCancel34"
        BtnLayerCancel34.Size = New Size(25, 25)
        BtnLayerCancel34.TabIndex = 100
        BtnLayerCancel34.TabStop = False
        BtnLayerCancel34.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd31
        ' 
        BtnLayerAdd31.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd31.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd31.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd31.FlatStyle = FlatStyle.Flat
        BtnLayerAdd31.Image = CType(resources.GetObject("BtnLineAdd31.Image"), Image)
        BtnLayerAdd31.Location = New Point(205, 69)
        BtnLayerAdd31.Name = "BtnLayerAdd31"
        BtnLayerAdd31.Size = New Size(25, 25)
        BtnLayerAdd31.TabIndex = 95
        BtnLayerAdd31.TabStop = False
        BtnLayerAdd31.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd32
        ' 
        BtnLayerAdd32.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd32.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd32.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd32.FlatStyle = FlatStyle.Flat
        BtnLayerAdd32.Image = CType(resources.GetObject("BtnLineAdd32.Image"), Image)
        BtnLayerAdd32.Location = New Point(205, 100)
        BtnLayerAdd32.Name = "BtnLayerAdd32"
        BtnLayerAdd32.Size = New Size(25, 25)
        BtnLayerAdd32.TabIndex = 97
        BtnLayerAdd32.TabStop = False
        BtnLayerAdd32.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd33
        ' 
        BtnLayerAdd33.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd33.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd33.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd33.FlatStyle = FlatStyle.Flat
        BtnLayerAdd33.Image = CType(resources.GetObject("BtnLineAdd33.Image"), Image)
        BtnLayerAdd33.Location = New Point(205, 131)
        BtnLayerAdd33.Name = "BtnLayerAdd33"
        BtnLayerAdd33.Size = New Size(25, 25)
        BtnLayerAdd33.TabIndex = 99
        BtnLayerAdd33.TabStop = False
        BtnLayerAdd33.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel31
        ' 
        BtnLayerCancel31.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel31.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel31.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel31.FlatStyle = FlatStyle.Flat
        BtnLayerCancel31.Image = CType(resources.GetObject("BtnLineCancel31.Image"), Image)
        BtnLayerCancel31.Location = New Point(236, 69)
        BtnLayerCancel31.Name = "BtnLayerCancel31"
        BtnLayerCancel31.Size = New Size(25, 25)
        BtnLayerCancel31.TabIndex = 94
        BtnLayerCancel31.TabStop = False
        BtnLayerCancel31.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel32
        ' 
        BtnLayerCancel32.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel32.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel32.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel32.FlatStyle = FlatStyle.Flat
        BtnLayerCancel32.Image = CType(resources.GetObject("BtnLineCancel32.Image"), Image)
        BtnLayerCancel32.Location = New Point(236, 100)
        BtnLayerCancel32.Name = "BtnLayerCancel32"
        BtnLayerCancel32.Size = New Size(25, 25)
        BtnLayerCancel32.TabIndex = 96
        BtnLayerCancel32.TabStop = False
        BtnLayerCancel32.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel33
        ' 
        BtnLayerCancel33.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel33.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel33.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel33.FlatStyle = FlatStyle.Flat
        BtnLayerCancel33.Image = CType(resources.GetObject("BtnLineCancel33.Image"), Image)
        BtnLayerCancel33.Location = New Point(236, 131)
        BtnLayerCancel33.Name = "BtnLayerCancel33"
        BtnLayerCancel33.Size = New Size(25, 25)
        BtnLayerCancel33.TabIndex = 98
        BtnLayerCancel33.TabStop = False
        BtnLayerCancel33.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_4
        ' 
        PanelStep21_4.Controls.Add(Label30)
        PanelStep21_4.Controls.Add(CheckLayer41)
        PanelStep21_4.Controls.Add(Label31)
        PanelStep21_4.Controls.Add(Label32)
        PanelStep21_4.Controls.Add(CbxFormatLayer41)
        PanelStep21_4.Controls.Add(CheckLayer44)
        PanelStep21_4.Controls.Add(CheckLayer43)
        PanelStep21_4.Controls.Add(CbxFormatLayer42)
        PanelStep21_4.Controls.Add(Label33)
        PanelStep21_4.Controls.Add(CheckLayer42)
        PanelStep21_4.Controls.Add(CbxFormatLayer43)
        PanelStep21_4.Controls.Add(CbxFormatLayer44)
        PanelStep21_4.Controls.Add(TxtLayer41)
        PanelStep21_4.Controls.Add(TxtLayer42)
        PanelStep21_4.Controls.Add(TxtLayer43)
        PanelStep21_4.Controls.Add(BtnLayerAdd44)
        PanelStep21_4.Controls.Add(TxtLayer44)
        PanelStep21_4.Controls.Add(BtnLayerCancel44)
        PanelStep21_4.Controls.Add(BtnLayerAdd41)
        PanelStep21_4.Controls.Add(BtnLayerAdd42)
        PanelStep21_4.Controls.Add(BtnLayerAdd43)
        PanelStep21_4.Controls.Add(BtnLayerCancel41)
        PanelStep21_4.Controls.Add(BtnLayerCancel42)
        PanelStep21_4.Controls.Add(BtnLayerCancel43)
        PanelStep21_4.Location = New Point(451, 375)
        PanelStep21_4.Name = "PanelStep21_4"
        PanelStep21_4.Size = New Size(740, 203)
        PanelStep21_4.TabIndex = 122
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label30.Location = New Point(507, 43)
        Label30.Name = "Label30"
        Label30.Size = New Size(84, 17)
        Label30.TabIndex = 123
        Label30.Text = "Layer label:"
        ' 
        ' CheckLayer41
        ' 
        CheckLayer41.AutoSize = True
        CheckLayer41.Location = New Point(28, 74)
        CheckLayer41.Name = "CheckLayer41"
        CheckLayer41.Size = New Size(15, 14)
        CheckLayer41.TabIndex = 103
        CheckLayer41.TabStop = False
        CheckLayer41.UseVisualStyleBackColor = True
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label31.Location = New Point(24, 9)
        Label31.Name = "Label31"
        Label31.Size = New Size(85, 20)
        Label31.TabIndex = 113
        Label31.Text = "Fourth layer"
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
        ' CbxFormatLayer41
        ' 
        CbxFormatLayer41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer41.FormattingEnabled = True
        CbxFormatLayer41.Location = New Point(296, 69)
        CbxFormatLayer41.Name = "CbxFormatLayer41"
        CbxFormatLayer41.Size = New Size(150, 25)
        CbxFormatLayer41.TabIndex = 39
        CbxFormatLayer41.TabStop = False
        ' 
        ' CheckLayer44
        ' 
        CheckLayer44.AutoSize = True
        CheckLayer44.Location = New Point(28, 167)
        CheckLayer44.Name = "CheckLayer44"
        CheckLayer44.Size = New Size(15, 14)
        CheckLayer44.TabIndex = 65
        CheckLayer44.TabStop = False
        CheckLayer44.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer43
        ' 
        CheckLayer43.AutoSize = True
        CheckLayer43.Location = New Point(28, 136)
        CheckLayer43.Name = "CheckLayer43"
        CheckLayer43.Size = New Size(15, 14)
        CheckLayer43.TabIndex = 64
        CheckLayer43.TabStop = False
        CheckLayer43.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer42
        ' 
        CbxFormatLayer42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer42.FormattingEnabled = True
        CbxFormatLayer42.Location = New Point(296, 100)
        CbxFormatLayer42.Name = "CbxFormatLayer42"
        CbxFormatLayer42.Size = New Size(150, 25)
        CbxFormatLayer42.TabIndex = 47
        CbxFormatLayer42.TabStop = False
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
        ' CheckLayer42
        ' 
        CheckLayer42.AutoSize = True
        CheckLayer42.Location = New Point(28, 105)
        CheckLayer42.Name = "CheckLayer42"
        CheckLayer42.Size = New Size(15, 14)
        CheckLayer42.TabIndex = 63
        CheckLayer42.TabStop = False
        CheckLayer42.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer43
        ' 
        CbxFormatLayer43.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer43.FormattingEnabled = True
        CbxFormatLayer43.Location = New Point(296, 131)
        CbxFormatLayer43.Name = "CbxFormatLayer43"
        CbxFormatLayer43.Size = New Size(150, 25)
        CbxFormatLayer43.TabIndex = 54
        CbxFormatLayer43.TabStop = False
        ' 
        ' CbxFormatLayer44
        ' 
        CbxFormatLayer44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer44.FormattingEnabled = True
        CbxFormatLayer44.Location = New Point(296, 162)
        CbxFormatLayer44.Name = "CbxFormatLayer44"
        CbxFormatLayer44.Size = New Size(150, 25)
        CbxFormatLayer44.TabIndex = 61
        CbxFormatLayer44.TabStop = False
        ' 
        ' TxtLayer41
        ' 
        TxtLayer41.BackColor = SystemColors.Window
        TxtLayer41.BorderStyle = BorderStyle.FixedSingle
        TxtLayer41.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer41.Location = New Point(49, 69)
        TxtLayer41.Name = "TxtLayer41"
        TxtLayer41.ReadOnly = True
        TxtLayer41.Size = New Size(150, 25)
        TxtLayer41.TabIndex = 7
        TxtLayer41.TabStop = False
        ' 
        ' TxtLayer42
        ' 
        TxtLayer42.BackColor = SystemColors.Window
        TxtLayer42.BorderStyle = BorderStyle.FixedSingle
        TxtLayer42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer42.Location = New Point(49, 100)
        TxtLayer42.Name = "TxtLayer42"
        TxtLayer42.ReadOnly = True
        TxtLayer42.Size = New Size(150, 25)
        TxtLayer42.TabIndex = 41
        TxtLayer42.TabStop = False
        ' 
        ' TxtLayer43
        ' 
        TxtLayer43.BackColor = SystemColors.Window
        TxtLayer43.BorderStyle = BorderStyle.FixedSingle
        TxtLayer43.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer43.Location = New Point(49, 131)
        TxtLayer43.Name = "TxtLayer43"
        TxtLayer43.ReadOnly = True
        TxtLayer43.Size = New Size(150, 25)
        TxtLayer43.TabIndex = 48
        TxtLayer43.TabStop = False
        ' 
        ' BtnLayerAdd44
        ' 
        BtnLayerAdd44.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd44.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd44.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd44.FlatStyle = FlatStyle.Flat
        BtnLayerAdd44.Image = CType(resources.GetObject("BtnLineAdd44.Image"), Image)
        BtnLayerAdd44.Location = New Point(205, 162)
        BtnLayerAdd44.Name = "BtnLayerAdd44"
        BtnLayerAdd44.Size = New Size(25, 25)
        BtnLayerAdd44.TabIndex = 101
        BtnLayerAdd44.TabStop = False
        BtnLayerAdd44.UseVisualStyleBackColor = True
        ' 
        ' TxtLayer44
        ' 
        TxtLayer44.BackColor = SystemColors.Window
        TxtLayer44.BorderStyle = BorderStyle.FixedSingle
        TxtLayer44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer44.Location = New Point(49, 162)
        TxtLayer44.Name = "TxtLayer44"
        TxtLayer44.ReadOnly = True
        TxtLayer44.Size = New Size(150, 25)
        TxtLayer44.TabIndex = 55
        TxtLayer44.TabStop = False
        ' 
        ' BtnLayerCancel44
        ' 
        BtnLayerCancel44.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel44.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel44.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel44.FlatStyle = FlatStyle.Flat
        BtnLayerCancel44.Image = CType(resources.GetObject("BtnLineCancel44.Image"), Image)
        BtnLayerCancel44.Location = New Point(236, 162)
        BtnLayerCancel44.Name = "BtnLayerCancel44"
        BtnLayerCancel44.Size = New Size(25, 25)
        BtnLayerCancel44.TabIndex = 100
        BtnLayerCancel44.TabStop = False
        BtnLayerCancel44.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd41
        ' 
        BtnLayerAdd41.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd41.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd41.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd41.FlatStyle = FlatStyle.Flat
        BtnLayerAdd41.Image = CType(resources.GetObject("BtnLineAdd41.Image"), Image)
        BtnLayerAdd41.Location = New Point(205, 69)
        BtnLayerAdd41.Name = "BtnLayerAdd41"
        BtnLayerAdd41.Size = New Size(25, 25)
        BtnLayerAdd41.TabIndex = 95
        BtnLayerAdd41.TabStop = False
        BtnLayerAdd41.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd42
        ' 
        BtnLayerAdd42.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd42.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd42.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd42.FlatStyle = FlatStyle.Flat
        BtnLayerAdd42.Image = CType(resources.GetObject("BtnLineAdd42.Image"), Image)
        BtnLayerAdd42.Location = New Point(205, 100)
        BtnLayerAdd42.Name = "BtnLayerAdd42"
        BtnLayerAdd42.Size = New Size(25, 25)
        BtnLayerAdd42.TabIndex = 97
        BtnLayerAdd42.TabStop = False
        BtnLayerAdd42.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd43
        ' 
        BtnLayerAdd43.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd43.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd43.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd43.FlatStyle = FlatStyle.Flat
        BtnLayerAdd43.Image = CType(resources.GetObject("BtnLineAdd43.Image"), Image)
        BtnLayerAdd43.Location = New Point(205, 131)
        BtnLayerAdd43.Name = "BtnLayerAdd43"
        BtnLayerAdd43.Size = New Size(25, 25)
        BtnLayerAdd43.TabIndex = 99
        BtnLayerAdd43.TabStop = False
        BtnLayerAdd43.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel41
        ' 
        BtnLayerCancel41.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel41.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel41.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel41.FlatStyle = FlatStyle.Flat
        BtnLayerCancel41.Image = CType(resources.GetObject("BtnLineCancel41.Image"), Image)
        BtnLayerCancel41.Location = New Point(236, 69)
        BtnLayerCancel41.Name = "BtnLayerCancel41"
        BtnLayerCancel41.Size = New Size(25, 25)
        BtnLayerCancel41.TabIndex = 94
        BtnLayerCancel41.TabStop = False
        BtnLayerCancel41.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel42
        ' 
        BtnLayerCancel42.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel42.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel42.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel42.FlatStyle = FlatStyle.Flat
        BtnLayerCancel42.Image = CType(resources.GetObject("BtnLineCancel42.Image"), Image)
        BtnLayerCancel42.Location = New Point(236, 100)
        BtnLayerCancel42.Name = "BtnLayerCancel42"
        BtnLayerCancel42.Size = New Size(25, 25)
        BtnLayerCancel42.TabIndex = 96
        BtnLayerCancel42.TabStop = False
        BtnLayerCancel42.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel43
        ' 
        BtnLayerCancel43.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel43.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel43.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel43.FlatStyle = FlatStyle.Flat
        BtnLayerCancel43.Image = CType(resources.GetObject("BtnLineCancel43.Image"), Image)
        BtnLayerCancel43.Location = New Point(236, 131)
        BtnLayerCancel43.Name = "BtnLayerCancel43"
        BtnLayerCancel43.Size = New Size(25, 25)
        BtnLayerCancel43.TabIndex = 98
        BtnLayerCancel43.TabStop = False
        BtnLayerCancel43.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_5
        ' 
        PanelStep21_5.Controls.Add(Label34)
        PanelStep21_5.Controls.Add(CheckLayer51)
        PanelStep21_5.Controls.Add(Label35)
        PanelStep21_5.Controls.Add(Label36)
        PanelStep21_5.Controls.Add(CbxFormatLayer51)
        PanelStep21_5.Controls.Add(CheckLayer54)
        PanelStep21_5.Controls.Add(CheckLayer53)
        PanelStep21_5.Controls.Add(CbxFormatLayer52)
        PanelStep21_5.Controls.Add(Label37)
        PanelStep21_5.Controls.Add(CheckLayer52)
        PanelStep21_5.Controls.Add(CbxFormatLayer53)
        PanelStep21_5.Controls.Add(CbxFormatLayer54)
        PanelStep21_5.Controls.Add(TxtLayer51)
        PanelStep21_5.Controls.Add(TxtLayer52)
        PanelStep21_5.Controls.Add(TxtLayer53)
        PanelStep21_5.Controls.Add(BtnLayerAdd54)
        PanelStep21_5.Controls.Add(TxtLayer54)
        PanelStep21_5.Controls.Add(BtnLayerCancel54)
        PanelStep21_5.Controls.Add(BtnLayerAdd51)
        PanelStep21_5.Controls.Add(BtnLayerAdd52)
        PanelStep21_5.Controls.Add(BtnLayerAdd53)
        PanelStep21_5.Controls.Add(BtnLayerCancel51)
        PanelStep21_5.Controls.Add(BtnLayerCancel52)
        PanelStep21_5.Controls.Add(BtnLayerCancel53)
        PanelStep21_5.Location = New Point(569, 366)
        PanelStep21_5.Name = "PanelStep21_5"
        PanelStep21_5.Size = New Size(740, 203)
        PanelStep21_5.TabIndex = 123
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label34
        ' 
        Label34.AutoSize = True
        Label34.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label34.Location = New Point(507, 43)
        Label34.Name = "Label34"
        Label34.Size = New Size(84, 17)
        Label34.TabIndex = 123
        Label34.Text = "Layer label:"
        ' 
        ' CheckLayer51
        ' 
        CheckLayer51.AutoSize = True
        CheckLayer51.Location = New Point(28, 74)
        CheckLayer51.Name = "CheckLayer51"
        CheckLayer51.Size = New Size(15, 14)
        CheckLayer51.TabIndex = 103
        CheckLayer51.TabStop = False
        CheckLayer51.UseVisualStyleBackColor = True
        ' 
        ' Label35
        ' 
        Label35.AutoSize = True
        Label35.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label35.Location = New Point(24, 9)
        Label35.Name = "Label35"
        Label35.Size = New Size(71, 20)
        Label35.TabIndex = 113
        Label35.Text = "Fifth layer"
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
        ' CbxFormatLayer51
        ' 
        CbxFormatLayer51.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer51.FormattingEnabled = True
        CbxFormatLayer51.Location = New Point(296, 69)
        CbxFormatLayer51.Name = "CbxFormatLayer51"
        CbxFormatLayer51.Size = New Size(150, 25)
        CbxFormatLayer51.TabIndex = 39
        CbxFormatLayer51.TabStop = False
        ' 
        ' CheckLayer54
        ' 
        CheckLayer54.AutoSize = True
        CheckLayer54.Location = New Point(28, 167)
        CheckLayer54.Name = "CheckLayer54"
        CheckLayer54.Size = New Size(15, 14)
        CheckLayer54.TabIndex = 65
        CheckLayer54.TabStop = False
        CheckLayer54.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer53
        ' 
        CheckLayer53.AutoSize = True
        CheckLayer53.Location = New Point(28, 136)
        CheckLayer53.Name = "CheckLayer53"
        CheckLayer53.Size = New Size(15, 14)
        CheckLayer53.TabIndex = 64
        CheckLayer53.TabStop = False
        CheckLayer53.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer52
        ' 
        CbxFormatLayer52.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer52.FormattingEnabled = True
        CbxFormatLayer52.Location = New Point(296, 100)
        CbxFormatLayer52.Name = "CbxFormatLayer52"
        CbxFormatLayer52.Size = New Size(150, 25)
        CbxFormatLayer52.TabIndex = 47
        CbxFormatLayer52.TabStop = False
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
        ' CheckLayer52
        ' 
        CheckLayer52.AutoSize = True
        CheckLayer52.Location = New Point(28, 105)
        CheckLayer52.Name = "CheckLayer52"
        CheckLayer52.Size = New Size(15, 14)
        CheckLayer52.TabIndex = 63
        CheckLayer52.TabStop = False
        CheckLayer52.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer53
        ' 
        CbxFormatLayer53.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer53.FormattingEnabled = True
        CbxFormatLayer53.Location = New Point(296, 131)
        CbxFormatLayer53.Name = "CbxFormatLayer53"
        CbxFormatLayer53.Size = New Size(150, 25)
        CbxFormatLayer53.TabIndex = 54
        CbxFormatLayer53.TabStop = False
        ' 
        ' CbxFormatLayer54
        ' 
        CbxFormatLayer54.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer54.FormattingEnabled = True
        CbxFormatLayer54.Location = New Point(296, 162)
        CbxFormatLayer54.Name = "CbxFormatLayer54"
        CbxFormatLayer54.Size = New Size(150, 25)
        CbxFormatLayer54.TabIndex = 61
        CbxFormatLayer54.TabStop = False
        ' 
        ' TxtLayer51
        ' 
        TxtLayer51.BackColor = SystemColors.Window
        TxtLayer51.BorderStyle = BorderStyle.FixedSingle
        TxtLayer51.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer51.Location = New Point(49, 69)
        TxtLayer51.Name = "TxtLayer51"
        TxtLayer51.ReadOnly = True
        TxtLayer51.Size = New Size(150, 25)
        TxtLayer51.TabIndex = 7
        TxtLayer51.TabStop = False
        ' 
        ' TxtLayer52
        ' 
        TxtLayer52.BackColor = SystemColors.Window
        TxtLayer52.BorderStyle = BorderStyle.FixedSingle
        TxtLayer52.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer52.Location = New Point(49, 100)
        TxtLayer52.Name = "TxtLayer52"
        TxtLayer52.ReadOnly = True
        TxtLayer52.Size = New Size(150, 25)
        TxtLayer52.TabIndex = 41
        TxtLayer52.TabStop = False
        ' 
        ' TxtLayer53
        ' 
        TxtLayer53.BackColor = SystemColors.Window
        TxtLayer53.BorderStyle = BorderStyle.FixedSingle
        TxtLayer53.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer53.Location = New Point(49, 131)
        TxtLayer53.Name = "TxtLayer53"
        TxtLayer53.ReadOnly = True
        TxtLayer53.Size = New Size(150, 25)
        TxtLayer53.TabIndex = 48
        TxtLayer53.TabStop = False
        ' 
        ' BtnLayerAdd54
        ' 
        BtnLayerAdd54.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd54.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd54.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd54.FlatStyle = FlatStyle.Flat
        BtnLayerAdd54.Image = CType(resources.GetObject("BtnLineAdd54.Image"), Image)
        BtnLayerAdd54.Location = New Point(205, 162)
        BtnLayerAdd54.Name = "BtnLayerAdd54"
        BtnLayerAdd54.Size = New Size(25, 25)
        BtnLayerAdd54.TabIndex = 101
        BtnLayerAdd54.TabStop = False
        BtnLayerAdd54.UseVisualStyleBackColor = True
        ' 
        ' TxtLayer54
        ' 
        TxtLayer54.BackColor = SystemColors.Window
        TxtLayer54.BorderStyle = BorderStyle.FixedSingle
        TxtLayer54.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer54.Location = New Point(49, 162)
        TxtLayer54.Name = "TxtLayer54"
        TxtLayer54.ReadOnly = True
        TxtLayer54.Size = New Size(150, 25)
        TxtLayer54.TabIndex = 55
        TxtLayer54.TabStop = False
        ' 
        ' BtnLayerCancel54
        ' 
        BtnLayerCancel54.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel54.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel54.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel54.FlatStyle = FlatStyle.Flat
        BtnLayerCancel54.Image = CType(resources.GetObject("BtnLineCancel54.Image"), Image)
        BtnLayerCancel54.Location = New Point(236, 162)
        BtnLayerCancel54.Name = "BtnLayerCancel54"
        BtnLayerCancel54.Size = New Size(25, 25)
        BtnLayerCancel54.TabIndex = 100
        BtnLayerCancel54.TabStop = False
        BtnLayerCancel54.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd51
        ' 
        BtnLayerAdd51.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd51.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd51.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd51.FlatStyle = FlatStyle.Flat
        BtnLayerAdd51.Image = CType(resources.GetObject("BtnLineAdd51.Image"), Image)
        BtnLayerAdd51.Location = New Point(205, 69)
        BtnLayerAdd51.Name = "BtnLayerAdd51"
        BtnLayerAdd51.Size = New Size(25, 25)
        BtnLayerAdd51.TabIndex = 95
        BtnLayerAdd51.TabStop = False
        BtnLayerAdd51.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd52
        ' 
        BtnLayerAdd52.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd52.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd52.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd52.FlatStyle = FlatStyle.Flat
        BtnLayerAdd52.Image = CType(resources.GetObject("BtnLineAdd52.Image"), Image)
        BtnLayerAdd52.Location = New Point(205, 100)
        BtnLayerAdd52.Name = "BtnLayerAdd52"
        BtnLayerAdd52.Size = New Size(25, 25)
        BtnLayerAdd52.TabIndex = 97
        BtnLayerAdd52.TabStop = False
        BtnLayerAdd52.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd53
        ' 
        BtnLayerAdd53.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd53.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd53.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd53.FlatStyle = FlatStyle.Flat
        BtnLayerAdd53.Image = CType(resources.GetObject("BtnLineAdd53.Image"), Image)
        BtnLayerAdd53.Location = New Point(205, 131)
        BtnLayerAdd53.Name = "BtnLayerAdd53"
        BtnLayerAdd53.Size = New Size(25, 25)
        BtnLayerAdd53.TabIndex = 99
        BtnLayerAdd53.TabStop = False
        BtnLayerAdd53.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel51
        ' 
        BtnLayerCancel51.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel51.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel51.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel51.FlatStyle = FlatStyle.Flat
        BtnLayerCancel51.Image = CType(resources.GetObject("BtnLineCancel51.Image"), Image)
        BtnLayerCancel51.Location = New Point(236, 69)
        BtnLayerCancel51.Name = "BtnLayerCancel51"
        BtnLayerCancel51.Size = New Size(25, 25)
        BtnLayerCancel51.TabIndex = 94
        BtnLayerCancel51.TabStop = False
        BtnLayerCancel51.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel52
        ' 
        BtnLayerCancel52.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel52.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel52.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel52.FlatStyle = FlatStyle.Flat
        BtnLayerCancel52.Image = CType(resources.GetObject("BtnLineCancel52.Image"), Image)
        BtnLayerCancel52.Location = New Point(236, 100)
        BtnLayerCancel52.Name = "BtnLayerCancel52"
        BtnLayerCancel52.Size = New Size(25, 25)
        BtnLayerCancel52.TabIndex = 96
        BtnLayerCancel52.TabStop = False
        BtnLayerCancel52.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel53
        ' 
        BtnLayerCancel53.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel53.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel53.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel53.FlatStyle = FlatStyle.Flat
        BtnLayerCancel53.Image = CType(resources.GetObject("BtnLineCancel53.Image"), Image)
        BtnLayerCancel53.Location = New Point(236, 131)
        BtnLayerCancel53.Name = "BtnLayerCancel53"
        BtnLayerCancel53.Size = New Size(25, 25)
        BtnLayerCancel53.TabIndex = 98
        BtnLayerCancel53.TabStop = False
        BtnLayerCancel53.UseVisualStyleBackColor = True
        ' 
        ' PanelStep21_6
        ' 
        PanelStep21_6.Controls.Add(Label38)
        PanelStep21_6.Controls.Add(CheckLayer61)
        PanelStep21_6.Controls.Add(Label39)
        PanelStep21_6.Controls.Add(Label40)
        PanelStep21_6.Controls.Add(CbxFormatLayer61)
        PanelStep21_6.Controls.Add(CheckLayer64)
        PanelStep21_6.Controls.Add(CheckLayer63)
        PanelStep21_6.Controls.Add(CbxFormatLayer62)
        PanelStep21_6.Controls.Add(Label41)
        PanelStep21_6.Controls.Add(CheckLayer62)
        PanelStep21_6.Controls.Add(CbxFormatLayer63)
        PanelStep21_6.Controls.Add(CbxFormatLayer64)
        PanelStep21_6.Controls.Add(TxtLayer61)
        PanelStep21_6.Controls.Add(TxtLayer62)
        PanelStep21_6.Controls.Add(TxtLayer63)
        PanelStep21_6.Controls.Add(BtnLayerAdd64)
        PanelStep21_6.Controls.Add(TxtLayer64)
        PanelStep21_6.Controls.Add(BtnLayerCancel64)
        PanelStep21_6.Controls.Add(BtnLayerAdd61)
        PanelStep21_6.Controls.Add(BtnLayerAdd62)
        PanelStep21_6.Controls.Add(BtnLayerAdd63)
        PanelStep21_6.Controls.Add(BtnLayerCancel61)
        PanelStep21_6.Controls.Add(BtnLayerCancel62)
        PanelStep21_6.Controls.Add(BtnLayerCancel63)
        PanelStep21_6.Location = New Point(690, 356)
        PanelStep21_6.Name = "PanelStep21_6"
        PanelStep21_6.Size = New Size(740, 203)
        PanelStep21_6.TabIndex = 124
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label38
        ' 
        Label38.AutoSize = True
        Label38.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label38.Location = New Point(507, 43)
        Label38.Name = "Label38"
        Label38.Size = New Size(84, 17)
        Label38.TabIndex = 123
        Label38.Text = "Layer label:"
        ' 
        ' CheckLayer61
        ' 
        CheckLayer61.AutoSize = True
        CheckLayer61.Location = New Point(28, 74)
        CheckLayer61.Name = "CheckLayer61"
        CheckLayer61.Size = New Size(15, 14)
        CheckLayer61.TabIndex = 103
        CheckLayer61.TabStop = False
        CheckLayer61.UseVisualStyleBackColor = True
        ' 
        ' Label39
        ' 
        Label39.AutoSize = True
        Label39.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label39.Location = New Point(24, 9)
        Label39.Name = "Label39"
        Label39.Size = New Size(73, 20)
        Label39.TabIndex = 113
        Label39.Text = "Sixth layer"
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
        ' CbxFormatLayer61
        ' 
        CbxFormatLayer61.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer61.FormattingEnabled = True
        CbxFormatLayer61.Location = New Point(296, 69)
        CbxFormatLayer61.Name = "CbxFormatLayer61"
        CbxFormatLayer61.Size = New Size(150, 25)
        CbxFormatLayer61.TabIndex = 39
        CbxFormatLayer61.TabStop = False
        ' 
        ' CheckLayer64
        ' 
        CheckLayer64.AutoSize = True
        CheckLayer64.Location = New Point(28, 167)
        CheckLayer64.Name = "CheckLayer64"
        CheckLayer64.Size = New Size(15, 14)
        CheckLayer64.TabIndex = 65
        CheckLayer64.TabStop = False
        CheckLayer64.UseVisualStyleBackColor = True
        ' 
        ' CheckLayer63
        ' 
        CheckLayer63.AutoSize = True
        CheckLayer63.Location = New Point(28, 136)
        CheckLayer63.Name = "CheckLayer63"
        CheckLayer63.Size = New Size(15, 14)
        CheckLayer63.TabIndex = 64
        CheckLayer63.TabStop = False
        CheckLayer63.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer62
        ' 
        CbxFormatLayer62.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer62.FormattingEnabled = True
        CbxFormatLayer62.Location = New Point(296, 100)
        CbxFormatLayer62.Name = "CbxFormatLayer62"
        CbxFormatLayer62.Size = New Size(150, 25)
        CbxFormatLayer62.TabIndex = 47
        CbxFormatLayer62.TabStop = False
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
        ' CheckLayer62
        ' 
        CheckLayer62.AutoSize = True
        CheckLayer62.Location = New Point(28, 105)
        CheckLayer62.Name = "CheckLayer62"
        CheckLayer62.Size = New Size(15, 14)
        CheckLayer62.TabIndex = 63
        CheckLayer62.TabStop = False
        CheckLayer62.UseVisualStyleBackColor = True
        ' 
        ' CbxFormatLayer63
        ' 
        CbxFormatLayer63.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer63.FormattingEnabled = True
        CbxFormatLayer63.Location = New Point(296, 131)
        CbxFormatLayer63.Name = "CbxFormatLayer63"
        CbxFormatLayer63.Size = New Size(150, 25)
        CbxFormatLayer63.TabIndex = 54
        CbxFormatLayer63.TabStop = False
        ' 
        ' CbxFormatLayer64
        ' 
        CbxFormatLayer64.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CbxFormatLayer64.FormattingEnabled = True
        CbxFormatLayer64.Location = New Point(296, 162)
        CbxFormatLayer64.Name = "CbxFormatLayer64"
        CbxFormatLayer64.Size = New Size(150, 25)
        CbxFormatLayer64.TabIndex = 61
        CbxFormatLayer64.TabStop = False
        ' 
        ' TxtLayer61
        ' 
        TxtLayer61.BackColor = SystemColors.Window
        TxtLayer61.BorderStyle = BorderStyle.FixedSingle
        TxtLayer61.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer61.Location = New Point(49, 69)
        TxtLayer61.Name = "TxtLayer61"
        TxtLayer61.ReadOnly = True
        TxtLayer61.Size = New Size(150, 25)
        TxtLayer61.TabIndex = 7
        TxtLayer61.TabStop = False
        ' 
        ' TxtLayer62
        ' 
        TxtLayer62.BackColor = SystemColors.Window
        TxtLayer62.BorderStyle = BorderStyle.FixedSingle
        TxtLayer62.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer62.Location = New Point(49, 100)
        TxtLayer62.Name = "TxtLayer62"
        TxtLayer62.ReadOnly = True
        TxtLayer62.Size = New Size(150, 25)
        TxtLayer62.TabIndex = 41
        TxtLayer62.TabStop = False
        ' 
        ' TxtLayer63
        ' 
        TxtLayer63.BackColor = SystemColors.Window
        TxtLayer63.BorderStyle = BorderStyle.FixedSingle
        TxtLayer63.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer63.Location = New Point(49, 131)
        TxtLayer63.Name = "TxtLayer63"
        TxtLayer63.ReadOnly = True
        TxtLayer63.Size = New Size(150, 25)
        TxtLayer63.TabIndex = 48
        TxtLayer63.TabStop = False
        ' 
        ' BtnLayerAdd64
        ' 
        BtnLayerAdd64.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd64.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd64.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd64.FlatStyle = FlatStyle.Flat
        BtnLayerAdd64.Image = CType(resources.GetObject("BtnLineAdd64.Image"), Image)
        BtnLayerAdd64.Location = New Point(205, 162)
        BtnLayerAdd64.Name = "BtnLayerAdd64"
        BtnLayerAdd64.Size = New Size(25, 25)
        BtnLayerAdd64.TabIndex = 101
        BtnLayerAdd64.TabStop = False
        BtnLayerAdd64.UseVisualStyleBackColor = True
        ' 
        ' TxtLayer64
        ' 
        TxtLayer64.BackColor = SystemColors.Window
        TxtLayer64.BorderStyle = BorderStyle.FixedSingle
        TxtLayer64.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayer64.Location = New Point(49, 162)
        TxtLayer64.Name = "TxtLayer64"
        TxtLayer64.ReadOnly = True
        TxtLayer64.Size = New Size(150, 25)
        TxtLayer64.TabIndex = 55
        TxtLayer64.TabStop = False
        ' 
        ' BtnLayerCancel64
        ' 
        BtnLayerCancel64.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel64.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel64.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel64.FlatStyle = FlatStyle.Flat
        BtnLayerCancel64.Image = CType(resources.GetObject("BtnLineCancel64.Image"), Image)
        BtnLayerCancel64.Location = New Point(236, 162)
        BtnLayerCancel64.Name = "BtnLayerCancel64"
        BtnLayerCancel64.Size = New Size(25, 25)
        BtnLayerCancel64.TabIndex = 100
        BtnLayerCancel64.TabStop = False
        BtnLayerCancel64.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd61
        ' 
        BtnLayerAdd61.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd61.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd61.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd61.FlatStyle = FlatStyle.Flat
        BtnLayerAdd61.Image = CType(resources.GetObject("BtnLineAdd61.Image"), Image)
        BtnLayerAdd61.Location = New Point(205, 69)
        BtnLayerAdd61.Name = "BtnLayerAdd61"
        BtnLayerAdd61.Size = New Size(25, 25)
        BtnLayerAdd61.TabIndex = 95
        BtnLayerAdd61.TabStop = False
        BtnLayerAdd61.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd62
        ' 
        BtnLayerAdd62.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd62.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd62.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd62.FlatStyle = FlatStyle.Flat
        BtnLayerAdd62.Image = CType(resources.GetObject("BtnLineAdd62.Image"), Image)
        BtnLayerAdd62.Location = New Point(205, 100)
        BtnLayerAdd62.Name = "BtnLayerAdd62"
        BtnLayerAdd62.Size = New Size(25, 25)
        BtnLayerAdd62.TabIndex = 97
        BtnLayerAdd62.TabStop = False
        BtnLayerAdd62.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerAdd63
        ' 
        BtnLayerAdd63.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd63.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd63.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd63.FlatStyle = FlatStyle.Flat
        BtnLayerAdd63.Image = CType(resources.GetObject("BtnLineAdd63.Image"), Image)
        BtnLayerAdd63.Location = New Point(205, 131)
        BtnLayerAdd63.Name = "BtnLayerAdd63"
        BtnLayerAdd63.Size = New Size(25, 25)
        BtnLayerAdd63.TabIndex = 99
        BtnLayerAdd63.TabStop = False
        BtnLayerAdd63.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel61
        ' 
        BtnLayerCancel61.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel61.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel61.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel61.FlatStyle = FlatStyle.Flat
        BtnLayerCancel61.Image = CType(resources.GetObject("BtnLineCancel61.Image"), Image)
        BtnLayerCancel61.Location = New Point(236, 69)
        BtnLayerCancel61.Name = "BtnLayerCancel61"
        BtnLayerCancel61.Size = New Size(25, 25)
        BtnLayerCancel61.TabIndex = 94
        BtnLayerCancel61.TabStop = False
        BtnLayerCancel61.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel62
        ' 
        BtnLayerCancel62.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel62.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel62.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel62.FlatStyle = FlatStyle.Flat
        BtnLayerCancel62.Image = CType(resources.GetObject("BtnLineCancel62.Image"), Image)
        BtnLayerCancel62.Location = New Point(236, 100)
        BtnLayerCancel62.Name = "BtnLayerCancel62"
        BtnLayerCancel62.Size = New Size(25, 25)
        BtnLayerCancel62.TabIndex = 96
        BtnLayerCancel62.TabStop = False
        BtnLayerCancel62.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel63
        ' 
        BtnLayerCancel63.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel63.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel63.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel63.FlatStyle = FlatStyle.Flat
        BtnLayerCancel63.Image = CType(resources.GetObject("BtnLineCancel63.Image"), Image)
        BtnLayerCancel63.Location = New Point(236, 131)
        BtnLayerCancel63.Name = "BtnLayerCancel63"
        BtnLayerCancel63.Size = New Size(25, 25)
        BtnLayerCancel63.TabIndex = 98
        BtnLayerCancel63.TabStop = False
        BtnLayerCancel63.UseVisualStyleBackColor = True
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
        PanelStep21_1.Controls.Add(Label24)
        PanelStep21_1.Controls.Add(Label8)
        PanelStep21_1.Controls.Add(BtnLayerCancel14)
        PanelStep21_1.Controls.Add(LblScenariosFront)
        PanelStep21_1.Controls.Add(LblChartDataFront)
        PanelStep21_1.Controls.Add(CheckLayer14)
        PanelStep21_1.Controls.Add(BtnLayerAdd11)
        PanelStep21_1.Controls.Add(TxtLayer14)
        PanelStep21_1.Controls.Add(BtnLayerAdd13)
        PanelStep21_1.Controls.Add(BtnLayerAdd12)
        PanelStep21_1.Controls.Add(BtnLayerAdd14)
        PanelStep21_1.Controls.Add(CbxFormatLayer12)
        PanelStep21_1.Controls.Add(TxtLayer11)
        PanelStep21_1.Controls.Add(CbxFormatLayer14)
        PanelStep21_1.Controls.Add(BtnLayerCancel11)
        PanelStep21_1.Controls.Add(TxtLayer13)
        PanelStep21_1.Controls.Add(BtnLayerCancel12)
        PanelStep21_1.Controls.Add(CheckLayer13)
        PanelStep21_1.Controls.Add(CbxFormatLayer13)
        PanelStep21_1.Controls.Add(TxtLayer12)
        PanelStep21_1.Controls.Add(BtnLayerCancel13)
        PanelStep21_1.Controls.Add(CheckLayer12)
        PanelStep21_1.Controls.Add(CbxFormatLayer11)
        PanelStep21_1.Location = New Point(0, 147)
        PanelStep21_1.Name = "PanelStep21_1"
        PanelStep21_1.Size = New Size(740, 222)
        PanelStep21_1.TabIndex = 117
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label24.Location = New Point(507, 43)
        Label24.Name = "Label24"
        Label24.Size = New Size(84, 17)
        Label24.TabIndex = 114
        Label24.Text = "Layer label:"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label8.Location = New Point(24, 9)
        Label8.Name = "Label8"
        Label8.Size = New Size(69, 20)
        Label8.TabIndex = 113
        Label8.Text = "First layer"
        ' 
        ' BtnLayerAdd11
        ' 
        BtnLayerAdd11.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerAdd11.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerAdd11.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerAdd11.FlatStyle = FlatStyle.Flat
        BtnLayerAdd11.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerAdd11.Location = New Point(205, 69)
        BtnLayerAdd11.Name = "BtnLayerAdd11"
        BtnLayerAdd11.Size = New Size(25, 25)
        BtnLayerAdd11.TabIndex = 107
        BtnLayerAdd11.TabStop = False
        BtnLayerAdd11.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerCancel11
        ' 
        BtnLayerCancel11.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerCancel11.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerCancel11.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerCancel11.FlatStyle = FlatStyle.Flat
        BtnLayerCancel11.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerCancel11.Location = New Point(236, 69)
        BtnLayerCancel11.Name = "BtnLayerCancel11"
        BtnLayerCancel11.Size = New Size(25, 25)
        BtnLayerCancel11.TabIndex = 106
        BtnLayerCancel11.TabStop = False
        BtnLayerCancel11.UseVisualStyleBackColor = True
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
        ' PanelStep5
        ' 
        PanelStep5.Controls.Add(Label19)
        PanelStep5.Controls.Add(BtnDestAdd)
        PanelStep5.Controls.Add(BtnDestCancel)
        PanelStep5.Controls.Add(TxtDest)
        PanelStep5.Location = New Point(25, 970)
        PanelStep5.Name = "PanelStep5"
        PanelStep5.Size = New Size(740, 314)
        PanelStep5.TabIndex = 119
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
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel6)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat6)
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel5)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat5)
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel4)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat4)
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel3)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat3)
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel2)
        PanelStep2_2.Controls.Add(CbxPivotMarkersFormat2)
        PanelStep2_2.Controls.Add(CheckPivotLayerLabel1)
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
        ' CheckPivotLayerLabel6
        ' 
        CheckPivotLayerLabel6.AutoSize = True
        CheckPivotLayerLabel6.Location = New Point(502, 376)
        CheckPivotLayerLabel6.Name = "CheckPivotLayerLabel6"
        CheckPivotLayerLabel6.Size = New Size(15, 14)
        CheckPivotLayerLabel6.TabIndex = 249
        CheckPivotLayerLabel6.TabStop = False
        CheckPivotLayerLabel6.UseVisualStyleBackColor = True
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
        ' CheckPivotLayerLabel5
        ' 
        CheckPivotLayerLabel5.AutoSize = True
        CheckPivotLayerLabel5.Location = New Point(502, 345)
        CheckPivotLayerLabel5.Name = "CheckPivotLayerLabel5"
        CheckPivotLayerLabel5.Size = New Size(15, 14)
        CheckPivotLayerLabel5.TabIndex = 247
        CheckPivotLayerLabel5.TabStop = False
        CheckPivotLayerLabel5.UseVisualStyleBackColor = True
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
        ' CheckPivotLayerLabel4
        ' 
        CheckPivotLayerLabel4.AutoSize = True
        CheckPivotLayerLabel4.Location = New Point(502, 314)
        CheckPivotLayerLabel4.Name = "CheckPivotLayerLabel4"
        CheckPivotLayerLabel4.Size = New Size(15, 14)
        CheckPivotLayerLabel4.TabIndex = 245
        CheckPivotLayerLabel4.TabStop = False
        CheckPivotLayerLabel4.UseVisualStyleBackColor = True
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
        ' CheckPivotLayerLabel3
        ' 
        CheckPivotLayerLabel3.AutoSize = True
        CheckPivotLayerLabel3.Location = New Point(502, 283)
        CheckPivotLayerLabel3.Name = "CheckPivotLayerLabel3"
        CheckPivotLayerLabel3.Size = New Size(15, 14)
        CheckPivotLayerLabel3.TabIndex = 243
        CheckPivotLayerLabel3.TabStop = False
        CheckPivotLayerLabel3.UseVisualStyleBackColor = True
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
        ' CheckPivotLayerLabel2
        ' 
        CheckPivotLayerLabel2.AutoSize = True
        CheckPivotLayerLabel2.Location = New Point(502, 252)
        CheckPivotLayerLabel2.Name = "CheckPivotLayerLabel2"
        CheckPivotLayerLabel2.Size = New Size(15, 14)
        CheckPivotLayerLabel2.TabIndex = 241
        CheckPivotLayerLabel2.TabStop = False
        CheckPivotLayerLabel2.UseVisualStyleBackColor = True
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
        ' CheckPivotLayerLabel1
        ' 
        CheckPivotLayerLabel1.AutoSize = True
        CheckPivotLayerLabel1.Location = New Point(502, 221)
        CheckPivotLayerLabel1.Name = "CheckPivotLayerLabel1"
        CheckPivotLayerLabel1.Size = New Size(15, 14)
        CheckPivotLayerLabel1.TabIndex = 239
        CheckPivotLayerLabel1.TabStop = False
        CheckPivotLayerLabel1.UseVisualStyleBackColor = True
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
        Label42.Text = "Layer label:"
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
        PanelStep21_1.Controls.Add(CheckLayerLabel1)
        PanelStep21_1.Controls.Add(TxtLayerLabel1)
        PanelStep21_1.Controls.Add(BtnLayerLabelAdd1)
        PanelStep21_1.Controls.Add(BtnLayerLabelCancel1)
        ' 
        ' CheckLayerLabel1
        ' 
        CheckLayerLabel1.AutoSize = True
        CheckLayerLabel1.Location = New Point(489, 74)
        CheckLayerLabel1.Name = "CheckLayerLabel1"
        CheckLayerLabel1.Size = New Size(15, 14)
        CheckLayerLabel1.TabIndex = 300
        CheckLayerLabel1.TabStop = False
        CheckLayerLabel1.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel1
        ' 
        TxtLayerLabel1.BackColor = SystemColors.Window
        TxtLayerLabel1.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel1.Location = New Point(510, 69)
        TxtLayerLabel1.Name = "TxtLayerLabel1"
        TxtLayerLabel1.ReadOnly = True
        TxtLayerLabel1.Size = New Size(120, 25)
        TxtLayerLabel1.TabIndex = 301
        TxtLayerLabel1.TabStop = False
        ' 
        ' BtnLayerLabelAdd1
        ' 
        BtnLayerLabelAdd1.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd1.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd1.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd1.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd1.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd1.Location = New Point(636, 69)
        BtnLayerLabelAdd1.Name = "BtnLayerLabelAdd1"
        BtnLayerLabelAdd1.Size = New Size(25, 25)
        BtnLayerLabelAdd1.TabIndex = 302
        BtnLayerLabelAdd1.TabStop = False
        BtnLayerLabelAdd1.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel1
        ' 
        BtnLayerLabelCancel1.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel1.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel1.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel1.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel1.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel1.Location = New Point(667, 69)
        BtnLayerLabelCancel1.Name = "BtnLayerLabelCancel1"
        BtnLayerLabelCancel1.Size = New Size(25, 25)
        BtnLayerLabelCancel1.TabIndex = 303
        BtnLayerLabelCancel1.TabStop = False
        BtnLayerLabelCancel1.UseVisualStyleBackColor = True
        PanelStep21_2.Controls.Add(CheckLayerLabel2)
        PanelStep21_2.Controls.Add(TxtLayerLabel2)
        PanelStep21_2.Controls.Add(BtnLayerLabelAdd2)
        PanelStep21_2.Controls.Add(BtnLayerLabelCancel2)
        ' 
        ' CheckLayerLabel2
        ' 
        CheckLayerLabel2.AutoSize = True
        CheckLayerLabel2.Location = New Point(489, 74)
        CheckLayerLabel2.Name = "CheckLayerLabel2"
        CheckLayerLabel2.Size = New Size(15, 14)
        CheckLayerLabel2.TabIndex = 304
        CheckLayerLabel2.TabStop = False
        CheckLayerLabel2.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel2
        ' 
        TxtLayerLabel2.BackColor = SystemColors.Window
        TxtLayerLabel2.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel2.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel2.Location = New Point(510, 69)
        TxtLayerLabel2.Name = "TxtLayerLabel2"
        TxtLayerLabel2.ReadOnly = True
        TxtLayerLabel2.Size = New Size(120, 25)
        TxtLayerLabel2.TabIndex = 305
        TxtLayerLabel2.TabStop = False
        ' 
        ' BtnLayerLabelAdd2
        ' 
        BtnLayerLabelAdd2.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd2.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd2.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd2.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd2.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd2.Location = New Point(636, 69)
        BtnLayerLabelAdd2.Name = "BtnLayerLabelAdd2"
        BtnLayerLabelAdd2.Size = New Size(25, 25)
        BtnLayerLabelAdd2.TabIndex = 306
        BtnLayerLabelAdd2.TabStop = False
        BtnLayerLabelAdd2.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel2
        ' 
        BtnLayerLabelCancel2.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel2.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel2.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel2.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel2.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel2.Location = New Point(667, 69)
        BtnLayerLabelCancel2.Name = "BtnLayerLabelCancel2"
        BtnLayerLabelCancel2.Size = New Size(25, 25)
        BtnLayerLabelCancel2.TabIndex = 307
        BtnLayerLabelCancel2.TabStop = False
        BtnLayerLabelCancel2.UseVisualStyleBackColor = True
        PanelStep21_3.Controls.Add(CheckLayerLabel3)
        PanelStep21_3.Controls.Add(TxtLayerLabel3)
        PanelStep21_3.Controls.Add(BtnLayerLabelAdd3)
        PanelStep21_3.Controls.Add(BtnLayerLabelCancel3)
        ' 
        ' CheckLayerLabel3
        ' 
        CheckLayerLabel3.AutoSize = True
        CheckLayerLabel3.Location = New Point(489, 74)
        CheckLayerLabel3.Name = "CheckLayerLabel3"
        CheckLayerLabel3.Size = New Size(15, 14)
        CheckLayerLabel3.TabIndex = 308
        CheckLayerLabel3.TabStop = False
        CheckLayerLabel3.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel3
        ' 
        TxtLayerLabel3.BackColor = SystemColors.Window
        TxtLayerLabel3.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel3.Location = New Point(510, 69)
        TxtLayerLabel3.Name = "TxtLayerLabel3"
        TxtLayerLabel3.ReadOnly = True
        TxtLayerLabel3.Size = New Size(120, 25)
        TxtLayerLabel3.TabIndex = 309
        TxtLayerLabel3.TabStop = False
        ' 
        ' BtnLayerLabelAdd3
        ' 
        BtnLayerLabelAdd3.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd3.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd3.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd3.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd3.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd3.Location = New Point(636, 69)
        BtnLayerLabelAdd3.Name = "BtnLayerLabelAdd3"
        BtnLayerLabelAdd3.Size = New Size(25, 25)
        BtnLayerLabelAdd3.TabIndex = 310
        BtnLayerLabelAdd3.TabStop = False
        BtnLayerLabelAdd3.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel3
        ' 
        BtnLayerLabelCancel3.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel3.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel3.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel3.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel3.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel3.Location = New Point(667, 69)
        BtnLayerLabelCancel3.Name = "BtnLayerLabelCancel3"
        BtnLayerLabelCancel3.Size = New Size(25, 25)
        BtnLayerLabelCancel3.TabIndex = 311
        BtnLayerLabelCancel3.TabStop = False
        BtnLayerLabelCancel3.UseVisualStyleBackColor = True
        PanelStep21_4.Controls.Add(CheckLayerLabel4)
        PanelStep21_4.Controls.Add(TxtLayerLabel4)
        PanelStep21_4.Controls.Add(BtnLayerLabelAdd4)
        PanelStep21_4.Controls.Add(BtnLayerLabelCancel4)
        ' 
        ' CheckLayerLabel4
        ' 
        CheckLayerLabel4.AutoSize = True
        CheckLayerLabel4.Location = New Point(489, 74)
        CheckLayerLabel4.Name = "CheckLayerLabel4"
        CheckLayerLabel4.Size = New Size(15, 14)
        CheckLayerLabel4.TabIndex = 312
        CheckLayerLabel4.TabStop = False
        CheckLayerLabel4.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel4
        ' 
        TxtLayerLabel4.BackColor = SystemColors.Window
        TxtLayerLabel4.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel4.Location = New Point(510, 69)
        TxtLayerLabel4.Name = "TxtLayerLabel4"
        TxtLayerLabel4.ReadOnly = True
        TxtLayerLabel4.Size = New Size(120, 25)
        TxtLayerLabel4.TabIndex = 313
        TxtLayerLabel4.TabStop = False
        ' 
        ' BtnLayerLabelAdd4
        ' 
        BtnLayerLabelAdd4.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd4.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd4.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd4.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd4.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd4.Location = New Point(636, 69)
        BtnLayerLabelAdd4.Name = "BtnLayerLabelAdd4"
        BtnLayerLabelAdd4.Size = New Size(25, 25)
        BtnLayerLabelAdd4.TabIndex = 314
        BtnLayerLabelAdd4.TabStop = False
        BtnLayerLabelAdd4.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel4
        ' 
        BtnLayerLabelCancel4.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel4.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel4.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel4.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel4.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel4.Location = New Point(667, 69)
        BtnLayerLabelCancel4.Name = "BtnLayerLabelCancel4"
        BtnLayerLabelCancel4.Size = New Size(25, 25)
        BtnLayerLabelCancel4.TabIndex = 315
        BtnLayerLabelCancel4.TabStop = False
        BtnLayerLabelCancel4.UseVisualStyleBackColor = True
        PanelStep21_5.Controls.Add(CheckLayerLabel5)
        PanelStep21_5.Controls.Add(TxtLayerLabel5)
        PanelStep21_5.Controls.Add(BtnLayerLabelAdd5)
        PanelStep21_5.Controls.Add(BtnLayerLabelCancel5)
        ' 
        ' CheckLayerLabel5
        ' 
        CheckLayerLabel5.AutoSize = True
        CheckLayerLabel5.Location = New Point(489, 74)
        CheckLayerLabel5.Name = "CheckLayerLabel5"
        CheckLayerLabel5.Size = New Size(15, 14)
        CheckLayerLabel5.TabIndex = 316
        CheckLayerLabel5.TabStop = False
        CheckLayerLabel5.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel5
        ' 
        TxtLayerLabel5.BackColor = SystemColors.Window
        TxtLayerLabel5.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel5.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel5.Location = New Point(510, 69)
        TxtLayerLabel5.Name = "TxtLayerLabel5"
        TxtLayerLabel5.ReadOnly = True
        TxtLayerLabel5.Size = New Size(120, 25)
        TxtLayerLabel5.TabIndex = 317
        TxtLayerLabel5.TabStop = False
        ' 
        ' BtnLayerLabelAdd5
        ' 
        BtnLayerLabelAdd5.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd5.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd5.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd5.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd5.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd5.Location = New Point(636, 69)
        BtnLayerLabelAdd5.Name = "BtnLayerLabelAdd5"
        BtnLayerLabelAdd5.Size = New Size(25, 25)
        BtnLayerLabelAdd5.TabIndex = 318
        BtnLayerLabelAdd5.TabStop = False
        BtnLayerLabelAdd5.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel5
        ' 
        BtnLayerLabelCancel5.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel5.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel5.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel5.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel5.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel5.Location = New Point(667, 69)
        BtnLayerLabelCancel5.Name = "BtnLayerLabelCancel5"
        BtnLayerLabelCancel5.Size = New Size(25, 25)
        BtnLayerLabelCancel5.TabIndex = 319
        BtnLayerLabelCancel5.TabStop = False
        BtnLayerLabelCancel5.UseVisualStyleBackColor = True
        PanelStep21_6.Controls.Add(CheckLayerLabel6)
        PanelStep21_6.Controls.Add(TxtLayerLabel6)
        PanelStep21_6.Controls.Add(BtnLayerLabelAdd6)
        PanelStep21_6.Controls.Add(BtnLayerLabelCancel6)
        ' 
        ' CheckLayerLabel6
        ' 
        CheckLayerLabel6.AutoSize = True
        CheckLayerLabel6.Location = New Point(489, 74)
        CheckLayerLabel6.Name = "CheckLayerLabel6"
        CheckLayerLabel6.Size = New Size(15, 14)
        CheckLayerLabel6.TabIndex = 320
        CheckLayerLabel6.TabStop = False
        CheckLayerLabel6.UseVisualStyleBackColor = True
        ' 
        ' TxtLayerLabel6
        ' 
        TxtLayerLabel6.BackColor = SystemColors.Window
        TxtLayerLabel6.BorderStyle = BorderStyle.FixedSingle
        TxtLayerLabel6.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        TxtLayerLabel6.Location = New Point(510, 69)
        TxtLayerLabel6.Name = "TxtLayerLabel6"
        TxtLayerLabel6.ReadOnly = True
        TxtLayerLabel6.Size = New Size(120, 25)
        TxtLayerLabel6.TabIndex = 321
        TxtLayerLabel6.TabStop = False
        ' 
        ' BtnLayerLabelAdd6
        ' 
        BtnLayerLabelAdd6.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelAdd6.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelAdd6.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelAdd6.FlatStyle = FlatStyle.Flat
        BtnLayerLabelAdd6.Image = CType(resources.GetObject("BtnLineAdd11.Image"), Image)
        BtnLayerLabelAdd6.Location = New Point(636, 69)
        BtnLayerLabelAdd6.Name = "BtnLayerLabelAdd6"
        BtnLayerLabelAdd6.Size = New Size(25, 25)
        BtnLayerLabelAdd6.TabIndex = 322
        BtnLayerLabelAdd6.TabStop = False
        BtnLayerLabelAdd6.UseVisualStyleBackColor = True
        ' 
        ' BtnLayerLabelCancel6
        ' 
        BtnLayerLabelCancel6.FlatAppearance.BorderColor = Color.FromArgb(CByte(88), CByte(88), CByte(88))
        BtnLayerLabelCancel6.FlatAppearance.MouseDownBackColor = Color.FromArgb(CByte(134), CByte(191), CByte(160))
        BtnLayerLabelCancel6.FlatAppearance.MouseOverBackColor = Color.FromArgb(CByte(211), CByte(240), CByte(224))
        BtnLayerLabelCancel6.FlatStyle = FlatStyle.Flat
        BtnLayerLabelCancel6.Image = CType(resources.GetObject("BtnLineCancel11.Image"), Image)
        BtnLayerLabelCancel6.Location = New Point(667, 69)
        BtnLayerLabelCancel6.Name = "BtnLayerLabelCancel6"
        BtnLayerLabelCancel6.Size = New Size(25, 25)
        BtnLayerLabelCancel6.TabIndex = 323
        BtnLayerLabelCancel6.TabStop = False
        BtnLayerLabelCancel6.UseVisualStyleBackColor = True
        Panel8.Controls.Add(LblStep4)
        ' 
        ' LblStep4
        ' 
        LblStep4.AutoSize = True
        LblStep4.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblStep4.ForeColor = Color.White
        LblStep4.Location = New Point(35, 320)
        LblStep4.Name = "LblStep4"
        LblStep4.Size = New Size(63, 20)
        LblStep4.TabIndex = 324
        LblStep4.Text = "Settings"
        PanelStep4.Controls.Add(Label42)
        PanelStep4.Controls.Add(PanelSettingsTotals)
        PanelStep4.Controls.Add(PanelSettingsTopLine)
        PanelStep4.Controls.Add(PanelSettingsLabel)
        ' 
        ' PanelStep4
        ' 
        PanelStep4.Location = New Point(25, 1300)
        PanelStep4.Name = "PanelStep4"
        PanelStep4.Size = New Size(740, 314)
        PanelStep4.TabIndex = 325
        ' 
        ' Label42
        ' 
        Label42.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label42.Location = New Point(25, 25)
        Label42.Name = "Label42"
        Label42.Size = New Size(678, 21)
        Label42.TabIndex = 326
        Label42.Text = "Here you can choose the additional elements of your chart"
        PanelSettingsTotals.Controls.Add(PanelTop1)
        PanelSettingsTotals.Controls.Add(CheckTotalValues)
        ' 
        ' PanelSettingsTotals
        ' 
        PanelSettingsTotals.Location = New Point(25, 60)
        PanelSettingsTotals.Name = "PanelSettingsTotals"
        PanelSettingsTotals.Size = New Size(680, 55)
        PanelSettingsTotals.TabIndex = 327
        ' 
        ' PanelTop1
        ' 
        PanelTop1.BackColor = Color.FromArgb(CByte(210), CByte(210), CByte(210))
        PanelTop1.Location = New Point(0, 0)
        PanelTop1.Name = "PanelTop1"
        PanelTop1.Size = New Size(680, 1)
        PanelTop1.TabIndex = 328
        ' 
        ' CheckTotalValues
        ' 
        CheckTotalValues.AutoSize = True
        CheckTotalValues.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckTotalValues.Location = New Point(3, 17)
        CheckTotalValues.Name = "CheckTotalValues"
        CheckTotalValues.Size = New Size(160, 21)
        CheckTotalValues.TabIndex = 329
        CheckTotalValues.TabStop = False
        CheckTotalValues.Text = "Show the total values"
        CheckTotalValues.UseVisualStyleBackColor = True
        PanelSettingsTopLine.Controls.Add(PanelTop2)
        PanelSettingsTopLine.Controls.Add(CheckTopLine)
        PanelSettingsTopLine.Controls.Add(CheckTopLineMarker)
        PanelSettingsTopLine.Controls.Add(CheckTopLineLabel)
        PanelSettingsTopLine.Controls.Add(RadioTopLineMarkerLeft)
        PanelSettingsTopLine.Controls.Add(RadioTopLineMarkerRight)
        ' 
        ' PanelSettingsTopLine
        ' 
        PanelSettingsTopLine.Location = New Point(25, 60)
        PanelSettingsTopLine.Name = "PanelSettingsTopLine"
        PanelSettingsTopLine.Size = New Size(680, 125)
        PanelSettingsTopLine.TabIndex = 330
        ' 
        ' PanelTop2
        ' 
        PanelTop2.BackColor = Color.FromArgb(CByte(210), CByte(210), CByte(210))
        PanelTop2.Location = New Point(0, 0)
        PanelTop2.Name = "PanelTop2"
        PanelTop2.Size = New Size(680, 1)
        PanelTop2.TabIndex = 331
        ' 
        ' CheckTopLine
        ' 
        CheckTopLine.AutoSize = True
        CheckTopLine.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckTopLine.Location = New Point(3, 17)
        CheckTopLine.Name = "CheckTopLine"
        CheckTopLine.Size = New Size(160, 21)
        CheckTopLine.TabIndex = 332
        CheckTopLine.TabStop = False
        CheckTopLine.Text = "Show the 100 % line"
        CheckTopLine.UseVisualStyleBackColor = True
        ' 
        ' CheckTopLineMarker
        ' 
        CheckTopLineMarker.AutoSize = True
        CheckTopLineMarker.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckTopLineMarker.Location = New Point(230, 17)
        CheckTopLineMarker.Name = "CheckTopLineMarker"
        CheckTopLineMarker.Size = New Size(160, 21)
        CheckTopLineMarker.TabIndex = 333
        CheckTopLineMarker.TabStop = False
        CheckTopLineMarker.Text = "Show the marker"
        CheckTopLineMarker.UseVisualStyleBackColor = True
        ' 
        ' CheckTopLineLabel
        ' 
        CheckTopLineLabel.AutoSize = True
        CheckTopLineLabel.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        CheckTopLineLabel.Location = New Point(460, 17)
        CheckTopLineLabel.Name = "CheckTopLineLabel"
        CheckTopLineLabel.Size = New Size(160, 21)
        CheckTopLineLabel.TabIndex = 334
        CheckTopLineLabel.TabStop = False
        CheckTopLineLabel.Text = "Show the total label"
        CheckTopLineLabel.UseVisualStyleBackColor = True
        ' 
        ' RadioTopLineMarkerLeft
        ' 
        RadioTopLineMarkerLeft.AutoSize = True
        RadioTopLineMarkerLeft.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioTopLineMarkerLeft.Location = New Point(250, 70)
        RadioTopLineMarkerLeft.Name = "RadioTopLineMarkerLeft"
        RadioTopLineMarkerLeft.Size = New Size(80, 21)
        RadioTopLineMarkerLeft.TabIndex = 335
        RadioTopLineMarkerLeft.TabStop = False
        RadioTopLineMarkerLeft.Text = "Left"
        RadioTopLineMarkerLeft.UseVisualStyleBackColor = True
        ' 
        ' RadioTopLineMarkerRight
        ' 
        RadioTopLineMarkerRight.AutoSize = True
        RadioTopLineMarkerRight.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioTopLineMarkerRight.Location = New Point(350, 70)
        RadioTopLineMarkerRight.Name = "RadioTopLineMarkerRight"
        RadioTopLineMarkerRight.Size = New Size(80, 21)
        RadioTopLineMarkerRight.TabIndex = 336
        RadioTopLineMarkerRight.TabStop = False
        RadioTopLineMarkerRight.Text = "Right"
        RadioTopLineMarkerRight.UseVisualStyleBackColor = True
        PanelSettingsLabel.Controls.Add(Panel6)
        PanelSettingsLabel.Controls.Add(Label44)
        PanelSettingsLabel.Controls.Add(RadioLayerLabelsLeft)
        PanelSettingsLabel.Controls.Add(RadioLayerLabelsRight)
        ' 
        ' PanelSettingsLabel
        ' 
        PanelSettingsLabel.Location = New Point(25, 200)
        PanelSettingsLabel.Name = "PanelSettingsLabel"
        PanelSettingsLabel.Size = New Size(680, 90)
        PanelSettingsLabel.TabIndex = 337
        ' 
        ' Panel6
        ' 
        Panel6.BackColor = Color.FromArgb(CByte(210), CByte(210), CByte(210))
        Panel6.Location = New Point(0, 0)
        Panel6.Name = "Panel6"
        Panel6.Size = New Size(680, 1)
        Panel6.TabIndex = 338
        ' 
        ' Label44
        ' 
        Label44.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label44.Location = New Point(3, 17)
        Label44.Name = "Label44"
        Label44.Size = New Size(400, 21)
        Label44.TabIndex = 339
        Label44.Text = "Place the layer labels at the first or at the last category:"
        ' 
        ' RadioLayerLabelsLeft
        ' 
        RadioLayerLabelsLeft.AutoSize = True
        RadioLayerLabelsLeft.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioLayerLabelsLeft.Location = New Point(3, 50)
        RadioLayerLabelsLeft.Name = "RadioLayerLabelsLeft"
        RadioLayerLabelsLeft.Size = New Size(80, 21)
        RadioLayerLabelsLeft.TabIndex = 340
        RadioLayerLabelsLeft.TabStop = False
        RadioLayerLabelsLeft.Text = "First"
        RadioLayerLabelsLeft.UseVisualStyleBackColor = True
        ' 
        ' RadioLayerLabelsRight
        ' 
        RadioLayerLabelsRight.AutoSize = True
        RadioLayerLabelsRight.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        RadioLayerLabelsRight.Location = New Point(150, 50)
        RadioLayerLabelsRight.Name = "RadioLayerLabelsRight"
        RadioLayerLabelsRight.Size = New Size(80, 21)
        RadioLayerLabelsRight.TabIndex = 341
        RadioLayerLabelsRight.TabStop = False
        RadioLayerLabelsRight.Text = "Last"
        RadioLayerLabelsRight.UseVisualStyleBackColor = True
        Controls.Add(PanelStep4)
        ' 
        ' FrmChtCreatorStackedWiz
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(2038, 1296)
        Controls.Add(PanelStep2_2)
        Controls.Add(PanelStep5)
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
        Name = "FrmChtCreatorStackedWiz"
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
        PanelStep5.ResumeLayout(False)
        PanelStep5.PerformLayout()
        PanelStep3_1.ResumeLayout(False)
        PanelStep3_1.PerformLayout()
        PanelStep2_2.ResumeLayout(False)
        PanelStep2_2.PerformLayout()
        ResumeLayout(False)
    End Sub

End Class
