Partial Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartChangeSource))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanelPivotMain = New System.Windows.Forms.Panel()
        Me.CbxDataPivotName = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckAxisPivot = New System.Windows.Forms.CheckBox()
        Me.CbxDataBackColumnName = New System.Windows.Forms.ComboBox()
        Me.LblFrontColumnsPivot = New System.Windows.Forms.Label()
        Me.CheckGrandTotal = New System.Windows.Forms.CheckBox()
        Me.CheckSmartSort = New System.Windows.Forms.CheckBox()
        Me.CbxDataFrontColumnName = New System.Windows.Forms.ComboBox()
        Me.LblBackColumnsPivot = New System.Windows.Forms.Label()
        Me.PanelPivotSettings = New System.Windows.Forms.Panel()
        Me.CbxDataPivotName6 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CbxDataPivotName5 = New System.Windows.Forms.ComboBox()
        Me.CbxDataPivotName1 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CbxDataPivotName4 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CbxDataPivotName2 = New System.Windows.Forms.ComboBox()
        Me.CbxDataPivotName3 = New System.Windows.Forms.ComboBox()
        Me.BtnLineNext = New System.Windows.Forms.Button()
        Me.BtnLinePrevious = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelStandardColumnsFront = New System.Windows.Forms.Panel()
        Me.LblFrontColumnsStandard = New System.Windows.Forms.Label()
        Me.BtnFrontCancel4 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd1 = New System.Windows.Forms.Button()
        Me.TxtFront4 = New System.Windows.Forms.TextBox()
        Me.BtnFrontAdd3 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd2 = New System.Windows.Forms.Button()
        Me.BtnFrontAdd4 = New System.Windows.Forms.Button()
        Me.TxtFront1 = New System.Windows.Forms.TextBox()
        Me.BtnFrontCancel1 = New System.Windows.Forms.Button()
        Me.TxtFront3 = New System.Windows.Forms.TextBox()
        Me.BtnFrontCancel2 = New System.Windows.Forms.Button()
        Me.TxtFront2 = New System.Windows.Forms.TextBox()
        Me.BtnFrontCancel3 = New System.Windows.Forms.Button()
        Me.PanelStandardColumnsBack = New System.Windows.Forms.Panel()
        Me.LblBackColumnsStandard = New System.Windows.Forms.Label()
        Me.BtnBackCancel4 = New System.Windows.Forms.Button()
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
        Me.PanelStandardCategory = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnAxisCancel4 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd1 = New System.Windows.Forms.Button()
        Me.TxtXaxis4 = New System.Windows.Forms.TextBox()
        Me.BtnAxisAdd3 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd2 = New System.Windows.Forms.Button()
        Me.BtnAxisAdd4 = New System.Windows.Forms.Button()
        Me.TxtXaxis1 = New System.Windows.Forms.TextBox()
        Me.BtnAxisCancel1 = New System.Windows.Forms.Button()
        Me.TxtXaxis3 = New System.Windows.Forms.TextBox()
        Me.BtnAxisCancel2 = New System.Windows.Forms.Button()
        Me.TxtXaxis2 = New System.Windows.Forms.TextBox()
        Me.BtnAxisCancel3 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnLineCancel14 = New System.Windows.Forms.Button()
        Me.BtnLineAdd11 = New System.Windows.Forms.Button()
        Me.TxtLine14 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd13 = New System.Windows.Forms.Button()
        Me.BtnLineAdd12 = New System.Windows.Forms.Button()
        Me.BtnLineAdd14 = New System.Windows.Forms.Button()
        Me.TxtLine11 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel11 = New System.Windows.Forms.Button()
        Me.TxtLine13 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel12 = New System.Windows.Forms.Button()
        Me.TxtLine12 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel13 = New System.Windows.Forms.Button()
        Me.PanelStandardLine1 = New System.Windows.Forms.Panel()
        Me.PanelStandardLine2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnLineCancel24 = New System.Windows.Forms.Button()
        Me.BtnLineCancel23 = New System.Windows.Forms.Button()
        Me.BtnLineAdd21 = New System.Windows.Forms.Button()
        Me.TxtLine22 = New System.Windows.Forms.TextBox()
        Me.TxtLine24 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel22 = New System.Windows.Forms.Button()
        Me.BtnLineAdd23 = New System.Windows.Forms.Button()
        Me.TxtLine23 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd22 = New System.Windows.Forms.Button()
        Me.BtnLineCancel21 = New System.Windows.Forms.Button()
        Me.BtnLineAdd24 = New System.Windows.Forms.Button()
        Me.TxtLine21 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLine3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnLineCancel34 = New System.Windows.Forms.Button()
        Me.BtnLineCancel33 = New System.Windows.Forms.Button()
        Me.BtnLineAdd31 = New System.Windows.Forms.Button()
        Me.TxtLine32 = New System.Windows.Forms.TextBox()
        Me.TxtLine34 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel32 = New System.Windows.Forms.Button()
        Me.BtnLineAdd33 = New System.Windows.Forms.Button()
        Me.TxtLine33 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd32 = New System.Windows.Forms.Button()
        Me.BtnLineCancel31 = New System.Windows.Forms.Button()
        Me.BtnLineAdd34 = New System.Windows.Forms.Button()
        Me.TxtLine31 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLine4 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnLineCancel44 = New System.Windows.Forms.Button()
        Me.BtnLineCancel43 = New System.Windows.Forms.Button()
        Me.BtnLineAdd41 = New System.Windows.Forms.Button()
        Me.TxtLine42 = New System.Windows.Forms.TextBox()
        Me.TxtLine44 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel42 = New System.Windows.Forms.Button()
        Me.BtnLineAdd43 = New System.Windows.Forms.Button()
        Me.TxtLine43 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd42 = New System.Windows.Forms.Button()
        Me.BtnLineCancel41 = New System.Windows.Forms.Button()
        Me.BtnLineAdd44 = New System.Windows.Forms.Button()
        Me.TxtLine41 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLine5 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BtnLineCancel54 = New System.Windows.Forms.Button()
        Me.BtnLineCancel53 = New System.Windows.Forms.Button()
        Me.BtnLineAdd51 = New System.Windows.Forms.Button()
        Me.TxtLine52 = New System.Windows.Forms.TextBox()
        Me.TxtLine54 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel52 = New System.Windows.Forms.Button()
        Me.BtnLineAdd53 = New System.Windows.Forms.Button()
        Me.TxtLine53 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd52 = New System.Windows.Forms.Button()
        Me.BtnLineCancel51 = New System.Windows.Forms.Button()
        Me.BtnLineAdd54 = New System.Windows.Forms.Button()
        Me.TxtLine51 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLine6 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.BtnLineCancel64 = New System.Windows.Forms.Button()
        Me.BtnLineCancel63 = New System.Windows.Forms.Button()
        Me.BtnLineAdd61 = New System.Windows.Forms.Button()
        Me.TxtLine62 = New System.Windows.Forms.TextBox()
        Me.TxtLine64 = New System.Windows.Forms.TextBox()
        Me.BtnLineCancel62 = New System.Windows.Forms.Button()
        Me.BtnLineAdd63 = New System.Windows.Forms.Button()
        Me.TxtLine63 = New System.Windows.Forms.TextBox()
        Me.BtnLineAdd62 = New System.Windows.Forms.Button()
        Me.BtnLineCancel61 = New System.Windows.Forms.Button()
        Me.BtnLineAdd64 = New System.Windows.Forms.Button()
        Me.TxtLine61 = New System.Windows.Forms.TextBox()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.PanelStandardLine = New System.Windows.Forms.Panel()
        Me.PanelTornadoLabels = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BtnTornadoLabLeftCancel = New System.Windows.Forms.Button()
        Me.BtnTornadoLabRightAdd = New System.Windows.Forms.Button()
        Me.TxtTopLabelLeft = New System.Windows.Forms.TextBox()
        Me.TxtTopLabelRight = New System.Windows.Forms.TextBox()
        Me.BtnTornadoLabLeftAdd = New System.Windows.Forms.Button()
        Me.BtnTornadoLabRightCancel = New System.Windows.Forms.Button()
        Me.PanelPivotLine1 = New System.Windows.Forms.Panel()
        Me.PanelPivotLine2 = New System.Windows.Forms.Panel()
        Me.PanelPivotLine3 = New System.Windows.Forms.Panel()
        Me.PanelPivotLine4 = New System.Windows.Forms.Panel()
        Me.PanelPivotLine5 = New System.Windows.Forms.Panel()
        Me.PanelPivotLine6 = New System.Windows.Forms.Panel()
        Me.PanelPivotColumnsFront = New System.Windows.Forms.Panel()
        Me.PanelPivotColumnsBack = New System.Windows.Forms.Panel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelPivotLayer8 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName8 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer7 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName7 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer6 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName6 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer5 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName5 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer4 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName4 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer3 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName3 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer2 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName2 = New System.Windows.Forms.ComboBox()
        Me.PanelPivotLayer1 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CbxLayerPivotName1 = New System.Windows.Forms.ComboBox()
        Me.PanelStandardLayer = New System.Windows.Forms.Panel()
        Me.PanelStandardLayer8 = New System.Windows.Forms.Panel()
        Me.LblLabel8 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel8 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd8 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel8 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BtnLayerCancel84 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel83 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd81 = New System.Windows.Forms.Button()
        Me.TxtLayer82 = New System.Windows.Forms.TextBox()
        Me.TxtLayer84 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel82 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd83 = New System.Windows.Forms.Button()
        Me.TxtLayer83 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd82 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel81 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd84 = New System.Windows.Forms.Button()
        Me.TxtLayer81 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLayer7 = New System.Windows.Forms.Panel()
        Me.LblLabel7 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel7 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd7 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel7 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BtnLayerCancel74 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel73 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd71 = New System.Windows.Forms.Button()
        Me.TxtLayer72 = New System.Windows.Forms.TextBox()
        Me.TxtLayer74 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel72 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd73 = New System.Windows.Forms.Button()
        Me.TxtLayer73 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd72 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel71 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd74 = New System.Windows.Forms.Button()
        Me.TxtLayer71 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnLayerNext = New System.Windows.Forms.Button()
        Me.BtnLayerPrevious = New System.Windows.Forms.Button()
        Me.PanelStandardLayer4 = New System.Windows.Forms.Panel()
        Me.LblLabel4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel4 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel44 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd4 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel43 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel4 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd41 = New System.Windows.Forms.Button()
        Me.TxtLayer42 = New System.Windows.Forms.TextBox()
        Me.TxtLayer44 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel42 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd43 = New System.Windows.Forms.Button()
        Me.TxtLayer43 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd42 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel41 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd44 = New System.Windows.Forms.Button()
        Me.TxtLayer41 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLayer1 = New System.Windows.Forms.Panel()
        Me.LblLabel1 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel1 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd1 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnLayerCancel13 = New System.Windows.Forms.Button()
        Me.TxtLayer12 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel12 = New System.Windows.Forms.Button()
        Me.TxtLayer13 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel11 = New System.Windows.Forms.Button()
        Me.TxtLayer11 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel14 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd14 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd11 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd12 = New System.Windows.Forms.Button()
        Me.TxtLayer14 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd13 = New System.Windows.Forms.Button()
        Me.PanelStandardLayer3 = New System.Windows.Forms.Panel()
        Me.LblLabel3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel3 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel34 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd3 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel33 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel3 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd31 = New System.Windows.Forms.Button()
        Me.TxtLayer32 = New System.Windows.Forms.TextBox()
        Me.TxtLayer34 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel32 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd33 = New System.Windows.Forms.Button()
        Me.TxtLayer33 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd32 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel31 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd34 = New System.Windows.Forms.Button()
        Me.TxtLayer31 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLayer5 = New System.Windows.Forms.Panel()
        Me.LblLabel5 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel5 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd5 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel5 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BtnLayerCancel54 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel53 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd51 = New System.Windows.Forms.Button()
        Me.TxtLayer52 = New System.Windows.Forms.TextBox()
        Me.TxtLayer54 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel52 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd53 = New System.Windows.Forms.Button()
        Me.TxtLayer53 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd52 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel51 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd54 = New System.Windows.Forms.Button()
        Me.TxtLayer51 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLayer2 = New System.Windows.Forms.Panel()
        Me.LblLabel2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel2 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel24 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd2 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel23 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel2 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd21 = New System.Windows.Forms.Button()
        Me.TxtLayer22 = New System.Windows.Forms.TextBox()
        Me.TxtLayer24 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel22 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd23 = New System.Windows.Forms.Button()
        Me.TxtLayer23 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd22 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel21 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd24 = New System.Windows.Forms.Button()
        Me.TxtLayer21 = New System.Windows.Forms.TextBox()
        Me.PanelStandardLayer6 = New System.Windows.Forms.Panel()
        Me.LblLabel6 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelCancel6 = New System.Windows.Forms.Button()
        Me.BtnLayerLabelAdd6 = New System.Windows.Forms.Button()
        Me.TxtLayerLabel6 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BtnLayerCancel64 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel63 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd61 = New System.Windows.Forms.Button()
        Me.TxtLayer62 = New System.Windows.Forms.TextBox()
        Me.TxtLayer64 = New System.Windows.Forms.TextBox()
        Me.BtnLayerCancel62 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd63 = New System.Windows.Forms.Button()
        Me.TxtLayer63 = New System.Windows.Forms.TextBox()
        Me.BtnLayerAdd62 = New System.Windows.Forms.Button()
        Me.BtnLayerCancel61 = New System.Windows.Forms.Button()
        Me.BtnLayerAdd64 = New System.Windows.Forms.Button()
        Me.TxtLayer61 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPivotMain.SuspendLayout()
        Me.PanelPivotSettings.SuspendLayout()
        Me.PanelStandardColumnsFront.SuspendLayout()
        Me.PanelStandardColumnsBack.SuspendLayout()
        Me.PanelStandardCategory.SuspendLayout()
        Me.PanelStandardLine1.SuspendLayout()
        Me.PanelStandardLine2.SuspendLayout()
        Me.PanelStandardLine3.SuspendLayout()
        Me.PanelStandardLine4.SuspendLayout()
        Me.PanelStandardLine5.SuspendLayout()
        Me.PanelStandardLine6.SuspendLayout()
        Me.PanelStandardLine.SuspendLayout()
        Me.PanelTornadoLabels.SuspendLayout()
        Me.PanelPivotLine1.SuspendLayout()
        Me.PanelPivotLine2.SuspendLayout()
        Me.PanelPivotLine3.SuspendLayout()
        Me.PanelPivotLine4.SuspendLayout()
        Me.PanelPivotLine5.SuspendLayout()
        Me.PanelPivotLine6.SuspendLayout()
        Me.PanelPivotColumnsFront.SuspendLayout()
        Me.PanelPivotColumnsBack.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelPivotLayer8.SuspendLayout()
        Me.PanelPivotLayer7.SuspendLayout()
        Me.PanelPivotLayer6.SuspendLayout()
        Me.PanelPivotLayer5.SuspendLayout()
        Me.PanelPivotLayer4.SuspendLayout()
        Me.PanelPivotLayer3.SuspendLayout()
        Me.PanelPivotLayer2.SuspendLayout()
        Me.PanelPivotLayer1.SuspendLayout()
        Me.PanelStandardLayer.SuspendLayout()
        Me.PanelStandardLayer8.SuspendLayout()
        Me.PanelStandardLayer7.SuspendLayout()
        Me.PanelStandardLayer4.SuspendLayout()
        Me.PanelStandardLayer1.SuspendLayout()
        Me.PanelStandardLayer3.SuspendLayout()
        Me.PanelStandardLayer5.SuspendLayout()
        Me.PanelStandardLayer2.SuspendLayout()
        Me.PanelStandardLayer6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BtnBack)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1456, 50)
        Me.Panel1.TabIndex = 24
        '
        'BtnBack
        '
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = My.Resources.Resources.TP_Back2
        Me.BtnBack.Location = New System.Drawing.Point(256, 12)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(34, 34)
        Me.BtnBack.TabIndex = 71
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SourceChange32
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(52, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(206, 34)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Change data source"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelPivotMain
        '
        Me.PanelPivotMain.BackColor = System.Drawing.Color.White
        Me.PanelPivotMain.Controls.Add(Me.CbxDataPivotName)
        Me.PanelPivotMain.Controls.Add(Me.Label1)
        Me.PanelPivotMain.Location = New System.Drawing.Point(354, 188)
        Me.PanelPivotMain.Name = "PanelPivotMain"
        Me.PanelPivotMain.Size = New System.Drawing.Size(250, 75)
        Me.PanelPivotMain.TabIndex = 25
        '
        'CbxDataPivotName
        '
        Me.CbxDataPivotName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName.FormattingEnabled = True
        Me.CbxDataPivotName.Location = New System.Drawing.Point(6, 34)
        Me.CbxDataPivotName.Name = "CbxDataPivotName"
        Me.CbxDataPivotName.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName.TabIndex = 202
        Me.CbxDataPivotName.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 15)
        Me.Label1.TabIndex = 204
        Me.Label1.Text = "Select pivot table:"
        '
        'CheckAxisPivot
        '
        Me.CheckAxisPivot.AutoSize = True
        Me.CheckAxisPivot.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAxisPivot.Location = New System.Drawing.Point(6, 73)
        Me.CheckAxisPivot.Name = "CheckAxisPivot"
        Me.CheckAxisPivot.Size = New System.Drawing.Size(107, 19)
        Me.CheckAxisPivot.TabIndex = 210
        Me.CheckAxisPivot.TabStop = False
        Me.CheckAxisPivot.Text = "Category labels"
        Me.CheckAxisPivot.UseVisualStyleBackColor = True
        '
        'CbxDataBackColumnName
        '
        Me.CbxDataBackColumnName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataBackColumnName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataBackColumnName.FormattingEnabled = True
        Me.CbxDataBackColumnName.Location = New System.Drawing.Point(6, 27)
        Me.CbxDataBackColumnName.Name = "CbxDataBackColumnName"
        Me.CbxDataBackColumnName.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataBackColumnName.TabIndex = 209
        Me.CbxDataBackColumnName.TabStop = False
        '
        'LblFrontColumnsPivot
        '
        Me.LblFrontColumnsPivot.AutoSize = True
        Me.LblFrontColumnsPivot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFrontColumnsPivot.Location = New System.Drawing.Point(3, 5)
        Me.LblFrontColumnsPivot.Name = "LblFrontColumnsPivot"
        Me.LblFrontColumnsPivot.Size = New System.Drawing.Size(87, 15)
        Me.LblFrontColumnsPivot.TabIndex = 208
        Me.LblFrontColumnsPivot.Text = "Front columns:"
        '
        'CheckGrandTotal
        '
        Me.CheckGrandTotal.AutoSize = True
        Me.CheckGrandTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckGrandTotal.Location = New System.Drawing.Point(6, 15)
        Me.CheckGrandTotal.Name = "CheckGrandTotal"
        Me.CheckGrandTotal.Size = New System.Drawing.Size(85, 19)
        Me.CheckGrandTotal.TabIndex = 207
        Me.CheckGrandTotal.TabStop = False
        Me.CheckGrandTotal.Text = "Grand total"
        Me.CheckGrandTotal.UseVisualStyleBackColor = True
        '
        'CheckSmartSort
        '
        Me.CheckSmartSort.AutoSize = True
        Me.CheckSmartSort.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckSmartSort.Location = New System.Drawing.Point(6, 44)
        Me.CheckSmartSort.Name = "CheckSmartSort"
        Me.CheckSmartSort.Size = New System.Drawing.Size(80, 19)
        Me.CheckSmartSort.TabIndex = 206
        Me.CheckSmartSort.TabStop = False
        Me.CheckSmartSort.Text = "Smart sort"
        Me.CheckSmartSort.UseVisualStyleBackColor = True
        '
        'CbxDataFrontColumnName
        '
        Me.CbxDataFrontColumnName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataFrontColumnName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataFrontColumnName.FormattingEnabled = True
        Me.CbxDataFrontColumnName.Location = New System.Drawing.Point(6, 28)
        Me.CbxDataFrontColumnName.Name = "CbxDataFrontColumnName"
        Me.CbxDataFrontColumnName.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataFrontColumnName.TabIndex = 203
        Me.CbxDataFrontColumnName.TabStop = False
        '
        'LblBackColumnsPivot
        '
        Me.LblBackColumnsPivot.AutoSize = True
        Me.LblBackColumnsPivot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBackColumnsPivot.Location = New System.Drawing.Point(3, 5)
        Me.LblBackColumnsPivot.Name = "LblBackColumnsPivot"
        Me.LblBackColumnsPivot.Size = New System.Drawing.Size(84, 15)
        Me.LblBackColumnsPivot.TabIndex = 205
        Me.LblBackColumnsPivot.Text = "Back columns:"
        '
        'PanelPivotSettings
        '
        Me.PanelPivotSettings.BackColor = System.Drawing.Color.White
        Me.PanelPivotSettings.Controls.Add(Me.CheckGrandTotal)
        Me.PanelPivotSettings.Controls.Add(Me.CheckAxisPivot)
        Me.PanelPivotSettings.Controls.Add(Me.CheckSmartSort)
        Me.PanelPivotSettings.Location = New System.Drawing.Point(45, 555)
        Me.PanelPivotSettings.Name = "PanelPivotSettings"
        Me.PanelPivotSettings.Size = New System.Drawing.Size(150, 120)
        Me.PanelPivotSettings.TabIndex = 211
        '
        'CbxDataPivotName6
        '
        Me.CbxDataPivotName6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName6.FormattingEnabled = True
        Me.CbxDataPivotName6.Location = New System.Drawing.Point(6, 24)
        Me.CbxDataPivotName6.Name = "CbxDataPivotName6"
        Me.CbxDataPivotName6.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName6.TabIndex = 270
        Me.CbxDataPivotName6.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 15)
        Me.Label23.TabIndex = 274
        Me.Label23.Text = "Line 6:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 15)
        Me.Label13.TabIndex = 264
        Me.Label13.Text = "Line 1:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 15)
        Me.Label22.TabIndex = 273
        Me.Label22.Text = "Line 5:"
        '
        'CbxDataPivotName5
        '
        Me.CbxDataPivotName5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName5.FormattingEnabled = True
        Me.CbxDataPivotName5.Location = New System.Drawing.Point(6, 25)
        Me.CbxDataPivotName5.Name = "CbxDataPivotName5"
        Me.CbxDataPivotName5.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName5.TabIndex = 269
        Me.CbxDataPivotName5.TabStop = False
        '
        'CbxDataPivotName1
        '
        Me.CbxDataPivotName1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName1.FormattingEnabled = True
        Me.CbxDataPivotName1.Location = New System.Drawing.Point(6, 24)
        Me.CbxDataPivotName1.Name = "CbxDataPivotName1"
        Me.CbxDataPivotName1.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName1.TabIndex = 262
        Me.CbxDataPivotName1.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 15)
        Me.Label21.TabIndex = 272
        Me.Label21.Text = "Line 4:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 263
        Me.Label15.Text = "Line 2:"
        '
        'CbxDataPivotName4
        '
        Me.CbxDataPivotName4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName4.FormattingEnabled = True
        Me.CbxDataPivotName4.Location = New System.Drawing.Point(6, 24)
        Me.CbxDataPivotName4.Name = "CbxDataPivotName4"
        Me.CbxDataPivotName4.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName4.TabIndex = 268
        Me.CbxDataPivotName4.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 15)
        Me.Label5.TabIndex = 271
        Me.Label5.Text = "Line 3:"
        '
        'CbxDataPivotName2
        '
        Me.CbxDataPivotName2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName2.FormattingEnabled = True
        Me.CbxDataPivotName2.Location = New System.Drawing.Point(6, 24)
        Me.CbxDataPivotName2.Name = "CbxDataPivotName2"
        Me.CbxDataPivotName2.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName2.TabIndex = 265
        Me.CbxDataPivotName2.TabStop = False
        '
        'CbxDataPivotName3
        '
        Me.CbxDataPivotName3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxDataPivotName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxDataPivotName3.FormattingEnabled = True
        Me.CbxDataPivotName3.Location = New System.Drawing.Point(6, 24)
        Me.CbxDataPivotName3.Name = "CbxDataPivotName3"
        Me.CbxDataPivotName3.Size = New System.Drawing.Size(210, 23)
        Me.CbxDataPivotName3.TabIndex = 267
        Me.CbxDataPivotName3.TabStop = False
        '
        'BtnLineNext
        '
        Me.BtnLineNext.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnLineNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineNext.Image = My.Resources.Resources.ArrowRight_16px
        Me.BtnLineNext.Location = New System.Drawing.Point(170, 6)
        Me.BtnLineNext.Name = "BtnLineNext"
        Me.BtnLineNext.Size = New System.Drawing.Size(25, 25)
        Me.BtnLineNext.TabIndex = 260
        Me.BtnLineNext.TabStop = False
        Me.BtnLineNext.UseVisualStyleBackColor = True
        '
        'BtnLinePrevious
        '
        Me.BtnLinePrevious.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnLinePrevious.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLinePrevious.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLinePrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLinePrevious.Image = My.Resources.Resources.ArrowLeft_16px
        Me.BtnLinePrevious.Location = New System.Drawing.Point(139, 6)
        Me.BtnLinePrevious.Name = "BtnLinePrevious"
        Me.BtnLinePrevious.Size = New System.Drawing.Size(25, 25)
        Me.BtnLinePrevious.TabIndex = 261
        Me.BtnLinePrevious.TabStop = False
        Me.BtnLinePrevious.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 15)
        Me.Label4.TabIndex = 214
        Me.Label4.Text = "Switch between lines:"
        '
        'PanelStandardColumnsFront
        '
        Me.PanelStandardColumnsFront.BackColor = System.Drawing.Color.White
        Me.PanelStandardColumnsFront.Controls.Add(Me.LblFrontColumnsStandard)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontCancel4)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontAdd1)
        Me.PanelStandardColumnsFront.Controls.Add(Me.TxtFront4)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontAdd3)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontAdd2)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontAdd4)
        Me.PanelStandardColumnsFront.Controls.Add(Me.TxtFront1)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontCancel1)
        Me.PanelStandardColumnsFront.Controls.Add(Me.TxtFront3)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontCancel2)
        Me.PanelStandardColumnsFront.Controls.Add(Me.TxtFront2)
        Me.PanelStandardColumnsFront.Controls.Add(Me.BtnFrontCancel3)
        Me.PanelStandardColumnsFront.Location = New System.Drawing.Point(614, 39)
        Me.PanelStandardColumnsFront.Name = "PanelStandardColumnsFront"
        Me.PanelStandardColumnsFront.Size = New System.Drawing.Size(236, 161)
        Me.PanelStandardColumnsFront.TabIndex = 262
        '
        'LblFrontColumnsStandard
        '
        Me.LblFrontColumnsStandard.AutoSize = True
        Me.LblFrontColumnsStandard.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFrontColumnsStandard.Location = New System.Drawing.Point(3, 8)
        Me.LblFrontColumnsStandard.Name = "LblFrontColumnsStandard"
        Me.LblFrontColumnsStandard.Size = New System.Drawing.Size(64, 15)
        Me.LblFrontColumnsStandard.TabIndex = 273
        Me.LblFrontColumnsStandard.Text = "Front data:"
        '
        'BtnFrontCancel4
        '
        Me.BtnFrontCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel4.Image = CType(resources.GetObject("BtnFrontCancel4.Image"), System.Drawing.Image)
        Me.BtnFrontCancel4.Location = New System.Drawing.Point(193, 123)
        Me.BtnFrontCancel4.Name = "BtnFrontCancel4"
        Me.BtnFrontCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel4.TabIndex = 269
        Me.BtnFrontCancel4.TabStop = False
        Me.BtnFrontCancel4.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd1
        '
        Me.BtnFrontAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd1.Image = CType(resources.GetObject("BtnFrontAdd1.Image"), System.Drawing.Image)
        Me.BtnFrontAdd1.Location = New System.Drawing.Point(162, 30)
        Me.BtnFrontAdd1.Name = "BtnFrontAdd1"
        Me.BtnFrontAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd1.TabIndex = 272
        Me.BtnFrontAdd1.TabStop = False
        Me.BtnFrontAdd1.UseVisualStyleBackColor = True
        '
        'TxtFront4
        '
        Me.TxtFront4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFront4.Location = New System.Drawing.Point(6, 123)
        Me.TxtFront4.Name = "TxtFront4"
        Me.TxtFront4.ReadOnly = True
        Me.TxtFront4.Size = New System.Drawing.Size(150, 23)
        Me.TxtFront4.TabIndex = 264
        Me.TxtFront4.TabStop = False
        '
        'BtnFrontAdd3
        '
        Me.BtnFrontAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd3.Image = CType(resources.GetObject("BtnFrontAdd3.Image"), System.Drawing.Image)
        Me.BtnFrontAdd3.Location = New System.Drawing.Point(162, 92)
        Me.BtnFrontAdd3.Name = "BtnFrontAdd3"
        Me.BtnFrontAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd3.TabIndex = 268
        Me.BtnFrontAdd3.TabStop = False
        Me.BtnFrontAdd3.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd2
        '
        Me.BtnFrontAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd2.Image = CType(resources.GetObject("BtnFrontAdd2.Image"), System.Drawing.Image)
        Me.BtnFrontAdd2.Location = New System.Drawing.Point(162, 61)
        Me.BtnFrontAdd2.Name = "BtnFrontAdd2"
        Me.BtnFrontAdd2.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd2.TabIndex = 266
        Me.BtnFrontAdd2.TabStop = False
        Me.BtnFrontAdd2.UseVisualStyleBackColor = True
        '
        'BtnFrontAdd4
        '
        Me.BtnFrontAdd4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontAdd4.Image = CType(resources.GetObject("BtnFrontAdd4.Image"), System.Drawing.Image)
        Me.BtnFrontAdd4.Location = New System.Drawing.Point(162, 123)
        Me.BtnFrontAdd4.Name = "BtnFrontAdd4"
        Me.BtnFrontAdd4.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontAdd4.TabIndex = 270
        Me.BtnFrontAdd4.TabStop = False
        Me.BtnFrontAdd4.UseVisualStyleBackColor = True
        '
        'TxtFront1
        '
        Me.TxtFront1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFront1.Location = New System.Drawing.Point(6, 30)
        Me.TxtFront1.Name = "TxtFront1"
        Me.TxtFront1.ReadOnly = True
        Me.TxtFront1.Size = New System.Drawing.Size(150, 23)
        Me.TxtFront1.TabIndex = 261
        Me.TxtFront1.TabStop = False
        '
        'BtnFrontCancel1
        '
        Me.BtnFrontCancel1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel1.Image = CType(resources.GetObject("BtnFrontCancel1.Image"), System.Drawing.Image)
        Me.BtnFrontCancel1.Location = New System.Drawing.Point(193, 30)
        Me.BtnFrontCancel1.Name = "BtnFrontCancel1"
        Me.BtnFrontCancel1.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel1.TabIndex = 271
        Me.BtnFrontCancel1.TabStop = False
        Me.BtnFrontCancel1.UseVisualStyleBackColor = True
        '
        'TxtFront3
        '
        Me.TxtFront3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFront3.Location = New System.Drawing.Point(6, 92)
        Me.TxtFront3.Name = "TxtFront3"
        Me.TxtFront3.ReadOnly = True
        Me.TxtFront3.Size = New System.Drawing.Size(150, 23)
        Me.TxtFront3.TabIndex = 263
        Me.TxtFront3.TabStop = False
        '
        'BtnFrontCancel2
        '
        Me.BtnFrontCancel2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel2.Image = CType(resources.GetObject("BtnFrontCancel2.Image"), System.Drawing.Image)
        Me.BtnFrontCancel2.Location = New System.Drawing.Point(193, 61)
        Me.BtnFrontCancel2.Name = "BtnFrontCancel2"
        Me.BtnFrontCancel2.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel2.TabIndex = 265
        Me.BtnFrontCancel2.TabStop = False
        Me.BtnFrontCancel2.UseVisualStyleBackColor = True
        '
        'TxtFront2
        '
        Me.TxtFront2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFront2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFront2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtFront2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtFront2.Location = New System.Drawing.Point(6, 61)
        Me.TxtFront2.Name = "TxtFront2"
        Me.TxtFront2.ReadOnly = True
        Me.TxtFront2.Size = New System.Drawing.Size(150, 23)
        Me.TxtFront2.TabIndex = 262
        Me.TxtFront2.TabStop = False
        '
        'BtnFrontCancel3
        '
        Me.BtnFrontCancel3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnFrontCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnFrontCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnFrontCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFrontCancel3.Image = CType(resources.GetObject("BtnFrontCancel3.Image"), System.Drawing.Image)
        Me.BtnFrontCancel3.Location = New System.Drawing.Point(193, 92)
        Me.BtnFrontCancel3.Name = "BtnFrontCancel3"
        Me.BtnFrontCancel3.Size = New System.Drawing.Size(23, 23)
        Me.BtnFrontCancel3.TabIndex = 267
        Me.BtnFrontCancel3.TabStop = False
        Me.BtnFrontCancel3.UseVisualStyleBackColor = True
        '
        'PanelStandardColumnsBack
        '
        Me.PanelStandardColumnsBack.BackColor = System.Drawing.Color.White
        Me.PanelStandardColumnsBack.Controls.Add(Me.LblBackColumnsStandard)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackCancel4)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackAdd1)
        Me.PanelStandardColumnsBack.Controls.Add(Me.TxtBack4)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackAdd3)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackAdd2)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackAdd4)
        Me.PanelStandardColumnsBack.Controls.Add(Me.TxtBack1)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackCancel1)
        Me.PanelStandardColumnsBack.Controls.Add(Me.TxtBack3)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackCancel2)
        Me.PanelStandardColumnsBack.Controls.Add(Me.TxtBack2)
        Me.PanelStandardColumnsBack.Controls.Add(Me.BtnBackCancel3)
        Me.PanelStandardColumnsBack.Location = New System.Drawing.Point(856, 39)
        Me.PanelStandardColumnsBack.Name = "PanelStandardColumnsBack"
        Me.PanelStandardColumnsBack.Size = New System.Drawing.Size(236, 161)
        Me.PanelStandardColumnsBack.TabIndex = 263
        '
        'LblBackColumnsStandard
        '
        Me.LblBackColumnsStandard.AutoSize = True
        Me.LblBackColumnsStandard.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblBackColumnsStandard.Location = New System.Drawing.Point(3, 8)
        Me.LblBackColumnsStandard.Name = "LblBackColumnsStandard"
        Me.LblBackColumnsStandard.Size = New System.Drawing.Size(61, 15)
        Me.LblBackColumnsStandard.TabIndex = 273
        Me.LblBackColumnsStandard.Text = "Back data:"
        '
        'BtnBackCancel4
        '
        Me.BtnBackCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackCancel4.Image = CType(resources.GetObject("BtnBackCancel4.Image"), System.Drawing.Image)
        Me.BtnBackCancel4.Location = New System.Drawing.Point(193, 123)
        Me.BtnBackCancel4.Name = "BtnBackCancel4"
        Me.BtnBackCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackCancel4.TabIndex = 269
        Me.BtnBackCancel4.TabStop = False
        Me.BtnBackCancel4.UseVisualStyleBackColor = True
        '
        'BtnBackAdd1
        '
        Me.BtnBackAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd1.Image = CType(resources.GetObject("BtnBackAdd1.Image"), System.Drawing.Image)
        Me.BtnBackAdd1.Location = New System.Drawing.Point(162, 30)
        Me.BtnBackAdd1.Name = "BtnBackAdd1"
        Me.BtnBackAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd1.TabIndex = 272
        Me.BtnBackAdd1.TabStop = False
        Me.BtnBackAdd1.UseVisualStyleBackColor = True
        '
        'TxtBack4
        '
        Me.TxtBack4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBack4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBack4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtBack4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBack4.Location = New System.Drawing.Point(6, 123)
        Me.TxtBack4.Name = "TxtBack4"
        Me.TxtBack4.ReadOnly = True
        Me.TxtBack4.Size = New System.Drawing.Size(150, 23)
        Me.TxtBack4.TabIndex = 264
        Me.TxtBack4.TabStop = False
        '
        'BtnBackAdd3
        '
        Me.BtnBackAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBackAdd3.Image = CType(resources.GetObject("BtnBackAdd3.Image"), System.Drawing.Image)
        Me.BtnBackAdd3.Location = New System.Drawing.Point(162, 92)
        Me.BtnBackAdd3.Name = "BtnBackAdd3"
        Me.BtnBackAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnBackAdd3.TabIndex = 268
        Me.BtnBackAdd3.TabStop = False
        Me.BtnBackAdd3.UseVisualStyleBackColor = True
        '
        'BtnBackAdd2
        '
        Me.BtnBackAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnBackAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnBackAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBackAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
