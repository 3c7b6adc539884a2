<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskPaneLibraryPPT
    Inherits ObroVik.PP.ADXPowerPointTaskPane

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

        'Wymagane przez Projektanta tulei zespolu (Windows Form Designer)
        Private components As System.ComponentModel.IContainer

        'UWAGA: następująca procedura jest wymagana przez Projektanta tulei zespolu (Windows Form Designer).
        'Jest to możliwe przy użyciu programu Windows Form Designer.  
        'Nie należy go modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneLibraryPPT))
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Presentations", 0, 0)
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Slides", 0, 0)
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shapes", 0, 0)
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Images", 0, 0)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Presentations", 0, 0)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Slides", 0, 0)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shapes", 0, 0)
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Images", 0, 0)
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.BtnDownCustom = New System.Windows.Forms.Button()
        Me.BtnUpCustom = New System.Windows.Forms.Button()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.TabPagePersonal = New System.Windows.Forms.TabPage()
        Me.BtnRestorePersonal = New System.Windows.Forms.Button()
        Me.BtnExportPersonal = New System.Windows.Forms.Button()
        Me.BtnImportPersonal = New System.Windows.Forms.Button()
        Me.BtnDownPersonal = New System.Windows.Forms.Button()
        Me.BtnUpPersonal = New System.Windows.Forms.Button()
        Me.BtnAddPersonal = New System.Windows.Forms.Button()
        Me.TreeViewMenuPersonal = New System.Windows.Forms.TreeView()
        Me.ImageListLibrary = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageShared = New System.Windows.Forms.TabPage()
        Me.PanelSetLibrary = New System.Windows.Forms.Panel()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.BtnConnectToCustomLibrary = New System.Windows.Forms.Button()
        Me.BtnSetCustomLibrary = New System.Windows.Forms.Button()
        Me.BtnExportCustom = New System.Windows.Forms.Button()
        Me.BtnImportCustom = New System.Windows.Forms.Button()
        Me.LblTooltip = New System.Windows.Forms.Label()
        Me.BtnLibraryOpenFolder = New System.Windows.Forms.Button()
        Me.BtnLibraryDisconnect = New System.Windows.Forms.Button()
        Me.BtnAddCustom = New System.Windows.Forms.Button()
        Me.TreeViewMenuCustom = New System.Windows.Forms.TreeView()
        Me.CMSAddButtonPersonal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSPersonalAddPresentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddSlide = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddShape = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddImageSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSPersonalAddImageExternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSEditPersonal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSPersonalAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSAddButtonCustom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSCustomAddPresentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomAddSlide = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomAddShape = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomAddImageSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSCustomAddImageExternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSEditCustom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSCustomAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCustomNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipBtn = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.TabPagePersonal.SuspendLayout()
        Me.TabPageShared.SuspendLayout()
        Me.PanelSetLibrary.SuspendLayout()
        Me.CMSAddButtonPersonal.SuspendLayout()
        Me.CMSEditPersonal.SuspendLayout()
        Me.CMSAddButtonCustom.SuspendLayout()
        Me.CMSEditCustom.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(44, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(82, 34)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Library"
        '
        'PictureBoxLogo
        '
        Me.PictureBoxLogo.Image = My.Resources.Resources.LibraryNew_32
        Me.PictureBoxLogo.Location = New System.Drawing.Point(3, 5)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Size = New System.Drawing.Size(35, 35)
        Me.PictureBoxLogo.TabIndex = 1
        Me.PictureBoxLogo.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.BtnBack)
        Me.Panel1.Controls.Add(Me.PictureBoxLogo)
        Me.Panel1.Controls.Add(Me.LblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(330, 50)
        Me.Panel1.TabIndex = 24
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.White
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = My.Resources.Resources.TP_Back2
        Me.BtnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBack.Location = New System.Drawing.Point(268, 5)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(36, 36)
        Me.BtnBack.TabIndex = 72
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'BtnDownCustom
        '
        Me.BtnDownCustom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnDownCustom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDownCustom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDownCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDownCustom.Image = My.Resources.Resources.LibDown_16
        Me.BtnDownCustom.Location = New System.Drawing.Point(69, 10)
        Me.BtnDownCustom.Name = "BtnDownCustom"
        Me.BtnDownCustom.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownCustom.TabIndex = 98
        Me.BtnDownCustom.TabStop = False
        Me.BtnDownCustom.UseVisualStyleBackColor = True
        '
        'BtnUpCustom
        '
        Me.BtnUpCustom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnUpCustom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnUpCustom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnUpCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpCustom.Image = My.Resources.Resources.LibUp_16
        Me.BtnUpCustom.Location = New System.Drawing.Point(40, 10)
        Me.BtnUpCustom.Name = "BtnUpCustom"
        Me.BtnUpCustom.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpCustom.TabIndex = 97
        Me.BtnUpCustom.TabStop = False
        Me.BtnUpCustom.UseVisualStyleBackColor = True
        '
        'TabControlMain
        '
        Me.TabControlMain.Controls.Add(Me.TabPagePersonal)
        Me.TabControlMain.Controls.Add(Me.TabPageShared)
        Me.TabControlMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabControlMain.Location = New System.Drawing.Point(0, 55)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(308, 640)
        Me.TabControlMain.TabIndex = 25
        '
        'TabPagePersonal
        '
        Me.TabPagePersonal.Controls.Add(Me.BtnRestorePersonal)
        Me.TabPagePersonal.Controls.Add(Me.BtnExportPersonal)
        Me.TabPagePersonal.Controls.Add(Me.BtnImportPersonal)
        Me.TabPagePersonal.Controls.Add(Me.BtnDownPersonal)
        Me.TabPagePersonal.Controls.Add(Me.BtnUpPersonal)
        Me.TabPagePersonal.Controls.Add(Me.BtnAddPersonal)
        Me.TabPagePersonal.Controls.Add(Me.TreeViewMenuPersonal)
        Me.TabPagePersonal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabPagePersonal.Location = New System.Drawing.Point(4, 30)
        Me.TabPagePersonal.Name = "TabPagePersonal"
        Me.TabPagePersonal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersonal.Size = New System.Drawing.Size(300, 606)
        Me.TabPagePersonal.TabIndex = 0
        Me.TabPagePersonal.Text = "Personal"
        Me.TabPagePersonal.UseVisualStyleBackColor = True
        '
        'BtnRestorePersonal
        '
        Me.BtnRestorePersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnRestorePersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnRestorePersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnRestorePersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRestorePersonal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnRestorePersonal.Image = My.Resources.Resources.LibraryNewRestore_16
        Me.BtnRestorePersonal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRestorePersonal.Location = New System.Drawing.Point(196, 10)
        Me.BtnRestorePersonal.Name = "BtnRestorePersonal"
        Me.BtnRestorePersonal.Size = New System.Drawing.Size(98, 23)
        Me.BtnRestorePersonal.TabIndex = 110
        Me.BtnRestorePersonal.TabStop = False
        Me.BtnRestorePersonal.Text = "     Restore"
        Me.BtnRestorePersonal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRestorePersonal.UseVisualStyleBackColor = True
        '
        'BtnExportPersonal
        '
        Me.BtnExportPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnExportPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnExportPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnExportPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportPersonal.Image = My.Resources.Resources.LibExport_19
        Me.BtnExportPersonal.Location = New System.Drawing.Point(128, 10)
        Me.BtnExportPersonal.Name = "BtnExportPersonal"
        Me.BtnExportPersonal.Size = New System.Drawing.Size(23, 23)
        Me.BtnExportPersonal.TabIndex = 109
        Me.BtnExportPersonal.TabStop = False
        Me.BtnExportPersonal.UseVisualStyleBackColor = True
        '
        'BtnImportPersonal
        '
        Me.BtnImportPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnImportPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnImportPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnImportPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImportPersonal.Image = My.Resources.Resources.LibImport_19
        Me.BtnImportPersonal.Location = New System.Drawing.Point(99, 10)
        Me.BtnImportPersonal.Name = "BtnImportPersonal"
        Me.BtnImportPersonal.Size = New System.Drawing.Size(23, 23)
        Me.BtnImportPersonal.TabIndex = 108
        Me.BtnImportPersonal.TabStop = False
        Me.BtnImportPersonal.UseVisualStyleBackColor = True
        '
        'BtnDownPersonal
        '
        Me.BtnDownPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnDownPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnDownPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDownPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDownPersonal.Image = My.Resources.Resources.LibDown_16
        Me.BtnDownPersonal.Location = New System.Drawing.Point(69, 10)
        Me.BtnDownPersonal.Name = "BtnDownPersonal"
        Me.BtnDownPersonal.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownPersonal.TabIndex = 99
        Me.BtnDownPersonal.TabStop = False
        Me.BtnDownPersonal.UseVisualStyleBackColor = True
        '
        'BtnUpPersonal
        '
        Me.BtnUpPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnUpPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnUpPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnUpPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpPersonal.Image = My.Resources.Resources.LibUp_16
        Me.BtnUpPersonal.Location = New System.Drawing.Point(40, 10)
        Me.BtnUpPersonal.Name = "BtnUpPersonal"
        Me.BtnUpPersonal.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpPersonal.TabIndex = 98
        Me.BtnUpPersonal.TabStop = False
        Me.BtnUpPersonal.UseVisualStyleBackColor = True
        '
        'BtnAddPersonal
        '
        Me.BtnAddPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnAddPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAddPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAddPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddPersonal.Image = CType(resources.GetObject("BtnAddPersonal.Image"), System.Drawing.Image)
        Me.BtnAddPersonal.Location = New System.Drawing.Point(11, 10)
        Me.BtnAddPersonal.Name = "BtnAddPersonal"
        Me.BtnAddPersonal.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddPersonal.TabIndex = 94
        Me.BtnAddPersonal.TabStop = False
        Me.BtnAddPersonal.UseVisualStyleBackColor = True
        '
        'TreeViewMenuPersonal
        '
        Me.TreeViewMenuPersonal.BackColor = System.Drawing.Color.White
        Me.TreeViewMenuPersonal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewMenuPersonal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewMenuPersonal.HideSelection = False
        Me.TreeViewMenuPersonal.ImageIndex = 0
        Me.TreeViewMenuPersonal.ImageList = Me.ImageListLibrary
        Me.TreeViewMenuPersonal.Indent = 20
        Me.TreeViewMenuPersonal.ItemHeight = 27
        Me.TreeViewMenuPersonal.Location = New System.Drawing.Point(8, 40)
        Me.TreeViewMenuPersonal.Name = "TreeViewMenuPersonal"
        TreeNode6.ImageIndex = 0
        TreeNode6.Name = "NodePersonalPresentations"
        TreeNode6.SelectedImageIndex = 0
        TreeNode6.Text = "Presentations"
        TreeNode7.ImageIndex = 0
        TreeNode7.Name = "NodePersonalSlides"
        TreeNode7.SelectedImageIndex = 0
        TreeNode7.Text = "Slides"
        TreeNode8.ImageIndex = 0
        TreeNode8.Name = "NodePersonalShapes"
        TreeNode8.SelectedImageIndex = 0
        TreeNode8.Text = "Shapes"
        TreeNode9.ImageIndex = 0
        TreeNode9.Name = "NodePersonalImages"
        TreeNode9.SelectedImageIndex = 0
        TreeNode9.Text = "Images"
        Me.TreeViewMenuPersonal.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Me.TreeViewMenuPersonal.SelectedImageIndex = 0
        Me.TreeViewMenuPersonal.ShowLines = False
        Me.TreeViewMenuPersonal.ShowPlusMinus = False
        Me.TreeViewMenuPersonal.Size = New System.Drawing.Size(280, 545)
        Me.TreeViewMenuPersonal.TabIndex = 2
        '
        'ImageListLibrary
        '
        Me.ImageListLibrary.ImageStream = CType(resources.GetObject("ImageListLibrary.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLibrary.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLibrary.Images.SetKeyName(0, "LibFolderClosed@16.png")
        Me.ImageListLibrary.Images.SetKeyName(1, "LibFolderOpen@16.png")
        Me.ImageListLibrary.Images.SetKeyName(2, "LibWorkbookSmall@16.png")
        Me.ImageListLibrary.Images.SetKeyName(3, "LibWorksheet@16.png")
        Me.ImageListLibrary.Images.SetKeyName(4, "LibShape@16.png")
        Me.ImageListLibrary.Images.SetKeyName(5, "LibImage@16.png")
        Me.ImageListLibrary.Images.SetKeyName(6, "LibPres@16.png")
        Me.ImageListLibrary.Images.SetKeyName(7, "LibSlide@16.png")
        '
        'TabPageShared
        '
        Me.TabPageShared.Controls.Add(Me.PanelSetLibrary)
        Me.TabPageShared.Controls.Add(Me.BtnExportCustom)
        Me.TabPageShared.Controls.Add(Me.BtnImportCustom)
        Me.TabPageShared.Controls.Add(Me.BtnDownCustom)
        Me.TabPageShared.Controls.Add(Me.LblTooltip)
        Me.TabPageShared.Controls.Add(Me.BtnUpCustom)
        Me.TabPageShared.Controls.Add(Me.BtnLibraryOpenFolder)
        Me.TabPageShared.Controls.Add(Me.BtnLibraryDisconnect)
        Me.TabPageShared.Controls.Add(Me.BtnAddCustom)
        Me.TabPageShared.Controls.Add(Me.TreeViewMenuCustom)
        Me.TabPageShared.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabPageShared.Location = New System.Drawing.Point(4, 30)
        Me.TabPageShared.Name = "TabPageShared"
        Me.TabPageShared.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageShared.Size = New System.Drawing.Size(300, 606)
        Me.TabPageShared.TabIndex = 1
        Me.TabPageShared.Text = "Shared"
        Me.TabPageShared.UseVisualStyleBackColor = True
        '
        'PanelSetLibrary
        '
        Me.PanelSetLibrary.Controls.Add(Me.LblDescription)
        Me.PanelSetLibrary.Controls.Add(Me.BtnConnectToCustomLibrary)
        Me.PanelSetLibrary.Controls.Add(Me.BtnSetCustomLibrary)
        Me.PanelSetLibrary.Location = New System.Drawing.Point(0, 181)
        Me.PanelSetLibrary.Name = "PanelSetLibrary"
        Me.PanelSetLibrary.Size = New System.Drawing.Size(300, 4000)
        Me.PanelSetLibrary.TabIndex = 104
        '
        'LblDescription
        '
        Me.LblDescription.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDescription.Location = New System.Drawing.Point(8, 10)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(282, 109)
        Me.LblDescription.TabIndex = 106
        Me.LblDescription.Text = resources.GetString("LblDescription.Text")
        '
        'BtnConnectToCustomLibrary
        '
        Me.BtnConnectToCustomLibrary.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnConnectToCustomLibrary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnConnectToCustomLibrary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnConnectToCustomLibrary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnConnectToCustomLibrary.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnConnectToCustomLibrary.Image = My.Resources.Resources.LibBtnLink_16
        Me.BtnConnectToCustomLibrary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnConnectToCustomLibrary.Location = New System.Drawing.Point(61, 176)
        Me.BtnConnectToCustomLibrary.Name = "BtnConnectToCustomLibrary"
        Me.BtnConnectToCustomLibrary.Size = New System.Drawing.Size(164, 53)
        Me.BtnConnectToCustomLibrary.TabIndex = 105
        Me.BtnConnectToCustomLibrary.TabStop = False
        Me.BtnConnectToCustomLibrary.Text = "     Connect to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     existing library file"
        Me.BtnConnectToCustomLibrary.UseVisualStyleBackColor = True
        '
        'BtnSetCustomLibrary
        '
        Me.BtnSetCustomLibrary.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnSetCustomLibrary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnSetCustomLibrary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSetCustomLibrary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSetCustomLibrary.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSetCustomLibrary.Image = My.Resources.Resources.LibBtnChangeLibLoc_16
        Me.BtnSetCustomLibrary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSetCustomLibrary.Location = New System.Drawing.Point(61, 138)
        Me.BtnSetCustomLibrary.Name = "BtnSetCustomLibrary"
        Me.BtnSetCustomLibrary.Size = New System.Drawing.Size(164, 32)
        Me.BtnSetCustomLibrary.TabIndex = 104
        Me.BtnSetCustomLibrary.TabStop = False
        Me.BtnSetCustomLibrary.Text = "     Set new library"
        Me.BtnSetCustomLibrary.UseVisualStyleBackColor = True
        '
        'BtnExportCustom
        '
        Me.BtnExportCustom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnExportCustom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnExportCustom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnExportCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportCustom.Image = My.Resources.Resources.LibExport_19
        Me.BtnExportCustom.Location = New System.Drawing.Point(128, 10)
        Me.BtnExportCustom.Name = "BtnExportCustom"
        Me.BtnExportCustom.Size = New System.Drawing.Size(23, 23)
        Me.BtnExportCustom.TabIndex = 107
        Me.BtnExportCustom.TabStop = False
        Me.BtnExportCustom.UseVisualStyleBackColor = True
        '
        'BtnImportCustom
        '
        Me.BtnImportCustom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnImportCustom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnImportCustom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnImportCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImportCustom.Image = My.Resources.Resources.LibImport_19
        Me.BtnImportCustom.Location = New System.Drawing.Point(99, 10)
        Me.BtnImportCustom.Name = "BtnImportCustom"
        Me.BtnImportCustom.Size = New System.Drawing.Size(23, 23)
        Me.BtnImportCustom.TabIndex = 106
        Me.BtnImportCustom.TabStop = False
        Me.BtnImportCustom.UseVisualStyleBackColor = True
        '
        'LblTooltip
        '
        Me.LblTooltip.AutoSize = True
        Me.LblTooltip.ForeColor = System.Drawing.Color.Black
        Me.LblTooltip.Location = New System.Drawing.Point(0, 3)
        Me.LblTooltip.Name = "LblTooltip"
        Me.LblTooltip.Size = New System.Drawing.Size(0, 21)
        Me.LblTooltip.TabIndex = 73
        '
        'BtnLibraryOpenFolder
        '
        Me.BtnLibraryOpenFolder.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnLibraryOpenFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLibraryOpenFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLibraryOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLibraryOpenFolder.Image = My.Resources.Resources.LibBtnLinkInfo_16
        Me.BtnLibraryOpenFolder.Location = New System.Drawing.Point(167, 10)
        Me.BtnLibraryOpenFolder.Name = "BtnLibraryOpenFolder"
        Me.BtnLibraryOpenFolder.Size = New System.Drawing.Size(23, 23)
        Me.BtnLibraryOpenFolder.TabIndex = 105
        Me.BtnLibraryOpenFolder.TabStop = False
        Me.BtnLibraryOpenFolder.UseVisualStyleBackColor = True
        '
        'BtnLibraryDisconnect
        '
        Me.BtnLibraryDisconnect.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnLibraryDisconnect.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLibraryDisconnect.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLibraryDisconnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLibraryDisconnect.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnLibraryDisconnect.Image = My.Resources.Resources.LibBtnLinkCancel_16
        Me.BtnLibraryDisconnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLibraryDisconnect.Location = New System.Drawing.Point(196, 10)
        Me.BtnLibraryDisconnect.Name = "BtnLibraryDisconnect"
        Me.BtnLibraryDisconnect.Size = New System.Drawing.Size(98, 23)
        Me.BtnLibraryDisconnect.TabIndex = 103
        Me.BtnLibraryDisconnect.TabStop = False
        Me.BtnLibraryDisconnect.Text = "     Disconnect"
        Me.BtnLibraryDisconnect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnLibraryDisconnect.UseVisualStyleBackColor = True
        '
        'BtnAddCustom
        '
        Me.BtnAddCustom.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnAddCustom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnAddCustom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAddCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddCustom.Image = CType(resources.GetObject("BtnAddCustom.Image"), System.Drawing.Image)
        Me.BtnAddCustom.Location = New System.Drawing.Point(11, 10)
        Me.BtnAddCustom.Name = "BtnAddCustom"
        Me.BtnAddCustom.Size = New System.Drawing.Size(23, 23)
        Me.BtnAddCustom.TabIndex = 100
        Me.BtnAddCustom.TabStop = False
        Me.BtnAddCustom.UseVisualStyleBackColor = True
        '
        'TreeViewMenuCustom
        '
        Me.TreeViewMenuCustom.BackColor = System.Drawing.Color.White
        Me.TreeViewMenuCustom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewMenuCustom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewMenuCustom.HideSelection = False
        Me.TreeViewMenuCustom.ImageIndex = 0
        Me.TreeViewMenuCustom.ImageList = Me.ImageListLibrary
        Me.TreeViewMenuCustom.Indent = 20
        Me.TreeViewMenuCustom.ItemHeight = 27
        Me.TreeViewMenuCustom.Location = New System.Drawing.Point(8, 40)
        Me.TreeViewMenuCustom.Name = "TreeViewMenuCustom"
        TreeNode3.ImageIndex = 0
        TreeNode3.Name = "NodeCustomPresentations"
        TreeNode3.SelectedImageIndex = 0
        TreeNode3.Text = "Presentations"
        TreeNode4.ImageIndex = 0
        TreeNode4.Name = "NodeCustomSlides"
        TreeNode4.SelectedImageIndex = 0
        TreeNode4.Text = "Slides"
        TreeNode5.ImageIndex = 0
        TreeNode5.Name = "NodeCustomShapes"
        TreeNode5.SelectedImageIndex = 0
        TreeNode5.Text = "Shapes"
        TreeNode10.ImageIndex = 0
        TreeNode10.Name = "NodeCustomImages"
        TreeNode10.SelectedImageIndex = 0
        TreeNode10.Text = "Images"
        Me.TreeViewMenuCustom.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode4, TreeNode5, TreeNode10})
        Me.TreeViewMenuCustom.SelectedImageIndex = 0
        Me.TreeViewMenuCustom.ShowLines = False
        Me.TreeViewMenuCustom.ShowPlusMinus = False
        Me.TreeViewMenuCustom.Size = New System.Drawing.Size(280, 419)
        Me.TreeViewMenuCustom.TabIndex = 98
        '
        'CMSAddButtonPersonal
        '
        Me.CMSAddButtonPersonal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSAddButtonPersonal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPersonalAddPresentation, Me.TSPersonalAddSlide, Me.TSPersonalAddShape, Me.TSPersonalAddImageSelected, Me.ToolStripSeparator2, Me.TSPersonalAddImageExternal})
        Me.CMSAddButtonPersonal.Name = "ContextMenuStripAddButton"
        Me.CMSAddButtonPersonal.Size = New System.Drawing.Size(206, 120)
        '
        'TSPersonalAddPresentation
        '
        Me.TSPersonalAddPresentation.Image = My.Resources.Resources.LibPres_16
        Me.TSPersonalAddPresentation.Name = "TSPersonalAddPresentation"
        Me.TSPersonalAddPresentation.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddPresentation.Text = "Active Presentation"
        '
        'TSPersonalAddSlide
        '
        Me.TSPersonalAddSlide.Image = My.Resources.Resources.LibSlide_16
        Me.TSPersonalAddSlide.Name = "TSPersonalAddSlide"
        Me.TSPersonalAddSlide.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddSlide.Text = "Active Slide"
        '
        'TSPersonalAddShape
        '
        Me.TSPersonalAddShape.Image = My.Resources.Resources.LibShape_16
        Me.TSPersonalAddShape.Name = "TSPersonalAddShape"
        Me.TSPersonalAddShape.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddShape.Text = "Selected Shape"
        '
        'TSPersonalAddImageSelected
        '
        Me.TSPersonalAddImageSelected.Image = My.Resources.Resources.LibImage_16
        Me.TSPersonalAddImageSelected.Name = "TSPersonalAddImageSelected"
        Me.TSPersonalAddImageSelected.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddImageSelected.Text = "Selected Image"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(202, 6)
        '
        'TSPersonalAddImageExternal
        '
        Me.TSPersonalAddImageExternal.Image = My.Resources.Resources.LibImage_16
        Me.TSPersonalAddImageExternal.Name = "TSPersonalAddImageExternal"
        Me.TSPersonalAddImageExternal.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddImageExternal.Text = "Import external Image"
        '
        'CMSEditPersonal
        '
        Me.CMSEditPersonal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSEditPersonal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPersonalAdd, Me.TSPersonalRemove, Me.TSPersonalEdit, Me.TSPersonalNote})
        Me.CMSEditPersonal.Name = "ContextMenuStripAddButton"
        Me.CMSEditPersonal.Size = New System.Drawing.Size(197, 92)
        '
        'TSPersonalAdd
        '
        Me.TSPersonalAdd.Image = My.Resources.Resources.InterfejsPlusGruby
        Me.TSPersonalAdd.Name = "TSPersonalAdd"
        Me.TSPersonalAdd.Size = New System.Drawing.Size(196, 22)
        Me.TSPersonalAdd.Text = "Insert from library"
        '
        'TSPersonalRemove
        '
        Me.TSPersonalRemove.Image = My.Resources.Resources.InterfejsTrash
        Me.TSPersonalRemove.Name = "TSPersonalRemove"
        Me.TSPersonalRemove.Size = New System.Drawing.Size(196, 22)
        Me.TSPersonalRemove.Text = "Remove from library"
        '
        'TSPersonalEdit
        '
        Me.TSPersonalEdit.Image = My.Resources.Resources.LibBtnChangeName_16
        Me.TSPersonalEdit.Name = "TSPersonalEdit"
        Me.TSPersonalEdit.Size = New System.Drawing.Size(196, 22)
        Me.TSPersonalEdit.Text = "Change name"
        '
        'TSPersonalNote
        '
        Me.TSPersonalNote.Image = My.Resources.Resources.LibBtnNote_16
        Me.TSPersonalNote.Name = "TSPersonalNote"
        Me.TSPersonalNote.Size = New System.Drawing.Size(196, 22)
        Me.TSPersonalNote.Text = "Add | Edit note"
        '
        'CMSAddButtonCustom
        '
        Me.CMSAddButtonCustom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSAddButtonCustom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSCustomAddPresentation, Me.TSCustomAddSlide, Me.TSCustomAddShape, Me.TSCustomAddImageSelected, Me.ToolStripSeparator1, Me.TSCustomAddImageExternal})
        Me.CMSAddButtonCustom.Name = "ContextMenuStripAddButton"
        Me.CMSAddButtonCustom.Size = New System.Drawing.Size(206, 120)
        '
        'TSCustomAddPresentation
        '
        Me.TSCustomAddPresentation.Image = My.Resources.Resources.LibPres_16
        Me.TSCustomAddPresentation.Name = "TSCustomAddPresentation"
        Me.TSCustomAddPresentation.Size = New System.Drawing.Size(205, 22)
        Me.TSCustomAddPresentation.Text = "Active Presentation"
        '
        'TSCustomAddSlide
        '
        Me.TSCustomAddSlide.Image = My.Resources.Resources.LibSlide_16
        Me.TSCustomAddSlide.Name = "TSCustomAddSlide"
        Me.TSCustomAddSlide.Size = New System.Drawing.Size(205, 22)
        Me.TSCustomAddSlide.Text = "Active Slide"
        '
        'TSCustomAddShape
        '
        Me.TSCustomAddShape.Image = My.Resources.Resources.LibShape_16
        Me.TSCustomAddShape.Name = "TSCustomAddShape"
        Me.TSCustomAddShape.Size = New System.Drawing.Size(205, 22)
        Me.TSCustomAddShape.Text = "Selected Shape"
        '
        'TSCustomAddImageSelected
        '
        Me.TSCustomAddImageSelected.Image = My.Resources.Resources.LibImage_16
        Me.TSCustomAddImageSelected.Name = "TSCustomAddImageSelected"
        Me.TSCustomAddImageSelected.Size = New System.Drawing.Size(205, 22)
        Me.TSCustomAddImageSelected.Text = "Selected Image"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(202, 6)
        '
        'TSCustomAddImageExternal
        '
        Me.TSCustomAddImageExternal.Image = My.Resources.Resources.LibImage_16
        Me.TSCustomAddImageExternal.Name = "TSCustomAddImageExternal"
        Me.TSCustomAddImageExternal.Size = New System.Drawing.Size(205, 22)
        Me.TSCustomAddImageExternal.Text = "Import external Image"
        '
        'CMSEditCustom
        '
        Me.CMSEditCustom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSEditCustom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSCustomAdd, Me.TSCustomRemove, Me.TSCustomEdit, Me.TSCustomNote})
        Me.CMSEditCustom.Name = "ContextMenuStripAddButton"
        Me.CMSEditCustom.Size = New System.Drawing.Size(197, 92)
        '
        'TSCustomAdd
        '
        Me.TSCustomAdd.Image = My.Resources.Resources.InterfejsPlusGruby
        Me.TSCustomAdd.Name = "TSCustomAdd"
        Me.TSCustomAdd.Size = New System.Drawing.Size(196, 22)
        Me.TSCustomAdd.Text = "Insert from library"
        '
        'TSCustomRemove
        '
        Me.TSCustomRemove.Image = My.Resources.Resources.InterfejsTrash
        Me.TSCustomRemove.Name = "TSCustomRemove"
        Me.TSCustomRemove.Size = New System.Drawing.Size(196, 22)
        Me.TSCustomRemove.Text = "Remove from library"
        '
        'TSCustomEdit
        '
        Me.TSCustomEdit.Image = My.Resources.Resources.LibBtnChangeName_16
        Me.TSCustomEdit.Name = "TSCustomEdit"
        Me.TSCustomEdit.Size = New System.Drawing.Size(196, 22)
        Me.TSCustomEdit.Text = "Change name"
        '
        'TSCustomNote
        '
        Me.TSCustomNote.Image = My.Resources.Resources.LibBtnNote_16
        Me.TSCustomNote.Name = "TSCustomNote"
        Me.TSCustomNote.Size = New System.Drawing.Size(196, 22)
        Me.TSCustomNote.Text = "Add | Edit note"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ReshowDelay = 200
        '
        'TaskPaneLibraryPPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 714)
        Me.Controls.Add(Me.TabControlMain)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPaneLibraryPPT"
        Me.ShowIcon = False
        Me.Text = "Gardadex toolbox"
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPagePersonal.ResumeLayout(False)
        Me.TabPageShared.ResumeLayout(False)
        Me.TabPageShared.PerformLayout()
        Me.PanelSetLibrary.ResumeLayout(False)
        Me.CMSAddButtonPersonal.ResumeLayout(False)
        Me.CMSEditPersonal.ResumeLayout(False)
        Me.CMSAddButtonCustom.ResumeLayout(False)
        Me.CMSEditCustom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblTitle As Label
    Friend WithEvents PictureBoxLogo As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BtnBack As Button
    Friend WithEvents TabControlMain As TabControl
    Friend WithEvents TabPagePersonal As TabPage
    Friend WithEvents TabPageShared As TabPage
    Friend WithEvents TreeViewMenuPersonal As TreeView
    Friend WithEvents BtnAddPersonal As Button
    Friend WithEvents ImageListLibrary As ImageList
    Friend WithEvents BtnLibraryDisconnect As Button
    Friend WithEvents BtnAddCustom As Button
    Friend WithEvents TreeViewMenuCustom As TreeView
    Friend WithEvents PanelSetLibrary As Panel
    Friend WithEvents BtnSetCustomLibrary As Button
    Friend WithEvents BtnConnectToCustomLibrary As Button
    Friend WithEvents LblDescription As Label
    Friend WithEvents BtnLibraryOpenFolder As Button
    Friend WithEvents CMSAddButtonPersonal As ContextMenuStrip
    Friend WithEvents TSPersonalAddPresentation As ToolStripMenuItem
    Friend WithEvents TSPersonalAddShape As ToolStripMenuItem
    Friend WithEvents TSPersonalAddImageSelected As ToolStripMenuItem
    Friend WithEvents TSPersonalAddSlide As ToolStripMenuItem
    Friend WithEvents CMSEditPersonal As ContextMenuStrip
    Friend WithEvents TSPersonalRemove As ToolStripMenuItem
    Friend WithEvents TSPersonalEdit As ToolStripMenuItem
    Friend WithEvents CMSAddButtonCustom As ContextMenuStrip
    Friend WithEvents TSCustomAddPresentation As ToolStripMenuItem
    Friend WithEvents TSCustomAddShape As ToolStripMenuItem
    Friend WithEvents TSCustomAddImageSelected As ToolStripMenuItem
    Friend WithEvents TSCustomAddSlide As ToolStripMenuItem
    Friend WithEvents CMSEditCustom As ContextMenuStrip
    Friend WithEvents TSCustomRemove As ToolStripMenuItem
    Friend WithEvents TSCustomEdit As ToolStripMenuItem
    Friend WithEvents TSPersonalNote As ToolStripMenuItem
    Friend WithEvents TSCustomNote As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LblTooltip As Label
    Friend WithEvents TSPersonalAdd As ToolStripMenuItem
    Friend WithEvents TSCustomAdd As ToolStripMenuItem
    Friend WithEvents BtnDownCustom As Button
    Friend WithEvents BtnUpCustom As Button
    Friend WithEvents BtnDownPersonal As Button
    Friend WithEvents BtnUpPersonal As Button
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSPersonalAddImageExternal As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSCustomAddImageExternal As ToolStripMenuItem
    Friend WithEvents BtnExportCustom As Button
    Friend WithEvents BtnImportCustom As Button
    Friend WithEvents BtnExportPersonal As Button
    Friend WithEvents BtnImportPersonal As Button
    Friend WithEvents BtnRestorePersonal As Button
    Friend WithEvents ToolTipBtn As ToolTip
End Class
