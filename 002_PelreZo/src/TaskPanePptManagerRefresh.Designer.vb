<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskPanePptManagerRefresh
    Inherits ObroVik.PP.ADXPowerPointTaskPane

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPanePptManagerRefresh))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.ImageListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.BtnChangeSource = New System.Windows.Forms.Button()
        Me.BtnOpenSource = New System.Windows.Forms.Button()
        Me.CboxSelectAll = New System.Windows.Forms.CheckBox()
        Me.LblSourceDetails = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.LvItems = New System.Windows.Forms.ListView()
        Me.lvStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvSlideNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvShpName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvSource = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvUser = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvLastUpdate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TxtSourceDetails = New System.Windows.Forms.TextBox()
        Me.PanelLinkMulti = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLinkFilepath = New System.Windows.Forms.RichTextBox()
        Me.lblLinkRangeChart = New System.Windows.Forms.Label()
        Me.lblLinkSheetname = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lvRefresh = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnUpdateLink = New System.Windows.Forms.Button()
        Me.PanelErrorInfo = New System.Windows.Forms.Panel()
        Me.txtErrorInfo = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnDeleteLinks = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.PanelLinkMulti.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelErrorInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.BtnBack)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LblTitle)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.White
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.BtnBack, "BtnBack")
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = My.Resources.Resources.TP_Back2
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.LinkManager_32
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        resources.ApplyResources(Me.LblTitle, "LblTitle")
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Name = "LblTitle"
        '
        'ImageListIcons
        '
        Me.ImageListIcons.ImageStream = CType(resources.GetObject("ImageListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListIcons.Images.SetKeyName(0, "UpdateOK@16.png")
        Me.ImageListIcons.Images.SetKeyName(1, "UpdateERROR@16.png")
        Me.ImageListIcons.Images.SetKeyName(2, "UpdateINFO@16.png")
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.BtnDeleteLinks)
        Me.PanelMain.Controls.Add(Me.BtnChangeSource)
        Me.PanelMain.Controls.Add(Me.BtnOpenSource)
        Me.PanelMain.Controls.Add(Me.CboxSelectAll)
        Me.PanelMain.Controls.Add(Me.LblSourceDetails)
        Me.PanelMain.Controls.Add(Me.BtnRefresh)
        Me.PanelMain.Controls.Add(Me.LvItems)
        Me.PanelMain.Controls.Add(Me.TxtSourceDetails)
        resources.ApplyResources(Me.PanelMain, "PanelMain")
        Me.PanelMain.Name = "PanelMain"
        '
        'BtnChangeSource
        '
        Me.BtnChangeSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnChangeSource.FlatAppearance.BorderSize = 0
        Me.BtnChangeSource.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.BtnChangeSource, "BtnChangeSource")
        Me.BtnChangeSource.ForeColor = System.Drawing.Color.White
        Me.BtnChangeSource.Name = "BtnChangeSource"
        Me.BtnChangeSource.UseVisualStyleBackColor = False
        '
        'BtnOpenSource
        '
        Me.BtnOpenSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnOpenSource.FlatAppearance.BorderSize = 0
        Me.BtnOpenSource.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.BtnOpenSource, "BtnOpenSource")
        Me.BtnOpenSource.ForeColor = System.Drawing.Color.White
        Me.BtnOpenSource.Name = "BtnOpenSource"
        Me.BtnOpenSource.UseVisualStyleBackColor = False
        '
        'CboxSelectAll
        '
        resources.ApplyResources(Me.CboxSelectAll, "CboxSelectAll")
        Me.CboxSelectAll.ForeColor = System.Drawing.Color.Black
        Me.CboxSelectAll.Name = "CboxSelectAll"
        Me.CboxSelectAll.UseVisualStyleBackColor = True
        '
        'LblSourceDetails
        '
        resources.ApplyResources(Me.LblSourceDetails, "LblSourceDetails")
        Me.LblSourceDetails.ForeColor = System.Drawing.Color.Black
        Me.LblSourceDetails.Name = "LblSourceDetails"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnRefresh.FlatAppearance.BorderSize = 0
        Me.BtnRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.BtnRefresh, "BtnRefresh")
        Me.BtnRefresh.ForeColor = System.Drawing.Color.White
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'LvItems
        '
        Me.LvItems.BackColor = System.Drawing.SystemColors.Window
        Me.LvItems.CheckBoxes = True
        Me.LvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvStatus, Me.lvID, Me.LvSlideNumber, Me.LvShpName, Me.lvSource, Me.lvUser, Me.lvLastUpdate})
        resources.ApplyResources(Me.LvItems, "LvItems")
        Me.LvItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LvItems.FullRowSelect = True
        Me.LvItems.HideSelection = False
        Me.LvItems.MultiSelect = False
        Me.LvItems.Name = "LvItems"
        Me.LvItems.TabStop = False
        Me.LvItems.UseCompatibleStateImageBehavior = False
        Me.LvItems.View = System.Windows.Forms.View.Details
        '
        'lvStatus
        '
        resources.ApplyResources(Me.lvStatus, "lvStatus")
        '
        'lvID
        '
        resources.ApplyResources(Me.lvID, "lvID")
        '
        'LvSlideNumber
        '
        resources.ApplyResources(Me.LvSlideNumber, "LvSlideNumber")
        '
        'LvShpName
        '
        resources.ApplyResources(Me.LvShpName, "LvShpName")
        '
        'lvSource
        '
        resources.ApplyResources(Me.lvSource, "lvSource")
        '
        'lvUser
        '
        resources.ApplyResources(Me.lvUser, "lvUser")
        '
        'lvLastUpdate
        '
        resources.ApplyResources(Me.lvLastUpdate, "lvLastUpdate")
        '
        'TxtSourceDetails
        '
        Me.TxtSourceDetails.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TxtSourceDetails, "TxtSourceDetails")
        Me.TxtSourceDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSourceDetails.Name = "TxtSourceDetails"
        Me.TxtSourceDetails.ReadOnly = True
        Me.TxtSourceDetails.TabStop = False
        '
        'PanelLinkMulti
        '
        Me.PanelLinkMulti.Controls.Add(Me.GroupBox1)
        Me.PanelLinkMulti.Controls.Add(Me.Label2)
        Me.PanelLinkMulti.Controls.Add(Me.lvRefresh)
        Me.PanelLinkMulti.Controls.Add(Me.BtnUpdateLink)
        resources.ApplyResources(Me.PanelLinkMulti, "PanelLinkMulti")
        Me.PanelLinkMulti.Name = "PanelLinkMulti"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLinkFilepath)
        Me.GroupBox1.Controls.Add(Me.lblLinkRangeChart)
        Me.GroupBox1.Controls.Add(Me.lblLinkSheetname)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtLinkFilepath
        '
        resources.ApplyResources(Me.txtLinkFilepath, "txtLinkFilepath")
        Me.txtLinkFilepath.Name = "txtLinkFilepath"
        '
        'lblLinkRangeChart
        '
        resources.ApplyResources(Me.lblLinkRangeChart, "lblLinkRangeChart")
        Me.lblLinkRangeChart.ForeColor = System.Drawing.Color.Black
        Me.lblLinkRangeChart.Name = "lblLinkRangeChart"
        '
        'lblLinkSheetname
        '
        resources.ApplyResources(Me.lblLinkSheetname, "lblLinkSheetname")
        Me.lblLinkSheetname.ForeColor = System.Drawing.Color.Black
        Me.lblLinkSheetname.Name = "lblLinkSheetname"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'lvRefresh
        '
        Me.lvRefresh.BackColor = System.Drawing.SystemColors.Window
        Me.lvRefresh.CheckBoxes = True
        Me.lvRefresh.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        resources.ApplyResources(Me.lvRefresh, "lvRefresh")
        Me.lvRefresh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lvRefresh.FullRowSelect = True
        Me.lvRefresh.HideSelection = False
        Me.lvRefresh.MultiSelect = False
        Me.lvRefresh.Name = "lvRefresh"
        Me.lvRefresh.TabStop = False
        Me.lvRefresh.UseCompatibleStateImageBehavior = False
        Me.lvRefresh.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'BtnUpdateLink
        '
        Me.BtnUpdateLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnUpdateLink.FlatAppearance.BorderSize = 0
        Me.BtnUpdateLink.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.BtnUpdateLink, "BtnUpdateLink")
        Me.BtnUpdateLink.ForeColor = System.Drawing.Color.White
        Me.BtnUpdateLink.Name = "BtnUpdateLink"
        Me.BtnUpdateLink.UseVisualStyleBackColor = False
        '
        'PanelErrorInfo
        '
        Me.PanelErrorInfo.Controls.Add(Me.txtErrorInfo)
        Me.PanelErrorInfo.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.PanelErrorInfo, "PanelErrorInfo")
        Me.PanelErrorInfo.Name = "PanelErrorInfo"
        '
        'txtErrorInfo
        '
        resources.ApplyResources(Me.txtErrorInfo, "txtErrorInfo")
        Me.txtErrorInfo.Name = "txtErrorInfo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'BtnDeleteLinks
        '
        Me.BtnDeleteLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnDeleteLinks.FlatAppearance.BorderSize = 0
        Me.BtnDeleteLinks.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.BtnDeleteLinks, "BtnDeleteLinks")
        Me.BtnDeleteLinks.ForeColor = System.Drawing.Color.White
        Me.BtnDeleteLinks.Name = "BtnDeleteLinks"
        Me.BtnDeleteLinks.UseVisualStyleBackColor = False
        '
        'TaskPanePptManagerRefresh
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PanelErrorInfo)
        Me.Controls.Add(Me.PanelLinkMulti)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Name = "TaskPanePptManagerRefresh"
        Me.ShowIcon = False
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelLinkMulti.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelErrorInfo.ResumeLayout(False)
        Me.PanelErrorInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LblTitle As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ImageListIcons As ImageList
    Friend WithEvents BtnBack As Button
    Friend WithEvents PanelMain As Panel
    Friend WithEvents BtnChangeSource As Button
    Friend WithEvents BtnOpenSource As Button
    Friend WithEvents CboxSelectAll As CheckBox
    Friend WithEvents LblSourceDetails As Label
    Friend WithEvents BtnRefresh As Button
    Friend WithEvents LvItems As ListView
    Friend WithEvents lvStatus As ColumnHeader
    Friend WithEvents lvID As ColumnHeader
    Friend WithEvents LvSlideNumber As ColumnHeader
    Friend WithEvents LvShpName As ColumnHeader
    Friend WithEvents lvSource As ColumnHeader
    Friend WithEvents lvUser As ColumnHeader
    Friend WithEvents lvLastUpdate As ColumnHeader
    Friend WithEvents TxtSourceDetails As TextBox
    Friend WithEvents PanelLinkMulti As Panel
    Friend WithEvents lvRefresh As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents BtnUpdateLink As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblLinkSheetname As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtLinkFilepath As RichTextBox
    Friend WithEvents lblLinkRangeChart As Label
    Friend WithEvents PanelErrorInfo As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents txtErrorInfo As RichTextBox
    Friend WithEvents BtnDeleteLinks As Button
End Class
