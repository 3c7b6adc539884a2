Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartGeneral))
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblSeries = New System.Windows.Forms.Label()
        Me.CbxSeries = New System.Windows.Forms.ComboBox()
        Me.LblPoint = New System.Windows.Forms.Label()
        Me.CbxPoint = New System.Windows.Forms.ComboBox()
        Me.LblSelectionDesc = New System.Windows.Forms.Label()
        Me.BtnHighlight = New System.Windows.Forms.Button()
        Me.BtnScenario1 = New System.Windows.Forms.Button()
        Me.BtnScenario2 = New System.Windows.Forms.Button()
        Me.BtnScenario3 = New System.Windows.Forms.Button()
        Me.BtnScenario4 = New System.Windows.Forms.Button()
        Me.LblOutliersDesc = New System.Windows.Forms.Label()
        Me.LblCutNeg = New System.Windows.Forms.Label()
        Me.LblOutliers = New System.Windows.Forms.Label()
        Me.LblCutPos = New System.Windows.Forms.Label()
        Me.BtnCutNeg = New System.Windows.Forms.Button()
        Me.BtnCutPos = New System.Windows.Forms.Button()
        Me.BtnColumnCumulative = New System.Windows.Forms.Button()
        Me.BtnAxis1 = New System.Windows.Forms.Button()
        Me.BtnAxis2 = New System.Windows.Forms.Button()
        Me.BtnAxis3 = New System.Windows.Forms.Button()
        Me.BtnAxis4 = New System.Windows.Forms.Button()
        Me.BtnGood = New System.Windows.Forms.Button()
        Me.BtnBad = New System.Windows.Forms.Button()
        Me.BtnNeutral = New System.Windows.Forms.Button()
        Me.BtnVar4 = New System.Windows.Forms.Button()
        Me.BtnVar3 = New System.Windows.Forms.Button()
        Me.BtnVar2 = New System.Windows.Forms.Button()
        Me.BtnVar1 = New System.Windows.Forms.Button()
        Me.BtnSum = New System.Windows.Forms.Button()
        Me.UpDownSum = New System.Windows.Forms.NumericUpDown()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.LblSelection = New System.Windows.Forms.Label()
        Me.LblHighlight = New System.Windows.Forms.Label()
        Me.LblFormat = New System.Windows.Forms.Label()
        Me.LblVarDesc = New System.Windows.Forms.Label()
        Me.GroupBoxVariance = New System.Windows.Forms.GroupBox()
        Me.GroupBoxScenario = New System.Windows.Forms.GroupBox()
        Me.GroupBoxAxis = New System.Windows.Forms.GroupBox()
        Me.LblVarSettings = New System.Windows.Forms.Label()
        Me.LblSumDesc = New System.Windows.Forms.Label()
        Me.LblSum = New System.Windows.Forms.Label()
        Me.LblCumulative = New System.Windows.Forms.Label()
        Me.LblWaterfall = New System.Windows.Forms.Label()
        Me.BtnHighlightMarker = New System.Windows.Forms.Button()
        Me.BtnHighlightPoint = New System.Windows.Forms.Button()
        Me.BtnMarkerShow = New System.Windows.Forms.Button()
        Me.BtnMarkerHide = New System.Windows.Forms.Button()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelHighlight = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelFormatting = New System.Windows.Forms.Panel()
        Me.PanelScen = New System.Windows.Forms.Panel()
        Me.PanelScenScen = New System.Windows.Forms.Panel()
        Me.PanelScenVar = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelMarkers = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelVariance = New System.Windows.Forms.Panel()
        Me.PanelOutliers = New System.Windows.Forms.Panel()
        Me.CbxCutNeg = New System.Windows.Forms.ComboBox()
        Me.CbxCutPos = New System.Windows.Forms.ComboBox()
        Me.PanelWaterfall = New System.Windows.Forms.Panel()
        Me.PanelBack = New System.Windows.Forms.Panel()
        Me.PanelStackedTopLine = New System.Windows.Forms.Panel()
        Me.BtnTopLineMarkerRightShow = New System.Windows.Forms.Button()
        Me.BtnTopLineMarkerRightHide = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BtnTopLineLabelShow = New System.Windows.Forms.Button()
        Me.BtnTopLineLabelHide = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnTopLineMarkerLeftShow = New System.Windows.Forms.Button()
        Me.BtnTopLineMarkerLeftHide = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BtnTopLineShow = New System.Windows.Forms.Button()
        Me.BtnTopLineHide = New System.Windows.Forms.Button()
        Me.PanelStackedTopLineTOP = New System.Windows.Forms.Panel()
        Me.PanelStackedLayerLabels = New System.Windows.Forms.Panel()
        Me.PanelStackedLayerLabelsUpDown = New System.Windows.Forms.Panel()
        Me.BtnLayerLabelUp = New System.Windows.Forms.Button()
        Me.BtnLayerLabelDown = New System.Windows.Forms.Button()
        Me.PanelStackedLayerLabelsLeftRight = New System.Windows.Forms.Panel()
        Me.BtnLayerLabelLeft = New System.Windows.Forms.Button()
        Me.BtnLayerLabelRight = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnLayerLabelShow = New System.Windows.Forms.Button()
        Me.BtnLayerLabelHide = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelStackedLayerLabelsTOP = New System.Windows.Forms.Panel()
        Me.PanelStackedFormatting = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnLayerFormat1 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat2 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat3 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat4 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat8 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat7 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat6 = New System.Windows.Forms.Button()
        Me.BtnLayerFormat5 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PanelStackedFormattingTOP = New System.Windows.Forms.Panel()
        Me.PanelWaterfallTOP = New System.Windows.Forms.Panel()
        Me.PanelOutliersTOP = New System.Windows.Forms.Panel()
        Me.PanelVarianceTOP = New System.Windows.Forms.Panel()
        Me.PanelMarkersTOP = New System.Windows.Forms.Panel()
        Me.PanelFormattingTOP = New System.Windows.Forms.Panel()
        Me.PanelHighlightTOP = New System.Windows.Forms.Panel()
        Me.PanelMainMulti = New System.Windows.Forms.Panel()
        Me.PanelTornado = New System.Windows.Forms.Panel()
        Me.CbxSeriesTornado = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelAreaVariance = New System.Windows.Forms.Panel()
        Me.CbxSeriesArea = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelStep = New System.Windows.Forms.Panel()
        Me.CbxSeriesStep = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelLine = New System.Windows.Forms.Panel()
        Me.CbxSeriesLine = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanelBar = New System.Windows.Forms.Panel()
        Me.CbxSeriesBar = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelColumn = New System.Windows.Forms.Panel()
        Me.CbxSeriesColumn = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CbxPointMulti = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVariance.SuspendLayout()
        Me.GroupBoxScenario.SuspendLayout()
        Me.GroupBoxAxis.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelHighlight.SuspendLayout()
        Me.PanelFormatting.SuspendLayout()
        Me.PanelScen.SuspendLayout()
        Me.PanelScenScen.SuspendLayout()
        Me.PanelScenVar.SuspendLayout()
        Me.PanelMarkers.SuspendLayout()
        Me.PanelVariance.SuspendLayout()
        Me.PanelOutliers.SuspendLayout()
        Me.PanelWaterfall.SuspendLayout()
        Me.PanelBack.SuspendLayout()
        Me.PanelStackedTopLine.SuspendLayout()
        Me.PanelStackedLayerLabels.SuspendLayout()
        Me.PanelStackedLayerLabelsUpDown.SuspendLayout()
        Me.PanelStackedLayerLabelsLeftRight.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PanelStackedFormatting.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelMainMulti.SuspendLayout()
        Me.PanelTornado.SuspendLayout()
        Me.PanelAreaVariance.SuspendLayout()
        Me.PanelStep.SuspendLayout()
        Me.PanelLine.SuspendLayout()
        Me.PanelBar.SuspendLayout()
        Me.PanelColumn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.BtnBack.TabIndex = 70
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ChartFormat_32px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox1.TabIndex = 69
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(52, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(206, 34)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Formatting settings"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSeries
        '
        Me.LblSeries.AutoSize = True
        Me.LblSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSeries.Location = New System.Drawing.Point(9, 54)
        Me.LblSeries.Name = "LblSeries"
        Me.LblSeries.Size = New System.Drawing.Size(40, 15)
        Me.LblSeries.TabIndex = 26
        Me.LblSeries.Text = "Series:"
        '
        'CbxSeries
        '
        Me.CbxSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeries.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeries.FormattingEnabled = True
        Me.CbxSeries.Location = New System.Drawing.Point(65, 49)
        Me.CbxSeries.Name = "CbxSeries"
        Me.CbxSeries.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeries.TabIndex = 0
        '
        'LblPoint
        '
        Me.LblPoint.AutoSize = True
        Me.LblPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblPoint.Location = New System.Drawing.Point(9, 83)
        Me.LblPoint.Name = "LblPoint"
        Me.LblPoint.Size = New System.Drawing.Size(38, 15)
        Me.LblPoint.TabIndex = 28
        Me.LblPoint.Text = "Point:"
        '
        'CbxPoint
        '
        Me.CbxPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxPoint.FormattingEnabled = True
        Me.CbxPoint.Location = New System.Drawing.Point(65, 78)
        Me.CbxPoint.Name = "CbxPoint"
        Me.CbxPoint.Size = New System.Drawing.Size(146, 23)
        Me.CbxPoint.TabIndex = 1
        '
        'LblSelectionDesc
        '
        Me.LblSelectionDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSelectionDesc.Location = New System.Drawing.Point(8, 27)
        Me.LblSelectionDesc.Name = "LblSelectionDesc"
        Me.LblSelectionDesc.Size = New System.Drawing.Size(201, 21)
        Me.LblSelectionDesc.TabIndex = 29
        Me.LblSelectionDesc.Text = "Which point do you want to edit?"
        '
        'BtnHighlight
        '
        Me.BtnHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnHighlight.Enabled = False
        Me.BtnHighlight.FlatAppearance.BorderSize = 0
        Me.BtnHighlight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHighlight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHighlight.Location = New System.Drawing.Point(197, 49)
        Me.BtnHighlight.Name = "BtnHighlight"
        Me.BtnHighlight.Size = New System.Drawing.Size(80, 25)
        Me.BtnHighlight.TabIndex = 2
        Me.BtnHighlight.Text = "Both"
        Me.BtnHighlight.UseVisualStyleBackColor = False
        '
        'BtnScenario1
        '
        Me.BtnScenario1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnScenario1.FlatAppearance.BorderSize = 0
        Me.BtnScenario1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnScenario1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnScenario1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnScenario1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnScenario1.ForeColor = System.Drawing.Color.White
        Me.BtnScenario1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnScenario1.Location = New System.Drawing.Point(9, 22)
        Me.BtnScenario1.Name = "BtnScenario1"
        Me.BtnScenario1.Size = New System.Drawing.Size(100, 26)
        Me.BtnScenario1.TabIndex = 7
        Me.BtnScenario1.Text = "Actual"
        Me.BtnScenario1.UseVisualStyleBackColor = False
        '
        'BtnScenario2
        '
        Me.BtnScenario2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnScenario2.FlatAppearance.BorderSize = 0
        Me.BtnScenario2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnScenario2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnScenario2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnScenario2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnScenario2.ForeColor = System.Drawing.Color.White
        Me.BtnScenario2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnScenario2.Location = New System.Drawing.Point(9, 53)
        Me.BtnScenario2.Name = "BtnScenario2"
        Me.BtnScenario2.Size = New System.Drawing.Size(100, 26)
        Me.BtnScenario2.TabIndex = 8
        Me.BtnScenario2.Text = "Past"
        Me.BtnScenario2.UseVisualStyleBackColor = False
        '
        'BtnScenario3
        '
        Me.BtnScenario3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnScenario3.FlatAppearance.BorderSize = 0
        Me.BtnScenario3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnScenario3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnScenario3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnScenario3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnScenario3.ForeColor = System.Drawing.Color.White
        Me.BtnScenario3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnScenario3.Location = New System.Drawing.Point(9, 84)
        Me.BtnScenario3.Name = "BtnScenario3"
        Me.BtnScenario3.Size = New System.Drawing.Size(100, 26)
        Me.BtnScenario3.TabIndex = 9
        Me.BtnScenario3.Text = "Forecast"
        Me.BtnScenario3.UseVisualStyleBackColor = False
        '
        'BtnScenario4
        '
        Me.BtnScenario4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnScenario4.FlatAppearance.BorderSize = 0
        Me.BtnScenario4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnScenario4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnScenario4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnScenario4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnScenario4.ForeColor = System.Drawing.Color.White
        Me.BtnScenario4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnScenario4.Location = New System.Drawing.Point(9, 115)
        Me.BtnScenario4.Name = "BtnScenario4"
        Me.BtnScenario4.Size = New System.Drawing.Size(100, 26)
        Me.BtnScenario4.TabIndex = 10
        Me.BtnScenario4.Text = "Budget"
        Me.BtnScenario4.UseVisualStyleBackColor = False
        '
        'LblOutliersDesc
        '
        Me.LblOutliersDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblOutliersDesc.Location = New System.Drawing.Point(8, 26)
        Me.LblOutliersDesc.Name = "LblOutliersDesc"
        Me.LblOutliersDesc.Size = New System.Drawing.Size(268, 57)
        Me.LblOutliersDesc.TabIndex = 74
        Me.LblOutliersDesc.Text = "Select a maximum value for positive variance and/or a minimum value for negative v" &
    "ariance. This setting applies to all points."
        '
        'LblCutNeg
        '
        Me.LblCutNeg.AutoSize = True
        Me.LblCutNeg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCutNeg.Location = New System.Drawing.Point(9, 123)
        Me.LblCutNeg.Name = "LblCutNeg"
        Me.LblCutNeg.Size = New System.Drawing.Size(104, 15)
        Me.LblCutNeg.TabIndex = 73
        Me.LblCutNeg.Text = "Negative variance:"
        '
        'LblOutliers
        '
        Me.LblOutliers.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblOutliers.ForeColor = System.Drawing.Color.Black
        Me.LblOutliers.Location = New System.Drawing.Point(2, 2)
        Me.LblOutliers.Name = "LblOutliers"
        Me.LblOutliers.Size = New System.Drawing.Size(163, 20)
        Me.LblOutliers.TabIndex = 33
        Me.LblOutliers.Text = "Outliers cut-off"
        '
        'LblCutPos
        '
        Me.LblCutPos.AutoSize = True
        Me.LblCutPos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCutPos.Location = New System.Drawing.Point(9, 94)
        Me.LblCutPos.Name = "LblCutPos"
        Me.LblCutPos.Size = New System.Drawing.Size(98, 15)
        Me.LblCutPos.TabIndex = 52
        Me.LblCutPos.Text = "Positive variance:"
        '
        'BtnCutNeg
        '
        Me.BtnCutNeg.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnCutNeg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnCutNeg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnCutNeg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCutNeg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCutNeg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.BtnCutNeg.Image = CType(resources.GetObject("BtnCutNeg.Image"), System.Drawing.Image)
        Me.BtnCutNeg.Location = New System.Drawing.Point(225, 118)
        Me.BtnCutNeg.Name = "BtnCutNeg"
        Me.BtnCutNeg.Size = New System.Drawing.Size(23, 23)
        Me.BtnCutNeg.TabIndex = 21
        Me.BtnCutNeg.UseVisualStyleBackColor = False
        '
        'BtnCutPos
        '
        Me.BtnCutPos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BtnCutPos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnCutPos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnCutPos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCutPos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCutPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.BtnCutPos.Image = CType(resources.GetObject("BtnCutPos.Image"), System.Drawing.Image)
        Me.BtnCutPos.Location = New System.Drawing.Point(225, 89)
        Me.BtnCutPos.Name = "BtnCutPos"
        Me.BtnCutPos.Size = New System.Drawing.Size(23, 23)
        Me.BtnCutPos.TabIndex = 19
        Me.BtnCutPos.UseVisualStyleBackColor = False
        '
        'BtnColumnCumulative
        '
        Me.BtnColumnCumulative.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnColumnCumulative.FlatAppearance.BorderSize = 0
        Me.BtnColumnCumulative.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnColumnCumulative.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnColumnCumulative.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnColumnCumulative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnColumnCumulative.ForeColor = System.Drawing.Color.White
        Me.BtnColumnCumulative.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnColumnCumulative.Location = New System.Drawing.Point(25, 48)
        Me.BtnColumnCumulative.Name = "BtnColumnCumulative"
        Me.BtnColumnCumulative.Size = New System.Drawing.Size(125, 25)
        Me.BtnColumnCumulative.TabIndex = 22
        Me.BtnColumnCumulative.Text = "Make cumulative"
        Me.BtnColumnCumulative.UseVisualStyleBackColor = False
        '
        'BtnAxis1
        '
        Me.BtnAxis1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnAxis1.FlatAppearance.BorderSize = 0
        Me.BtnAxis1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnAxis1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnAxis1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxis1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnAxis1.ForeColor = System.Drawing.Color.White
        Me.BtnAxis1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAxis1.Location = New System.Drawing.Point(12, 22)
        Me.BtnAxis1.Name = "BtnAxis1"
        Me.BtnAxis1.Size = New System.Drawing.Size(100, 26)
        Me.BtnAxis1.TabIndex = 11
        Me.BtnAxis1.Text = "Actual"
        Me.BtnAxis1.UseVisualStyleBackColor = False
        '
        'BtnAxis2
        '
        Me.BtnAxis2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnAxis2.FlatAppearance.BorderSize = 0
        Me.BtnAxis2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnAxis2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnAxis2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxis2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnAxis2.ForeColor = System.Drawing.Color.White
        Me.BtnAxis2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAxis2.Location = New System.Drawing.Point(12, 53)
        Me.BtnAxis2.Name = "BtnAxis2"
        Me.BtnAxis2.Size = New System.Drawing.Size(100, 26)
        Me.BtnAxis2.TabIndex = 12
        Me.BtnAxis2.Text = "Past"
        Me.BtnAxis2.UseVisualStyleBackColor = False
        '
        'BtnAxis3
        '
        Me.BtnAxis3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnAxis3.FlatAppearance.BorderSize = 0
        Me.BtnAxis3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnAxis3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnAxis3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxis3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnAxis3.ForeColor = System.Drawing.Color.White
        Me.BtnAxis3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAxis3.Location = New System.Drawing.Point(12, 84)
        Me.BtnAxis3.Name = "BtnAxis3"
        Me.BtnAxis3.Size = New System.Drawing.Size(100, 26)
        Me.BtnAxis3.TabIndex = 13
        Me.BtnAxis3.Text = "Forecast"
        Me.BtnAxis3.UseVisualStyleBackColor = False
        '
        'BtnAxis4
        '
        Me.BtnAxis4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnAxis4.FlatAppearance.BorderSize = 0
        Me.BtnAxis4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnAxis4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnAxis4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAxis4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnAxis4.ForeColor = System.Drawing.Color.White
        Me.BtnAxis4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAxis4.Location = New System.Drawing.Point(12, 115)
        Me.BtnAxis4.Name = "BtnAxis4"
        Me.BtnAxis4.Size = New System.Drawing.Size(100, 26)
        Me.BtnAxis4.TabIndex = 14
        Me.BtnAxis4.Text = "Budget"
        Me.BtnAxis4.UseVisualStyleBackColor = False
        '
        'BtnGood
        '
        Me.BtnGood.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnGood.FlatAppearance.BorderSize = 0
        Me.BtnGood.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnGood.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnGood.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGood.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnGood.ForeColor = System.Drawing.Color.White
        Me.BtnGood.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGood.Location = New System.Drawing.Point(25, 46)
        Me.BtnGood.Name = "BtnGood"
        Me.BtnGood.Size = New System.Drawing.Size(80, 25)
        Me.BtnGood.TabIndex = 15
        Me.BtnGood.Text = "Good"
        Me.BtnGood.UseVisualStyleBackColor = False
        '
        'BtnBad
        '
        Me.BtnBad.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnBad.FlatAppearance.BorderSize = 0
        Me.BtnBad.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnBad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnBad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBad.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBad.ForeColor = System.Drawing.Color.White
        Me.BtnBad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBad.Location = New System.Drawing.Point(111, 46)
        Me.BtnBad.Name = "BtnBad"
        Me.BtnBad.Size = New System.Drawing.Size(80, 25)
        Me.BtnBad.TabIndex = 16
        Me.BtnBad.Text = "Bad"
        Me.BtnBad.UseVisualStyleBackColor = False
        '
        'BtnNeutral
        '
        Me.BtnNeutral.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnNeutral.FlatAppearance.BorderSize = 0
        Me.BtnNeutral.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnNeutral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnNeutral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNeutral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnNeutral.ForeColor = System.Drawing.Color.White
        Me.BtnNeutral.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNeutral.Location = New System.Drawing.Point(197, 46)
        Me.BtnNeutral.Name = "BtnNeutral"
        Me.BtnNeutral.Size = New System.Drawing.Size(80, 25)
        Me.BtnNeutral.TabIndex = 17
        Me.BtnNeutral.Text = "Neutral"
        Me.BtnNeutral.UseVisualStyleBackColor = False
        '
        'BtnVar4
        '
        Me.BtnVar4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnVar4.FlatAppearance.BorderSize = 0
        Me.BtnVar4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnVar4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnVar4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVar4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVar4.ForeColor = System.Drawing.Color.White
        Me.BtnVar4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVar4.Location = New System.Drawing.Point(9, 115)
        Me.BtnVar4.Name = "BtnVar4"
        Me.BtnVar4.Size = New System.Drawing.Size(100, 26)
        Me.BtnVar4.TabIndex = 6
        Me.BtnVar4.Text = "Budget"
        Me.BtnVar4.UseVisualStyleBackColor = False
        '
        'BtnVar3
        '
        Me.BtnVar3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnVar3.FlatAppearance.BorderSize = 0
        Me.BtnVar3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnVar3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnVar3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVar3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVar3.ForeColor = System.Drawing.Color.White
        Me.BtnVar3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVar3.Location = New System.Drawing.Point(9, 84)
        Me.BtnVar3.Name = "BtnVar3"
        Me.BtnVar3.Size = New System.Drawing.Size(100, 26)
        Me.BtnVar3.TabIndex = 5
        Me.BtnVar3.Text = "Forecast"
        Me.BtnVar3.UseVisualStyleBackColor = False
        '
        'BtnVar2
        '
        Me.BtnVar2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnVar2.FlatAppearance.BorderSize = 0
        Me.BtnVar2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnVar2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnVar2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVar2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVar2.ForeColor = System.Drawing.Color.White
        Me.BtnVar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVar2.Location = New System.Drawing.Point(9, 53)
        Me.BtnVar2.Name = "BtnVar2"
        Me.BtnVar2.Size = New System.Drawing.Size(100, 26)
        Me.BtnVar2.TabIndex = 4
        Me.BtnVar2.Text = "Past"
        Me.BtnVar2.UseVisualStyleBackColor = False
        '
        'BtnVar1
        '
        Me.BtnVar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnVar1.FlatAppearance.BorderSize = 0
        Me.BtnVar1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnVar1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnVar1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVar1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnVar1.ForeColor = System.Drawing.Color.White
        Me.BtnVar1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVar1.Location = New System.Drawing.Point(9, 22)
        Me.BtnVar1.Name = "BtnVar1"
        Me.BtnVar1.Size = New System.Drawing.Size(100, 26)
        Me.BtnVar1.TabIndex = 3
        Me.BtnVar1.Text = "Actual"
        Me.BtnVar1.UseVisualStyleBackColor = False
        '
        'BtnSum
        '
        Me.BtnSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnSum.FlatAppearance.BorderSize = 0
        Me.BtnSum.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnSum.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnSum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSum.ForeColor = System.Drawing.Color.White
        Me.BtnSum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSum.Location = New System.Drawing.Point(25, 153)
        Me.BtnSum.Name = "BtnSum"
        Me.BtnSum.Size = New System.Drawing.Size(100, 25)
        Me.BtnSum.TabIndex = 24
        Me.BtnSum.Text = "Sum-up"
        Me.BtnSum.UseVisualStyleBackColor = False
        '
        'UpDownSum
        '
        Me.UpDownSum.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpDownSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UpDownSum.Location = New System.Drawing.Point(215, 120)
        Me.UpDownSum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownSum.Name = "UpDownSum"
        Me.UpDownSum.Size = New System.Drawing.Size(49, 25)
        Me.UpDownSum.TabIndex = 23
        Me.UpDownSum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnDel.FlatAppearance.BorderSize = 0
        Me.BtnDel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnDel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnDel.ForeColor = System.Drawing.Color.White
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(131, 153)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(100, 25)
        Me.BtnDel.TabIndex = 25
        Me.BtnDel.Text = "Remove sum"
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'LblSelection
        '
        Me.LblSelection.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSelection.ForeColor = System.Drawing.Color.Black
        Me.LblSelection.Location = New System.Drawing.Point(2, 2)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(226, 21)
        Me.LblSelection.TabIndex = 33
        Me.LblSelection.Text = "Series and point selection"
        '
        'LblHighlight
        '
        Me.LblHighlight.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblHighlight.ForeColor = System.Drawing.Color.Black
        Me.LblHighlight.Location = New System.Drawing.Point(2, 2)
        Me.LblHighlight.Name = "LblHighlight"
        Me.LblHighlight.Size = New System.Drawing.Size(163, 20)
        Me.LblHighlight.TabIndex = 33
        Me.LblHighlight.Text = "Highlighting"
        '
        'LblFormat
        '
        Me.LblFormat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFormat.ForeColor = System.Drawing.Color.Black
        Me.LblFormat.Location = New System.Drawing.Point(2, 2)
        Me.LblFormat.Name = "LblFormat"
        Me.LblFormat.Size = New System.Drawing.Size(163, 24)
        Me.LblFormat.TabIndex = 33
        Me.LblFormat.Text = "Formatting"
        '
        'LblVarDesc
        '
        Me.LblVarDesc.AutoSize = True
        Me.LblVarDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVarDesc.Location = New System.Drawing.Point(9, 24)
        Me.LblVarDesc.Name = "LblVarDesc"
        Me.LblVarDesc.Size = New System.Drawing.Size(108, 15)
        Me.LblVarDesc.TabIndex = 74
        Me.LblVarDesc.Text = "Increase in value is:"
        '
        'GroupBoxVariance
        '
        Me.GroupBoxVariance.Controls.Add(Me.BtnVar1)
        Me.GroupBoxVariance.Controls.Add(Me.BtnVar2)
        Me.GroupBoxVariance.Controls.Add(Me.BtnVar3)
        Me.GroupBoxVariance.Controls.Add(Me.BtnVar4)
        Me.GroupBoxVariance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxVariance.Location = New System.Drawing.Point(18, 5)
        Me.GroupBoxVariance.Name = "GroupBoxVariance"
        Me.GroupBoxVariance.Size = New System.Drawing.Size(120, 150)
        Me.GroupBoxVariance.TabIndex = 80
        Me.GroupBoxVariance.TabStop = False
        Me.GroupBoxVariance.Text = "Variance"
        '
        'GroupBoxScenario
        '
        Me.GroupBoxScenario.Controls.Add(Me.BtnScenario1)
        Me.GroupBoxScenario.Controls.Add(Me.BtnScenario2)
        Me.GroupBoxScenario.Controls.Add(Me.BtnScenario3)
        Me.GroupBoxScenario.Controls.Add(Me.BtnScenario4)
        Me.GroupBoxScenario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxScenario.Location = New System.Drawing.Point(18, 5)
        Me.GroupBoxScenario.Name = "GroupBoxScenario"
        Me.GroupBoxScenario.Size = New System.Drawing.Size(120, 150)
        Me.GroupBoxScenario.TabIndex = 81
        Me.GroupBoxScenario.TabStop = False
        Me.GroupBoxScenario.Text = "Scenario"
        '
        'GroupBoxAxis
        '
        Me.GroupBoxAxis.Controls.Add(Me.BtnAxis1)
        Me.GroupBoxAxis.Controls.Add(Me.BtnAxis2)
        Me.GroupBoxAxis.Controls.Add(Me.BtnAxis3)
        Me.GroupBoxAxis.Controls.Add(Me.BtnAxis4)
        Me.GroupBoxAxis.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxAxis.Location = New System.Drawing.Point(20, 269)
        Me.GroupBoxAxis.Name = "GroupBoxAxis"
        Me.GroupBoxAxis.Size = New System.Drawing.Size(120, 150)
        Me.GroupBoxAxis.TabIndex = 82
        Me.GroupBoxAxis.TabStop = False
        Me.GroupBoxAxis.Text = "Semantic axis"
        '
        'LblVarSettings
        '
        Me.LblVarSettings.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVarSettings.ForeColor = System.Drawing.Color.Black
        Me.LblVarSettings.Location = New System.Drawing.Point(2, 2)
        Me.LblVarSettings.Name = "LblVarSettings"
        Me.LblVarSettings.Size = New System.Drawing.Size(163, 20)
        Me.LblVarSettings.TabIndex = 33
        Me.LblVarSettings.Text = "Variance settings"
        '
        'LblSumDesc
        '
        Me.LblSumDesc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSumDesc.Location = New System.Drawing.Point(8, 124)
        Me.LblSumDesc.Name = "LblSumDesc"
        Me.LblSumDesc.Size = New System.Drawing.Size(201, 22)
        Me.LblSumDesc.TabIndex = 76
        Me.LblSumDesc.Text = "Number of previous points to sum:"
        '
        'LblSum
        '
        Me.LblSum.AutoSize = True
        Me.LblSum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSum.Location = New System.Drawing.Point(9, 97)
        Me.LblSum.Name = "LblSum"
        Me.LblSum.Size = New System.Drawing.Size(246, 15)
        Me.LblSum.TabIndex = 75
        Me.LblSum.Text = "Sum selected number of previous data points"
        '
        'LblCumulative
        '
        Me.LblCumulative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCumulative.ForeColor = System.Drawing.Color.Black
        Me.LblCumulative.Location = New System.Drawing.Point(8, 26)
        Me.LblCumulative.Name = "LblCumulative"
        Me.LblCumulative.Size = New System.Drawing.Size(220, 18)
        Me.LblCumulative.TabIndex = 74
        Me.LblCumulative.Text = "Set selected point as cumulative:"
        '
        'LblWaterfall
        '
        Me.LblWaterfall.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblWaterfall.ForeColor = System.Drawing.Color.Black
        Me.LblWaterfall.Location = New System.Drawing.Point(2, 2)
        Me.LblWaterfall.Name = "LblWaterfall"
        Me.LblWaterfall.Size = New System.Drawing.Size(163, 21)
        Me.LblWaterfall.TabIndex = 33
        Me.LblWaterfall.Text = "Waterfall settings"
        '
        'BtnHighlightMarker
        '
        Me.BtnHighlightMarker.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BtnHighlightMarker.Enabled = False
        Me.BtnHighlightMarker.FlatAppearance.BorderSize = 0
        Me.BtnHighlightMarker.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlightMarker.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlightMarker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlightMarker.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlightMarker.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHighlightMarker.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHighlightMarker.Location = New System.Drawing.Point(111, 49)
        Me.BtnHighlightMarker.Name = "BtnHighlightMarker"
        Me.BtnHighlightMarker.Size = New System.Drawing.Size(80, 25)
        Me.BtnHighlightMarker.TabIndex = 87
        Me.BtnHighlightMarker.Text = "Marker"
        Me.BtnHighlightMarker.UseVisualStyleBackColor = False
        '
        'BtnHighlightPoint
        '
        Me.BtnHighlightPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnHighlightPoint.FlatAppearance.BorderSize = 0
        Me.BtnHighlightPoint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnHighlightPoint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnHighlightPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHighlightPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnHighlightPoint.ForeColor = System.Drawing.Color.White
        Me.BtnHighlightPoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHighlightPoint.Location = New System.Drawing.Point(25, 49)
        Me.BtnHighlightPoint.Name = "BtnHighlightPoint"
        Me.BtnHighlightPoint.Size = New System.Drawing.Size(80, 25)
        Me.BtnHighlightPoint.TabIndex = 86
        Me.BtnHighlightPoint.Text = "Point"
        Me.BtnHighlightPoint.UseVisualStyleBackColor = False
        '
        'BtnMarkerShow
        '
        Me.BtnMarkerShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnMarkerShow.FlatAppearance.BorderSize = 0
        Me.BtnMarkerShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnMarkerShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnMarkerShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMarkerShow.ForeColor = System.Drawing.Color.White
        Me.BtnMarkerShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMarkerShow.Location = New System.Drawing.Point(25, 26)
        Me.BtnMarkerShow.Name = "BtnMarkerShow"
        Me.BtnMarkerShow.Size = New System.Drawing.Size(120, 25)
        Me.BtnMarkerShow.TabIndex = 86
        Me.BtnMarkerShow.Text = "Show markers"
        Me.BtnMarkerShow.UseVisualStyleBackColor = False
        '
        'BtnMarkerHide
        '
        Me.BtnMarkerHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnMarkerHide.FlatAppearance.BorderSize = 0
        Me.BtnMarkerHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnMarkerHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnMarkerHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarkerHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnMarkerHide.ForeColor = System.Drawing.Color.White
        Me.BtnMarkerHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMarkerHide.Location = New System.Drawing.Point(151, 26)
        Me.BtnMarkerHide.Name = "BtnMarkerHide"
        Me.BtnMarkerHide.Size = New System.Drawing.Size(120, 25)
        Me.BtnMarkerHide.TabIndex = 87
        Me.BtnMarkerHide.Text = "Hide markers"
        Me.BtnMarkerHide.UseVisualStyleBackColor = False
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.LblSelection)
        Me.PanelMain.Controls.Add(Me.LblSelectionDesc)
        Me.PanelMain.Controls.Add(Me.LblPoint)
        Me.PanelMain.Controls.Add(Me.CbxPoint)
        Me.PanelMain.Controls.Add(Me.LblSeries)
        Me.PanelMain.Controls.Add(Me.CbxSeries)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.Location = New System.Drawing.Point(0, 307)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelMain.Size = New System.Drawing.Size(300, 115)
        Me.PanelMain.TabIndex = 88
        '
        'PanelHighlight
        '
        Me.PanelHighlight.BackColor = System.Drawing.Color.White
        Me.PanelHighlight.Controls.Add(Me.LblHighlight)
        Me.PanelHighlight.Controls.Add(Me.Label1)
        Me.PanelHighlight.Controls.Add(Me.BtnHighlightPoint)
        Me.PanelHighlight.Controls.Add(Me.BtnHighlightMarker)
        Me.PanelHighlight.Controls.Add(Me.BtnHighlight)
        Me.PanelHighlight.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHighlight.Location = New System.Drawing.Point(0, 432)
        Me.PanelHighlight.Name = "PanelHighlight"
        Me.PanelHighlight.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelHighlight.Size = New System.Drawing.Size(300, 87)
        Me.PanelHighlight.TabIndex = 89
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 19)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Click a button to highlight a specific chart element:"
        '
        'PanelFormatting
        '
        Me.PanelFormatting.BackColor = System.Drawing.Color.White
        Me.PanelFormatting.Controls.Add(Me.PanelScen)
        Me.PanelFormatting.Controls.Add(Me.GroupBoxAxis)
        Me.PanelFormatting.Controls.Add(Me.Label3)
        Me.PanelFormatting.Controls.Add(Me.Label2)
        Me.PanelFormatting.Controls.Add(Me.LblFormat)
        Me.PanelFormatting.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormatting.Location = New System.Drawing.Point(0, 529)
        Me.PanelFormatting.Name = "PanelFormatting"
        Me.PanelFormatting.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelFormatting.Size = New System.Drawing.Size(300, 429)
        Me.PanelFormatting.TabIndex = 90
        '
        'PanelScen
        '
        Me.PanelScen.Controls.Add(Me.PanelScenScen)
        Me.PanelScen.Controls.Add(Me.PanelScenVar)
        Me.PanelScen.Location = New System.Drawing.Point(2, 63)
        Me.PanelScen.Name = "PanelScen"
        Me.PanelScen.Size = New System.Drawing.Size(296, 158)
        Me.PanelScen.TabIndex = 91
        '
        'PanelScenScen
        '
        Me.PanelScenScen.Controls.Add(Me.GroupBoxScenario)
        Me.PanelScenScen.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelScenScen.Location = New System.Drawing.Point(148, 0)
        Me.PanelScenScen.Name = "PanelScenScen"
        Me.PanelScenScen.Size = New System.Drawing.Size(148, 158)
        Me.PanelScenScen.TabIndex = 1
        '
        'PanelScenVar
        '
        Me.PanelScenVar.Controls.Add(Me.GroupBoxVariance)
        Me.PanelScenVar.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelScenVar.Location = New System.Drawing.Point(0, 0)
        Me.PanelScenVar.Name = "PanelScenVar"
        Me.PanelScenVar.Size = New System.Drawing.Size(148, 158)
        Me.PanelScenVar.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 37)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Format selected point's semantic axis according to the predefined scenario settin" &
    "gs:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 36)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Format selected point according to the predefined style and scenario settings:"
        '
        'PanelMarkers
        '
        Me.PanelMarkers.BackColor = System.Drawing.Color.White
        Me.PanelMarkers.Controls.Add(Me.Label5)
        Me.PanelMarkers.Controls.Add(Me.BtnMarkerShow)
        Me.PanelMarkers.Controls.Add(Me.BtnMarkerHide)
        Me.PanelMarkers.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMarkers.Location = New System.Drawing.Point(0, 968)
        Me.PanelMarkers.Name = "PanelMarkers"
        Me.PanelMarkers.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelMarkers.Size = New System.Drawing.Size(300, 60)
        Me.PanelMarkers.TabIndex = 91
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(226, 21)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Markers visibility"
        '
        'PanelVariance
        '
        Me.PanelVariance.BackColor = System.Drawing.Color.White
        Me.PanelVariance.Controls.Add(Me.LblVarSettings)
        Me.PanelVariance.Controls.Add(Me.BtnBad)
        Me.PanelVariance.Controls.Add(Me.LblVarDesc)
        Me.PanelVariance.Controls.Add(Me.BtnGood)
        Me.PanelVariance.Controls.Add(Me.BtnNeutral)
        Me.PanelVariance.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVariance.Location = New System.Drawing.Point(0, 1038)
        Me.PanelVariance.Name = "PanelVariance"
        Me.PanelVariance.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelVariance.Size = New System.Drawing.Size(300, 80)
        Me.PanelVariance.TabIndex = 92
        '
        'PanelOutliers
        '
        Me.PanelOutliers.BackColor = System.Drawing.Color.White
        Me.PanelOutliers.Controls.Add(Me.CbxCutNeg)
        Me.PanelOutliers.Controls.Add(Me.CbxCutPos)
        Me.PanelOutliers.Controls.Add(Me.LblOutliersDesc)
        Me.PanelOutliers.Controls.Add(Me.LblCutNeg)
        Me.PanelOutliers.Controls.Add(Me.LblOutliers)
        Me.PanelOutliers.Controls.Add(Me.LblCutPos)
        Me.PanelOutliers.Controls.Add(Me.BtnCutNeg)
        Me.PanelOutliers.Controls.Add(Me.BtnCutPos)
        Me.PanelOutliers.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOutliers.Location = New System.Drawing.Point(0, 1128)
        Me.PanelOutliers.Name = "PanelOutliers"
        Me.PanelOutliers.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelOutliers.Size = New System.Drawing.Size(300, 155)
        Me.PanelOutliers.TabIndex = 93
        '
        'CbxCutNeg
        '
        Me.CbxCutNeg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCutNeg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxCutNeg.FormattingEnabled = True
        Me.CbxCutNeg.Location = New System.Drawing.Point(120, 118)
        Me.CbxCutNeg.Name = "CbxCutNeg"
        Me.CbxCutNeg.Size = New System.Drawing.Size(99, 23)
        Me.CbxCutNeg.TabIndex = 76
        '
        'CbxCutPos
        '
        Me.CbxCutPos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxCutPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxCutPos.FormattingEnabled = True
        Me.CbxCutPos.Location = New System.Drawing.Point(120, 89)
        Me.CbxCutPos.Name = "CbxCutPos"
        Me.CbxCutPos.Size = New System.Drawing.Size(99, 23)
        Me.CbxCutPos.TabIndex = 75
        '
        'PanelWaterfall
        '
        Me.PanelWaterfall.BackColor = System.Drawing.Color.White
        Me.PanelWaterfall.Controls.Add(Me.LblWaterfall)
        Me.PanelWaterfall.Controls.Add(Me.LblSumDesc)
        Me.PanelWaterfall.Controls.Add(Me.LblCumulative)
        Me.PanelWaterfall.Controls.Add(Me.LblSum)
        Me.PanelWaterfall.Controls.Add(Me.BtnDel)
        Me.PanelWaterfall.Controls.Add(Me.UpDownSum)
        Me.PanelWaterfall.Controls.Add(Me.BtnColumnCumulative)
        Me.PanelWaterfall.Controls.Add(Me.BtnSum)
        Me.PanelWaterfall.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelWaterfall.Location = New System.Drawing.Point(0, 1293)
        Me.PanelWaterfall.Name = "PanelWaterfall"
        Me.PanelWaterfall.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelWaterfall.Size = New System.Drawing.Size(300, 186)
        Me.PanelWaterfall.TabIndex = 94
        '
        'PanelBack
        '
        Me.PanelBack.Controls.Add(Me.PanelStackedTopLine)
        Me.PanelBack.Controls.Add(Me.PanelStackedTopLineTOP)
        Me.PanelBack.Controls.Add(Me.PanelStackedLayerLabels)
        Me.PanelBack.Controls.Add(Me.PanelStackedLayerLabelsTOP)
        Me.PanelBack.Controls.Add(Me.PanelStackedFormatting)
        Me.PanelBack.Controls.Add(Me.PanelStackedFormattingTOP)
        Me.PanelBack.Controls.Add(Me.PanelWaterfall)
        Me.PanelBack.Controls.Add(Me.PanelWaterfallTOP)
        Me.PanelBack.Controls.Add(Me.PanelOutliers)
        Me.PanelBack.Controls.Add(Me.PanelOutliersTOP)
        Me.PanelBack.Controls.Add(Me.PanelVariance)
        Me.PanelBack.Controls.Add(Me.PanelVarianceTOP)
        Me.PanelBack.Controls.Add(Me.PanelMarkers)
        Me.PanelBack.Controls.Add(Me.PanelMarkersTOP)
        Me.PanelBack.Controls.Add(Me.PanelFormatting)
        Me.PanelBack.Controls.Add(Me.PanelFormattingTOP)
        Me.PanelBack.Controls.Add(Me.PanelHighlight)
        Me.PanelBack.Controls.Add(Me.PanelHighlightTOP)
        Me.PanelBack.Controls.Add(Me.PanelMain)
        Me.PanelBack.Controls.Add(Me.PanelMainMulti)
        Me.PanelBack.Location = New System.Drawing.Point(12, 62)
        Me.PanelBack.Name = "PanelBack"
        Me.PanelBack.Size = New System.Drawing.Size(300, 1386)
        Me.PanelBack.TabIndex = 95
        '
        'PanelStackedTopLine
        '
        Me.PanelStackedTopLine.BackColor = System.Drawing.Color.White
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineMarkerRightShow)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineMarkerRightHide)
        Me.PanelStackedTopLine.Controls.Add(Me.Label20)
        Me.PanelStackedTopLine.Controls.Add(Me.Label24)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineHide)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineLabelShow)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineShow)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineLabelHide)
        Me.PanelStackedTopLine.Controls.Add(Me.Label22)
        Me.PanelStackedTopLine.Controls.Add(Me.Label23)
        Me.PanelStackedTopLine.Controls.Add(Me.Label21)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineMarkerLeftShow)
        Me.PanelStackedTopLine.Controls.Add(Me.BtnTopLineMarkerLeftHide)
        Me.PanelStackedTopLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedTopLine.Location = New System.Drawing.Point(0, 2042)
        Me.PanelStackedTopLine.Name = "PanelStackedTopLine"
        Me.PanelStackedTopLine.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelStackedTopLine.Size = New System.Drawing.Size(300, 238)
        Me.PanelStackedTopLine.TabIndex = 106
        '
        'BtnTopLineMarkerRightShow
        '
        Me.BtnTopLineMarkerRightShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineMarkerRightShow.FlatAppearance.BorderSize = 0
        Me.BtnTopLineMarkerRightShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineMarkerRightShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineMarkerRightShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineMarkerRightShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineMarkerRightShow.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineMarkerRightShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineMarkerRightShow.Location = New System.Drawing.Point(25, 153)
        Me.BtnTopLineMarkerRightShow.Name = "BtnTopLineMarkerRightShow"
        Me.BtnTopLineMarkerRightShow.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineMarkerRightShow.TabIndex = 99
        Me.BtnTopLineMarkerRightShow.Text = "Show"
        Me.BtnTopLineMarkerRightShow.UseVisualStyleBackColor = False
        '
        'BtnTopLineMarkerRightHide
        '
        Me.BtnTopLineMarkerRightHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineMarkerRightHide.FlatAppearance.BorderSize = 0
        Me.BtnTopLineMarkerRightHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineMarkerRightHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineMarkerRightHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineMarkerRightHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineMarkerRightHide.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineMarkerRightHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineMarkerRightHide.Location = New System.Drawing.Point(115, 153)
        Me.BtnTopLineMarkerRightHide.Name = "BtnTopLineMarkerRightHide"
        Me.BtnTopLineMarkerRightHide.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineMarkerRightHide.TabIndex = 100
        Me.BtnTopLineMarkerRightHide.Text = "Hide"
        Me.BtnTopLineMarkerRightHide.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(8, 132)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(115, 15)
        Me.Label24.TabIndex = 98
        Me.Label24.Text = "Marker (right/down)"
        '
        'BtnTopLineLabelShow
        '
        Me.BtnTopLineLabelShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineLabelShow.FlatAppearance.BorderSize = 0
        Me.BtnTopLineLabelShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineLabelShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineLabelShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineLabelShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineLabelShow.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineLabelShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineLabelShow.Location = New System.Drawing.Point(25, 206)
        Me.BtnTopLineLabelShow.Name = "BtnTopLineLabelShow"
        Me.BtnTopLineLabelShow.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineLabelShow.TabIndex = 96
        Me.BtnTopLineLabelShow.Text = "Show"
        Me.BtnTopLineLabelShow.UseVisualStyleBackColor = False
        '
        'BtnTopLineLabelHide
        '
        Me.BtnTopLineLabelHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineLabelHide.FlatAppearance.BorderSize = 0
        Me.BtnTopLineLabelHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineLabelHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineLabelHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineLabelHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineLabelHide.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineLabelHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineLabelHide.Location = New System.Drawing.Point(115, 206)
        Me.BtnTopLineLabelHide.Name = "BtnTopLineLabelHide"
        Me.BtnTopLineLabelHide.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineLabelHide.TabIndex = 97
        Me.BtnTopLineLabelHide.Text = "Hide"
        Me.BtnTopLineLabelHide.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(8, 185)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 15)
        Me.Label23.TabIndex = 95
        Me.Label23.Text = "Label:"
        '
        'BtnTopLineMarkerLeftShow
        '
        Me.BtnTopLineMarkerLeftShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineMarkerLeftShow.FlatAppearance.BorderSize = 0
        Me.BtnTopLineMarkerLeftShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineMarkerLeftShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineMarkerLeftShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineMarkerLeftShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineMarkerLeftShow.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineMarkerLeftShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineMarkerLeftShow.Location = New System.Drawing.Point(25, 100)
        Me.BtnTopLineMarkerLeftShow.Name = "BtnTopLineMarkerLeftShow"
        Me.BtnTopLineMarkerLeftShow.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineMarkerLeftShow.TabIndex = 93
        Me.BtnTopLineMarkerLeftShow.Text = "Show"
        Me.BtnTopLineMarkerLeftShow.UseVisualStyleBackColor = False
        '
        'BtnTopLineMarkerLeftHide
        '
        Me.BtnTopLineMarkerLeftHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineMarkerLeftHide.FlatAppearance.BorderSize = 0
        Me.BtnTopLineMarkerLeftHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineMarkerLeftHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineMarkerLeftHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineMarkerLeftHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineMarkerLeftHide.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineMarkerLeftHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineMarkerLeftHide.Location = New System.Drawing.Point(115, 100)
        Me.BtnTopLineMarkerLeftHide.Name = "BtnTopLineMarkerLeftHide"
        Me.BtnTopLineMarkerLeftHide.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineMarkerLeftHide.TabIndex = 94
        Me.BtnTopLineMarkerLeftHide.Text = "Hide"
        Me.BtnTopLineMarkerLeftHide.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(2, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(163, 24)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Top line"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(8, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 15)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "Marker (left/upper)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 15)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = "Visibility:"
        '
        'BtnTopLineShow
        '
        Me.BtnTopLineShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineShow.FlatAppearance.BorderSize = 0
        Me.BtnTopLineShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineShow.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineShow.Location = New System.Drawing.Point(25, 46)
        Me.BtnTopLineShow.Name = "BtnTopLineShow"
        Me.BtnTopLineShow.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineShow.TabIndex = 87
        Me.BtnTopLineShow.Text = "Show"
        Me.BtnTopLineShow.UseVisualStyleBackColor = False
        '
        'BtnTopLineHide
        '
        Me.BtnTopLineHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnTopLineHide.FlatAppearance.BorderSize = 0
        Me.BtnTopLineHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnTopLineHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnTopLineHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTopLineHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTopLineHide.ForeColor = System.Drawing.Color.White
        Me.BtnTopLineHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTopLineHide.Location = New System.Drawing.Point(115, 46)
        Me.BtnTopLineHide.Name = "BtnTopLineHide"
        Me.BtnTopLineHide.Size = New System.Drawing.Size(84, 25)
        Me.BtnTopLineHide.TabIndex = 88
        Me.BtnTopLineHide.Text = "Hide"
        Me.BtnTopLineHide.UseVisualStyleBackColor = False
        '
        'PanelStackedTopLineTOP
        '
        Me.PanelStackedTopLineTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedTopLineTOP.Location = New System.Drawing.Point(0, 2032)
        Me.PanelStackedTopLineTOP.Name = "PanelStackedTopLineTOP"
        Me.PanelStackedTopLineTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelStackedTopLineTOP.TabIndex = 107
        '
        'PanelStackedLayerLabels
        '
        Me.PanelStackedLayerLabels.BackColor = System.Drawing.Color.White
        Me.PanelStackedLayerLabels.Controls.Add(Me.PanelStackedLayerLabelsUpDown)
        Me.PanelStackedLayerLabels.Controls.Add(Me.PanelStackedLayerLabelsLeftRight)
        Me.PanelStackedLayerLabels.Controls.Add(Me.Panel6)
        Me.PanelStackedLayerLabels.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedLayerLabels.Location = New System.Drawing.Point(0, 1866)
        Me.PanelStackedLayerLabels.Name = "PanelStackedLayerLabels"
        Me.PanelStackedLayerLabels.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelStackedLayerLabels.Size = New System.Drawing.Size(300, 166)
        Me.PanelStackedLayerLabels.TabIndex = 105
        '
        'PanelStackedLayerLabelsUpDown
        '
        Me.PanelStackedLayerLabelsUpDown.Controls.Add(Me.BtnLayerLabelUp)
        Me.PanelStackedLayerLabelsUpDown.Controls.Add(Me.BtnLayerLabelDown)
        Me.PanelStackedLayerLabelsUpDown.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedLayerLabelsUpDown.Location = New System.Drawing.Point(1, 128)
        Me.PanelStackedLayerLabelsUpDown.Name = "PanelStackedLayerLabelsUpDown"
        Me.PanelStackedLayerLabelsUpDown.Size = New System.Drawing.Size(298, 32)
        Me.PanelStackedLayerLabelsUpDown.TabIndex = 95
        '
        'BtnLayerLabelUp
        '
        Me.BtnLayerLabelUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelUp.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelUp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelUp.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelUp.Location = New System.Drawing.Point(25, 3)
        Me.BtnLayerLabelUp.Name = "BtnLayerLabelUp"
        Me.BtnLayerLabelUp.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelUp.TabIndex = 89
        Me.BtnLayerLabelUp.Text = "Up"
        Me.BtnLayerLabelUp.UseVisualStyleBackColor = False
        '
        'BtnLayerLabelDown
        '
        Me.BtnLayerLabelDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelDown.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelDown.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelDown.Location = New System.Drawing.Point(115, 3)
        Me.BtnLayerLabelDown.Name = "BtnLayerLabelDown"
        Me.BtnLayerLabelDown.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelDown.TabIndex = 90
        Me.BtnLayerLabelDown.Text = "Down"
        Me.BtnLayerLabelDown.UseVisualStyleBackColor = False
        '
        'PanelStackedLayerLabelsLeftRight
        '
        Me.PanelStackedLayerLabelsLeftRight.Controls.Add(Me.BtnLayerLabelLeft)
        Me.PanelStackedLayerLabelsLeftRight.Controls.Add(Me.BtnLayerLabelRight)
        Me.PanelStackedLayerLabelsLeftRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedLayerLabelsLeftRight.Location = New System.Drawing.Point(1, 96)
        Me.PanelStackedLayerLabelsLeftRight.Name = "PanelStackedLayerLabelsLeftRight"
        Me.PanelStackedLayerLabelsLeftRight.Size = New System.Drawing.Size(298, 32)
        Me.PanelStackedLayerLabelsLeftRight.TabIndex = 94
        '
        'BtnLayerLabelLeft
        '
        Me.BtnLayerLabelLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelLeft.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelLeft.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelLeft.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelLeft.Location = New System.Drawing.Point(25, 3)
        Me.BtnLayerLabelLeft.Name = "BtnLayerLabelLeft"
        Me.BtnLayerLabelLeft.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelLeft.TabIndex = 89
        Me.BtnLayerLabelLeft.Text = "Left"
        Me.BtnLayerLabelLeft.UseVisualStyleBackColor = False
        '
        'BtnLayerLabelRight
        '
        Me.BtnLayerLabelRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelRight.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelRight.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelRight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelRight.Location = New System.Drawing.Point(115, 3)
        Me.BtnLayerLabelRight.Name = "BtnLayerLabelRight"
        Me.BtnLayerLabelRight.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelRight.TabIndex = 90
        Me.BtnLayerLabelRight.Text = "Right"
        Me.BtnLayerLabelRight.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.BtnLayerLabelShow)
        Me.Panel6.Controls.Add(Me.BtnLayerLabelHide)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 95)
        Me.Panel6.TabIndex = 93
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(8, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 15)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "Visibility:"
        '
        'BtnLayerLabelShow
        '
        Me.BtnLayerLabelShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelShow.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelShow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelShow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelShow.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelShow.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelShow.Location = New System.Drawing.Point(25, 47)
        Me.BtnLayerLabelShow.Name = "BtnLayerLabelShow"
        Me.BtnLayerLabelShow.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelShow.TabIndex = 93
        Me.BtnLayerLabelShow.Text = "Show"
        Me.BtnLayerLabelShow.UseVisualStyleBackColor = False
        '
        'BtnLayerLabelHide
        '
        Me.BtnLayerLabelHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerLabelHide.FlatAppearance.BorderSize = 0
        Me.BtnLayerLabelHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerLabelHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerLabelHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerLabelHide.ForeColor = System.Drawing.Color.White
        Me.BtnLayerLabelHide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerLabelHide.Location = New System.Drawing.Point(115, 47)
        Me.BtnLayerLabelHide.Name = "BtnLayerLabelHide"
        Me.BtnLayerLabelHide.Size = New System.Drawing.Size(84, 25)
        Me.BtnLayerLabelHide.TabIndex = 94
        Me.BtnLayerLabelHide.Text = "Hide"
        Me.BtnLayerLabelHide.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(3, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 24)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Layer labels"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 77)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 15)
        Me.Label19.TabIndex = 92
        Me.Label19.Text = "Side:"
        '
        'PanelStackedLayerLabelsTOP
        '
        Me.PanelStackedLayerLabelsTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedLayerLabelsTOP.Location = New System.Drawing.Point(0, 1856)
        Me.PanelStackedLayerLabelsTOP.Name = "PanelStackedLayerLabelsTOP"
        Me.PanelStackedLayerLabelsTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelStackedLayerLabelsTOP.TabIndex = 104
        '
        'PanelStackedFormatting
        '
        Me.PanelStackedFormatting.BackColor = System.Drawing.Color.White
        Me.PanelStackedFormatting.Controls.Add(Me.Panel3)
        Me.PanelStackedFormatting.Controls.Add(Me.Label16)
        Me.PanelStackedFormatting.Controls.Add(Me.Label17)
        Me.PanelStackedFormatting.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedFormatting.Location = New System.Drawing.Point(0, 1489)
        Me.PanelStackedFormatting.Name = "PanelStackedFormatting"
        Me.PanelStackedFormatting.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelStackedFormatting.Size = New System.Drawing.Size(300, 367)
        Me.PanelStackedFormatting.TabIndex = 103
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(2, 63)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(296, 293)
        Me.Panel3.TabIndex = 91
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(226, 293)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat1)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat2)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat3)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat4)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat8)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat7)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat6)
        Me.GroupBox2.Controls.Add(Me.BtnLayerFormat5)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(18, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 277)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Layer"
        '
        'BtnLayerFormat1
        '
        Me.BtnLayerFormat1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat1.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat1.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat1.Location = New System.Drawing.Point(9, 243)
        Me.BtnLayerFormat1.Name = "BtnLayerFormat1"
        Me.BtnLayerFormat1.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat1.TabIndex = 10
        Me.BtnLayerFormat1.Text = "Layer 1"
        Me.BtnLayerFormat1.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat2
        '
        Me.BtnLayerFormat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat2.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat2.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat2.Location = New System.Drawing.Point(9, 211)
        Me.BtnLayerFormat2.Name = "BtnLayerFormat2"
        Me.BtnLayerFormat2.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat2.TabIndex = 9
        Me.BtnLayerFormat2.Text = "Layer 2"
        Me.BtnLayerFormat2.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat3
        '
        Me.BtnLayerFormat3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat3.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat3.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat3.Location = New System.Drawing.Point(9, 179)
        Me.BtnLayerFormat3.Name = "BtnLayerFormat3"
        Me.BtnLayerFormat3.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat3.TabIndex = 8
        Me.BtnLayerFormat3.Text = "Layer 3"
        Me.BtnLayerFormat3.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat4
        '
        Me.BtnLayerFormat4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat4.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat4.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat4.Location = New System.Drawing.Point(9, 147)
        Me.BtnLayerFormat4.Name = "BtnLayerFormat4"
        Me.BtnLayerFormat4.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat4.TabIndex = 7
        Me.BtnLayerFormat4.Text = "Layer 4"
        Me.BtnLayerFormat4.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat8
        '
        Me.BtnLayerFormat8.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat8.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat8.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat8.Location = New System.Drawing.Point(9, 22)
        Me.BtnLayerFormat8.Name = "BtnLayerFormat8"
        Me.BtnLayerFormat8.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat8.TabIndex = 3
        Me.BtnLayerFormat8.Text = "Layer 8"
        Me.BtnLayerFormat8.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat7
        '
        Me.BtnLayerFormat7.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat7.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat7.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat7.Location = New System.Drawing.Point(9, 53)
        Me.BtnLayerFormat7.Name = "BtnLayerFormat7"
        Me.BtnLayerFormat7.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat7.TabIndex = 4
        Me.BtnLayerFormat7.Text = "Layer 7"
        Me.BtnLayerFormat7.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat6
        '
        Me.BtnLayerFormat6.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat6.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat6.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat6.Location = New System.Drawing.Point(9, 84)
        Me.BtnLayerFormat6.Name = "BtnLayerFormat6"
        Me.BtnLayerFormat6.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat6.TabIndex = 5
        Me.BtnLayerFormat6.Text = "Layer 6"
        Me.BtnLayerFormat6.UseVisualStyleBackColor = False
        '
        'BtnLayerFormat5
        '
        Me.BtnLayerFormat5.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnLayerFormat5.FlatAppearance.BorderSize = 0
        Me.BtnLayerFormat5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnLayerFormat5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnLayerFormat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerFormat5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLayerFormat5.ForeColor = System.Drawing.Color.White
        Me.BtnLayerFormat5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLayerFormat5.Location = New System.Drawing.Point(9, 115)
        Me.BtnLayerFormat5.Name = "BtnLayerFormat5"
        Me.BtnLayerFormat5.Size = New System.Drawing.Size(145, 26)
        Me.BtnLayerFormat5.TabIndex = 6
        Me.BtnLayerFormat5.Text = "Layer 5"
        Me.BtnLayerFormat5.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(256, 36)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "Format selected point according to the predefined settings:"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(2, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(163, 24)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Formatting"
        '
        'PanelStackedFormattingTOP
        '
        Me.PanelStackedFormattingTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStackedFormattingTOP.Location = New System.Drawing.Point(0, 1479)
        Me.PanelStackedFormattingTOP.Name = "PanelStackedFormattingTOP"
        Me.PanelStackedFormattingTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelStackedFormattingTOP.TabIndex = 102
        '
        'PanelWaterfallTOP
        '
        Me.PanelWaterfallTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelWaterfallTOP.Location = New System.Drawing.Point(0, 1283)
        Me.PanelWaterfallTOP.Name = "PanelWaterfallTOP"
        Me.PanelWaterfallTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelWaterfallTOP.TabIndex = 95
        '
        'PanelOutliersTOP
        '
        Me.PanelOutliersTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOutliersTOP.Location = New System.Drawing.Point(0, 1118)
        Me.PanelOutliersTOP.Name = "PanelOutliersTOP"
        Me.PanelOutliersTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelOutliersTOP.TabIndex = 96
        '
        'PanelVarianceTOP
        '
        Me.PanelVarianceTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVarianceTOP.Location = New System.Drawing.Point(0, 1028)
        Me.PanelVarianceTOP.Name = "PanelVarianceTOP"
        Me.PanelVarianceTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelVarianceTOP.TabIndex = 97
        '
        'PanelMarkersTOP
        '
        Me.PanelMarkersTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMarkersTOP.Location = New System.Drawing.Point(0, 958)
        Me.PanelMarkersTOP.Name = "PanelMarkersTOP"
        Me.PanelMarkersTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelMarkersTOP.TabIndex = 98
        '
        'PanelFormattingTOP
        '
        Me.PanelFormattingTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFormattingTOP.Location = New System.Drawing.Point(0, 519)
        Me.PanelFormattingTOP.Name = "PanelFormattingTOP"
        Me.PanelFormattingTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelFormattingTOP.TabIndex = 99
        '
        'PanelHighlightTOP
        '
        Me.PanelHighlightTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHighlightTOP.Location = New System.Drawing.Point(0, 422)
        Me.PanelHighlightTOP.Name = "PanelHighlightTOP"
        Me.PanelHighlightTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelHighlightTOP.TabIndex = 100
        '
        'PanelMainMulti
        '
        Me.PanelMainMulti.BackColor = System.Drawing.Color.White
        Me.PanelMainMulti.Controls.Add(Me.PanelTornado)
        Me.PanelMainMulti.Controls.Add(Me.PanelAreaVariance)
        Me.PanelMainMulti.Controls.Add(Me.PanelStep)
        Me.PanelMainMulti.Controls.Add(Me.PanelLine)
        Me.PanelMainMulti.Controls.Add(Me.PanelBar)
        Me.PanelMainMulti.Controls.Add(Me.PanelColumn)
        Me.PanelMainMulti.Controls.Add(Me.Panel1)
        Me.PanelMainMulti.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMainMulti.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainMulti.Name = "PanelMainMulti"
        Me.PanelMainMulti.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelMainMulti.Size = New System.Drawing.Size(300, 307)
        Me.PanelMainMulti.TabIndex = 101
        '
        'PanelTornado
        '
        Me.PanelTornado.Controls.Add(Me.CbxSeriesTornado)
        Me.PanelTornado.Controls.Add(Me.Label13)
        Me.PanelTornado.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTornado.Location = New System.Drawing.Point(1, 271)
        Me.PanelTornado.Name = "PanelTornado"
        Me.PanelTornado.Size = New System.Drawing.Size(298, 30)
        Me.PanelTornado.TabIndex = 46
        '
        'CbxSeriesTornado
        '
        Me.CbxSeriesTornado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesTornado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesTornado.FormattingEnabled = True
        Me.CbxSeriesTornado.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesTornado.Name = "CbxSeriesTornado"
        Me.CbxSeriesTornado.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesTornado.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 15)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Tornado:"
        '
        'PanelAreaVariance
        '
        Me.PanelAreaVariance.Controls.Add(Me.CbxSeriesArea)
        Me.PanelAreaVariance.Controls.Add(Me.Label12)
        Me.PanelAreaVariance.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAreaVariance.Location = New System.Drawing.Point(1, 241)
        Me.PanelAreaVariance.Name = "PanelAreaVariance"
        Me.PanelAreaVariance.Size = New System.Drawing.Size(298, 30)
        Me.PanelAreaVariance.TabIndex = 45
        '
        'CbxSeriesArea
        '
        Me.CbxSeriesArea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesArea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesArea.FormattingEnabled = True
        Me.CbxSeriesArea.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesArea.Name = "CbxSeriesArea"
        Me.CbxSeriesArea.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesArea.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 15)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Area variance:"
        '
        'PanelStep
        '
        Me.PanelStep.Controls.Add(Me.CbxSeriesStep)
        Me.PanelStep.Controls.Add(Me.Label11)
        Me.PanelStep.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStep.Location = New System.Drawing.Point(1, 211)
        Me.PanelStep.Name = "PanelStep"
        Me.PanelStep.Size = New System.Drawing.Size(298, 30)
        Me.PanelStep.TabIndex = 44
        '
        'CbxSeriesStep
        '
        Me.CbxSeriesStep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesStep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesStep.FormattingEnabled = True
        Me.CbxSeriesStep.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesStep.Name = "CbxSeriesStep"
        Me.CbxSeriesStep.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesStep.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Step:"
        '
        'PanelLine
        '
        Me.PanelLine.Controls.Add(Me.CbxSeriesLine)
        Me.PanelLine.Controls.Add(Me.Label10)
        Me.PanelLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLine.Location = New System.Drawing.Point(1, 181)
        Me.PanelLine.Name = "PanelLine"
        Me.PanelLine.Size = New System.Drawing.Size(298, 30)
        Me.PanelLine.TabIndex = 43
        '
        'CbxSeriesLine
        '
        Me.CbxSeriesLine.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesLine.FormattingEnabled = True
        Me.CbxSeriesLine.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesLine.Name = "CbxSeriesLine"
        Me.CbxSeriesLine.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesLine.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Line:"
        '
        'PanelBar
        '
        Me.PanelBar.Controls.Add(Me.CbxSeriesBar)
        Me.PanelBar.Controls.Add(Me.Label9)
        Me.PanelBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBar.Location = New System.Drawing.Point(1, 151)
        Me.PanelBar.Name = "PanelBar"
        Me.PanelBar.Size = New System.Drawing.Size(298, 30)
        Me.PanelBar.TabIndex = 42
        '
        'CbxSeriesBar
        '
        Me.CbxSeriesBar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesBar.FormattingEnabled = True
        Me.CbxSeriesBar.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesBar.Name = "CbxSeriesBar"
        Me.CbxSeriesBar.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesBar.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Bar:"
        '
        'PanelColumn
        '
        Me.PanelColumn.Controls.Add(Me.CbxSeriesColumn)
        Me.PanelColumn.Controls.Add(Me.Label8)
        Me.PanelColumn.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelColumn.Location = New System.Drawing.Point(1, 121)
        Me.PanelColumn.Name = "PanelColumn"
        Me.PanelColumn.Size = New System.Drawing.Size(298, 30)
        Me.PanelColumn.TabIndex = 41
        '
        'CbxSeriesColumn
        '
        Me.CbxSeriesColumn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesColumn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesColumn.FormattingEnabled = True
        Me.CbxSeriesColumn.Location = New System.Drawing.Point(93, 2)
        Me.CbxSeriesColumn.Name = "CbxSeriesColumn"
        Me.CbxSeriesColumn.Size = New System.Drawing.Size(146, 23)
        Me.CbxSeriesColumn.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 15)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Column:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CbxPointMulti)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(298, 120)
        Me.Panel1.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(246, 31)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Which series of multiseries charts would you like to format?"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(2, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 21)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Series and point selection"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(201, 21)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Which point do you want to edit?"
        '
        'CbxPointMulti
        '
        Me.CbxPointMulti.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxPointMulti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxPointMulti.FormattingEnabled = True
        Me.CbxPointMulti.Location = New System.Drawing.Point(93, 51)
        Me.CbxPointMulti.Name = "CbxPointMulti"
        Me.CbxPointMulti.Size = New System.Drawing.Size(146, 23)
        Me.CbxPointMulti.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Point:"
        '
        'TaskPaneChartGeneral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(340, 1460)
        Me.Controls.Add(Me.PanelBack)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitle)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPaneChartGeneral"
        Me.ShowIcon = False
        Me.Text = "Formatting"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVariance.ResumeLayout(False)
        Me.GroupBoxScenario.ResumeLayout(False)
        Me.GroupBoxAxis.ResumeLayout(False)
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelHighlight.ResumeLayout(False)
        Me.PanelFormatting.ResumeLayout(False)
        Me.PanelScen.ResumeLayout(False)
        Me.PanelScenScen.ResumeLayout(False)
        Me.PanelScenVar.ResumeLayout(False)
        Me.PanelMarkers.ResumeLayout(False)
        Me.PanelVariance.ResumeLayout(False)
        Me.PanelVariance.PerformLayout()
        Me.PanelOutliers.ResumeLayout(False)
        Me.PanelOutliers.PerformLayout()
        Me.PanelWaterfall.ResumeLayout(False)
        Me.PanelWaterfall.PerformLayout()
        Me.PanelBack.ResumeLayout(False)
        Me.PanelStackedTopLine.ResumeLayout(False)
        Me.PanelStackedTopLine.PerformLayout()
        Me.PanelStackedLayerLabels.ResumeLayout(False)
        Me.PanelStackedLayerLabelsUpDown.ResumeLayout(False)
        Me.PanelStackedLayerLabelsLeftRight.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.PanelStackedFormatting.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.PanelMainMulti.ResumeLayout(False)
        Me.PanelTornado.ResumeLayout(False)
        Me.PanelTornado.PerformLayout()
        Me.PanelAreaVariance.ResumeLayout(False)
        Me.PanelAreaVariance.PerformLayout()
        Me.PanelStep.ResumeLayout(False)
        Me.PanelStep.PerformLayout()
        Me.PanelLine.ResumeLayout(False)
        Me.PanelLine.PerformLayout()
        Me.PanelBar.ResumeLayout(False)
        Me.PanelBar.PerformLayout()
        Me.PanelColumn.ResumeLayout(False)
        Me.PanelColumn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
