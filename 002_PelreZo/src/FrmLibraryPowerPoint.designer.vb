Partial Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLibraryPowerPoint))
        Me.PanelLeft = New System.Windows.Forms.Panel()
        Me.btnUsers = New System.Windows.Forms.Button()
        Me.BtnLibraryOpenFolder = New System.Windows.Forms.Button()
        Me.btnSearchOpen = New System.Windows.Forms.Button()
        Me.BtnLibraryDisconnect = New System.Windows.Forms.Button()
        Me.BtnExportPersonal = New System.Windows.Forms.Button()
        Me.TabControlLibrary = New System.Windows.Forms.TabControl()
        Me.TabPersonal = New System.Windows.Forms.TabPage()
        Me.TreeViewMenuPersonal = New System.Windows.Forms.TreeView()
        Me.ImageListLibrary = New System.Windows.Forms.ImageList(Me.components)
        Me.TabShared = New System.Windows.Forms.TabPage()
        Me.PanelSetLibrary = New System.Windows.Forms.Panel()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.BtnConnectToCustomLibrary = New System.Windows.Forms.Button()
        Me.BtnSetCustomLibrary = New System.Windows.Forms.Button()
        Me.TreeViewMenuShared = New System.Windows.Forms.TreeView()
        Me.TabSearch = New System.Windows.Forms.TabPage()
        Me.TVSearch = New System.Windows.Forms.TreeView()
        Me.BtnUpPersonal = New System.Windows.Forms.Button()
        Me.BtnImportPersonal = New System.Windows.Forms.Button()
        Me.BtnDownPersonal = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.checklbSearchTags = New System.Windows.Forms.CheckedListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbxSearchLibrary = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbxSearchItemType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxSearchCreatedBy = New System.Windows.Forms.ComboBox()
        Me.txtSearchNote = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearchName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelRight = New System.Windows.Forms.Panel()
        Me.PanelAdminYES = New System.Windows.Forms.Panel()
        Me.PanelUserModifications = New System.Windows.Forms.Panel()
        Me.lblUserEdit = New System.Windows.Forms.Label()
        Me.lblUserAdd = New System.Windows.Forms.Label()
        Me.BtnUserAddConfirm = New System.Windows.Forms.Button()
        Me.btnUserEditConfirm = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtUserPassword = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUserLogin = New System.Windows.Forms.TextBox()
        Me.cbxRole = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnUserUndo = New System.Windows.Forms.Button()
        Me.btnUserSave = New System.Windows.Forms.Button()
        Me.DataGridViewUsers = New System.Windows.Forms.DataGridView()
        Me.btnUserRemove = New System.Windows.Forms.Button()
        Me.btnUserEdit = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnUserAdd = New System.Windows.Forms.Button()
        Me.PanelAdminNO = New System.Windows.Forms.Panel()
        Me.btnAdminLogin = New System.Windows.Forms.Button()
        Me.txtAdminPassword = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAdminLogin = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelNewLib = New System.Windows.Forms.Panel()
        Me.btnNewLibLocation = New System.Windows.Forms.Button()
        Me.txtNewLibUserPassword = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtNewLibUserLogin = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtNewLibUserName = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnNewLibCreate = New System.Windows.Forms.Button()
        Me.txtNewLibLocation = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNewLibName = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PanelSearch = New System.Windows.Forms.Panel()
        Me.PanelLogin = New System.Windows.Forms.Panel()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelTooltip = New System.Windows.Forms.Panel()
        Me.lblItemCreatedByOn = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblItemNote = New System.Windows.Forms.Label()
        Me.lblItemModifiedByOn = New System.Windows.Forms.Label()
        Me.lblItemName = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PboxImage = New System.Windows.Forms.PictureBox()
        Me.PanelItemEdit = New System.Windows.Forms.Panel()
        Me.BtnItemEditUndo = New System.Windows.Forms.Button()
        Me.BtnItemEditSave = New System.Windows.Forms.Button()
        Me.txtItemNote = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lboxTags = New System.Windows.Forms.ListBox()
        Me.btnTagRemove = New System.Windows.Forms.Button()
        Me.btnTagEdit = New System.Windows.Forms.Button()
        Me.btnTagAdd = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelExportImport = New System.Windows.Forms.Panel()
        Me.BtnOpenAnotherFile = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.LvItems = New System.Windows.Forms.ListView()
        Me.CheckSelectAll = New System.Windows.Forms.CheckBox()
        Me.labImport = New System.Windows.Forms.Label()
        Me.labExport = New System.Windows.Forms.Label()
        Me.CMSFolderPowerPoint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSPersonalAddFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalDeleteFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalChangeFolderName = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddPresentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddSlide = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddShape = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalAddImageSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSPersonalAddImageExternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSPersonalAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSPersonalEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelLeft.SuspendLayout()
        Me.TabControlLibrary.SuspendLayout()
        Me.TabPersonal.SuspendLayout()
        Me.TabShared.SuspendLayout()
        Me.PanelSetLibrary.SuspendLayout()
        Me.TabSearch.SuspendLayout()
        Me.PanelRight.SuspendLayout()
        Me.PanelAdminYES.SuspendLayout()
        Me.PanelUserModifications.SuspendLayout()
        CType(Me.DataGridViewUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdminNO.SuspendLayout()
        Me.PanelNewLib.SuspendLayout()
        Me.PanelSearch.SuspendLayout()
        Me.PanelLogin.SuspendLayout()
        Me.PanelTooltip.SuspendLayout()
        CType(Me.PboxImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelItemEdit.SuspendLayout()
        Me.PanelExportImport.SuspendLayout()
        Me.CMSFolderPowerPoint.SuspendLayout()
        Me.CMSItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelLeft
        '
        Me.PanelLeft.Controls.Add(Me.btnUsers)
        Me.PanelLeft.Controls.Add(Me.BtnLibraryOpenFolder)
        Me.PanelLeft.Controls.Add(Me.btnSearchOpen)
        Me.PanelLeft.Controls.Add(Me.BtnLibraryDisconnect)
        Me.PanelLeft.Controls.Add(Me.BtnExportPersonal)
        Me.PanelLeft.Controls.Add(Me.TabControlLibrary)
        Me.PanelLeft.Controls.Add(Me.BtnUpPersonal)
        Me.PanelLeft.Controls.Add(Me.BtnImportPersonal)
        Me.PanelLeft.Controls.Add(Me.BtnDownPersonal)
        Me.PanelLeft.Location = New System.Drawing.Point(12, 12)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(265, 637)
        Me.PanelLeft.TabIndex = 0
        '
        'btnUsers
        '
        Me.btnUsers.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnUsers.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.btnUsers.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnUsers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUsers.Image = My.Resources.Resources.LibUsers_16
        Me.btnUsers.Location = New System.Drawing.Point(189, 3)
        Me.btnUsers.Name = "btnUsers"
        Me.btnUsers.Size = New System.Drawing.Size(25, 25)
        Me.btnUsers.TabIndex = 338
        Me.btnUsers.TabStop = False
        Me.btnUsers.UseVisualStyleBackColor = True
        '
        'BtnLibraryOpenFolder
        '
        Me.BtnLibraryOpenFolder.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnLibraryOpenFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnLibraryOpenFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLibraryOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLibraryOpenFolder.Image = My.Resources.Resources.LibBtnLinkInfo_16
        Me.BtnLibraryOpenFolder.Location = New System.Drawing.Point(127, 3)
        Me.BtnLibraryOpenFolder.Name = "BtnLibraryOpenFolder"
        Me.BtnLibraryOpenFolder.Size = New System.Drawing.Size(25, 25)
        Me.BtnLibraryOpenFolder.TabIndex = 107
        Me.BtnLibraryOpenFolder.TabStop = False
        Me.BtnLibraryOpenFolder.UseVisualStyleBackColor = True
        '
        'btnSearchOpen
        '
        Me.btnSearchOpen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSearchOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.btnSearchOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSearchOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchOpen.Image = My.Resources.Resources.Search_16
        Me.btnSearchOpen.Location = New System.Drawing.Point(235, 3)
        Me.btnSearchOpen.Name = "btnSearchOpen"
        Me.btnSearchOpen.Size = New System.Drawing.Size(25, 25)
        Me.btnSearchOpen.TabIndex = 337
        Me.btnSearchOpen.TabStop = False
        Me.btnSearchOpen.UseVisualStyleBackColor = True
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
        Me.BtnLibraryDisconnect.Location = New System.Drawing.Point(158, 3)
        Me.BtnLibraryDisconnect.Name = "BtnLibraryDisconnect"
        Me.BtnLibraryDisconnect.Size = New System.Drawing.Size(25, 25)
        Me.BtnLibraryDisconnect.TabIndex = 106
        Me.BtnLibraryDisconnect.TabStop = False
        Me.BtnLibraryDisconnect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnLibraryDisconnect.UseVisualStyleBackColor = True
        '
        'BtnExportPersonal
        '
        Me.BtnExportPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnExportPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnExportPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnExportPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportPersonal.Image = My.Resources.Resources.LibExport_19
        Me.BtnExportPersonal.Location = New System.Drawing.Point(96, 3)
        Me.BtnExportPersonal.Name = "BtnExportPersonal"
        Me.BtnExportPersonal.Size = New System.Drawing.Size(25, 25)
        Me.BtnExportPersonal.TabIndex = 336
        Me.BtnExportPersonal.TabStop = False
        Me.BtnExportPersonal.UseVisualStyleBackColor = True
        '
        'TabControlLibrary
        '
        Me.TabControlLibrary.Controls.Add(Me.TabPersonal)
        Me.TabControlLibrary.Controls.Add(Me.TabShared)
        Me.TabControlLibrary.Controls.Add(Me.TabSearch)
        Me.TabControlLibrary.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabControlLibrary.Location = New System.Drawing.Point(3, 34)
        Me.TabControlLibrary.Name = "TabControlLibrary"
        Me.TabControlLibrary.SelectedIndex = 0
        Me.TabControlLibrary.Size = New System.Drawing.Size(257, 600)
        Me.TabControlLibrary.TabIndex = 5
        '
        'TabPersonal
        '
        Me.TabPersonal.BackColor = System.Drawing.Color.White
        Me.TabPersonal.Controls.Add(Me.TreeViewMenuPersonal)
        Me.TabPersonal.Location = New System.Drawing.Point(4, 26)
        Me.TabPersonal.Name = "TabPersonal"
        Me.TabPersonal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPersonal.Size = New System.Drawing.Size(249, 570)
        Me.TabPersonal.TabIndex = 0
        Me.TabPersonal.Text = "Personal"
        '
        'TreeViewMenuPersonal
        '
        Me.TreeViewMenuPersonal.AllowDrop = True
        Me.TreeViewMenuPersonal.BackColor = System.Drawing.Color.White
        Me.TreeViewMenuPersonal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewMenuPersonal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewMenuPersonal.HideSelection = False
        Me.TreeViewMenuPersonal.ImageIndex = 0
        Me.TreeViewMenuPersonal.ImageList = Me.ImageListLibrary
        Me.TreeViewMenuPersonal.Indent = 20
        Me.TreeViewMenuPersonal.ItemHeight = 27
        Me.TreeViewMenuPersonal.Location = New System.Drawing.Point(6, 6)
        Me.TreeViewMenuPersonal.Name = "TreeViewMenuPersonal"
        Me.TreeViewMenuPersonal.SelectedImageIndex = 0
        Me.TreeViewMenuPersonal.ShowLines = False
        Me.TreeViewMenuPersonal.ShowPlusMinus = False
        Me.TreeViewMenuPersonal.Size = New System.Drawing.Size(237, 558)
        Me.TreeViewMenuPersonal.TabIndex = 3
        '
        'ImageListLibrary
        '
        Me.ImageListLibrary.ImageStream = CType(resources.GetObject("ImageListLibrary.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListLibrary.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListLibrary.Images.SetKeyName(0, "LibFolderClosedYellow@16.png")
        Me.ImageListLibrary.Images.SetKeyName(1, "LibFolderOpenYellow@16.png")
        Me.ImageListLibrary.Images.SetKeyName(2, "LibPres@16.png")
        Me.ImageListLibrary.Images.SetKeyName(3, "LibSlide@16.png")
        Me.ImageListLibrary.Images.SetKeyName(4, "LibShape@16.png")
        Me.ImageListLibrary.Images.SetKeyName(5, "LibImage@16.png")
        '
        'TabShared
        '
        Me.TabShared.BackColor = System.Drawing.Color.White
        Me.TabShared.Controls.Add(Me.PanelSetLibrary)
        Me.TabShared.Controls.Add(Me.TreeViewMenuShared)
        Me.TabShared.Location = New System.Drawing.Point(4, 26)
        Me.TabShared.Name = "TabShared"
        Me.TabShared.Padding = New System.Windows.Forms.Padding(3)
        Me.TabShared.Size = New System.Drawing.Size(249, 570)
        Me.TabShared.TabIndex = 1
        Me.TabShared.Text = "Shared"
        '
        'PanelSetLibrary
        '
        Me.PanelSetLibrary.Controls.Add(Me.LblDescription)
        Me.PanelSetLibrary.Controls.Add(Me.BtnConnectToCustomLibrary)
        Me.PanelSetLibrary.Controls.Add(Me.BtnSetCustomLibrary)
        Me.PanelSetLibrary.Location = New System.Drawing.Point(-1, 0)
        Me.PanelSetLibrary.Name = "PanelSetLibrary"
        Me.PanelSetLibrary.Size = New System.Drawing.Size(253, 567)
        Me.PanelSetLibrary.TabIndex = 105
        '
        'LblDescription
        '
        Me.LblDescription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblDescription.Location = New System.Drawing.Point(8, 10)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(219, 76)
        Me.LblDescription.TabIndex = 106
        Me.LblDescription.Text = "Click one of the buttons below to either, choose the existing shared library file" &
    " or select a folder where a new library will be created."
        '
        'BtnConnectToCustomLibrary
        '
        Me.BtnConnectToCustomLibrary.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnConnectToCustomLibrary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnConnectToCustomLibrary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnConnectToCustomLibrary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnConnectToCustomLibrary.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnConnectToCustomLibrary.Image = My.Resources.Resources.LibBtnLink_16
        Me.BtnConnectToCustomLibrary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnConnectToCustomLibrary.Location = New System.Drawing.Point(32, 92)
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
        Me.BtnSetCustomLibrary.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSetCustomLibrary.Image = My.Resources.Resources.LibBtnChangeLibLoc_16
        Me.BtnSetCustomLibrary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSetCustomLibrary.Location = New System.Drawing.Point(32, 151)
        Me.BtnSetCustomLibrary.Name = "BtnSetCustomLibrary"
        Me.BtnSetCustomLibrary.Size = New System.Drawing.Size(164, 32)
        Me.BtnSetCustomLibrary.TabIndex = 104
        Me.BtnSetCustomLibrary.TabStop = False
        Me.BtnSetCustomLibrary.Text = "     Create new library"
        Me.BtnSetCustomLibrary.UseVisualStyleBackColor = True
        '
        'TreeViewMenuShared
        '
        Me.TreeViewMenuShared.AllowDrop = True
        Me.TreeViewMenuShared.BackColor = System.Drawing.Color.White
        Me.TreeViewMenuShared.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewMenuShared.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeViewMenuShared.HideSelection = False
        Me.TreeViewMenuShared.ImageIndex = 0
        Me.TreeViewMenuShared.ImageList = Me.ImageListLibrary
        Me.TreeViewMenuShared.Indent = 20
        Me.TreeViewMenuShared.ItemHeight = 27
        Me.TreeViewMenuShared.Location = New System.Drawing.Point(6, 6)
        Me.TreeViewMenuShared.Name = "TreeViewMenuShared"
        Me.TreeViewMenuShared.SelectedImageIndex = 0
        Me.TreeViewMenuShared.ShowLines = False
        Me.TreeViewMenuShared.ShowPlusMinus = False
        Me.TreeViewMenuShared.Size = New System.Drawing.Size(224, 558)
        Me.TreeViewMenuShared.TabIndex = 4
        '
        'TabSearch
        '
        Me.TabSearch.BackColor = System.Drawing.Color.White
        Me.TabSearch.Controls.Add(Me.TVSearch)
        Me.TabSearch.Location = New System.Drawing.Point(4, 26)
        Me.TabSearch.Name = "TabSearch"
        Me.TabSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSearch.Size = New System.Drawing.Size(249, 570)
        Me.TabSearch.TabIndex = 2
        Me.TabSearch.Text = "Search result"
        '
        'TVSearch
        '
        Me.TVSearch.AllowDrop = True
        Me.TVSearch.BackColor = System.Drawing.Color.White
        Me.TVSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TVSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TVSearch.HideSelection = False
        Me.TVSearch.ImageIndex = 0
        Me.TVSearch.ImageList = Me.ImageListLibrary
        Me.TVSearch.Indent = 20
        Me.TVSearch.ItemHeight = 27
        Me.TVSearch.Location = New System.Drawing.Point(6, 6)
        Me.TVSearch.Name = "TVSearch"
        Me.TVSearch.SelectedImageIndex = 0
        Me.TVSearch.ShowLines = False
        Me.TVSearch.ShowPlusMinus = False
        Me.TVSearch.Size = New System.Drawing.Size(240, 558)
        Me.TVSearch.TabIndex = 4
        '
        'BtnUpPersonal
        '
        Me.BtnUpPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnUpPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnUpPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnUpPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpPersonal.Image = My.Resources.Resources.LibUp_16
        Me.BtnUpPersonal.Location = New System.Drawing.Point(3, 3)
        Me.BtnUpPersonal.Name = "BtnUpPersonal"
        Me.BtnUpPersonal.Size = New System.Drawing.Size(25, 25)
        Me.BtnUpPersonal.TabIndex = 333
        Me.BtnUpPersonal.TabStop = False
        Me.BtnUpPersonal.UseVisualStyleBackColor = True
        '
        'BtnImportPersonal
        '
        Me.BtnImportPersonal.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnImportPersonal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.BtnImportPersonal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnImportPersonal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImportPersonal.Image = My.Resources.Resources.LibImport_19
        Me.BtnImportPersonal.Location = New System.Drawing.Point(65, 3)
        Me.BtnImportPersonal.Name = "BtnImportPersonal"
        Me.BtnImportPersonal.Size = New System.Drawing.Size(25, 25)
        Me.BtnImportPersonal.TabIndex = 335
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
        Me.BtnDownPersonal.Location = New System.Drawing.Point(34, 3)
        Me.BtnDownPersonal.Name = "BtnDownPersonal"
        Me.BtnDownPersonal.Size = New System.Drawing.Size(25, 25)
        Me.BtnDownPersonal.TabIndex = 334
        Me.BtnDownPersonal.TabStop = False
        Me.BtnDownPersonal.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 333)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 15)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Tags:"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(20, 528)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(123, 25)
        Me.btnSearch.TabIndex = 332
        Me.btnSearch.TabStop = False
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'checklbSearchTags
        '
        Me.checklbSearchTags.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.checklbSearchTags.FormattingEnabled = True
        Me.checklbSearchTags.Location = New System.Drawing.Point(20, 356)
        Me.checklbSearchTags.Name = "checklbSearchTags"
        Me.checklbSearchTags.Size = New System.Drawing.Size(272, 166)
        Me.checklbSearchTags.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Library:"
        '
        'cbxSearchLibrary
        '
        Me.cbxSearchLibrary.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbxSearchLibrary.FormattingEnabled = True
        Me.cbxSearchLibrary.Location = New System.Drawing.Point(20, 31)
        Me.cbxSearchLibrary.Name = "cbxSearchLibrary"
        Me.cbxSearchLibrary.Size = New System.Drawing.Size(272, 23)
        Me.cbxSearchLibrary.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 282)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Item type:"
        '
        'cbxSearchItemType
        '
        Me.cbxSearchItemType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbxSearchItemType.FormattingEnabled = True
        Me.cbxSearchItemType.Items.AddRange(New Object() {"Any", "Presentation", "Slide", "Shape", "Image"})
        Me.cbxSearchItemType.Location = New System.Drawing.Point(20, 304)
        Me.cbxSearchItemType.Name = "cbxSearchItemType"
        Me.cbxSearchItemType.Size = New System.Drawing.Size(272, 23)
        Me.cbxSearchItemType.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 229)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Created by:"
        '
        'cbxSearchCreatedBy
        '
        Me.cbxSearchCreatedBy.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbxSearchCreatedBy.FormattingEnabled = True
        Me.cbxSearchCreatedBy.Location = New System.Drawing.Point(20, 250)
        Me.cbxSearchCreatedBy.Name = "cbxSearchCreatedBy"
        Me.cbxSearchCreatedBy.Size = New System.Drawing.Size(272, 23)
        Me.cbxSearchCreatedBy.TabIndex = 9
        '
        'txtSearchNote
        '
        Me.txtSearchNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchNote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSearchNote.Location = New System.Drawing.Point(20, 140)
        Me.txtSearchNote.Multiline = True
        Me.txtSearchNote.Name = "txtSearchNote"
        Me.txtSearchNote.Size = New System.Drawing.Size(272, 79)
        Me.txtSearchNote.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Note:"
        '
        'txtSearchName
        '
        Me.txtSearchName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSearchName.Location = New System.Drawing.Point(20, 83)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(272, 23)
        Me.txtSearchName.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Name:"
        '
        'PanelRight
        '
        Me.PanelRight.Controls.Add(Me.PanelExportImport)
        Me.PanelRight.Controls.Add(Me.PanelAdminYES)
        Me.PanelRight.Controls.Add(Me.PanelAdminNO)
        Me.PanelRight.Controls.Add(Me.PanelTooltip)
        Me.PanelRight.Controls.Add(Me.PanelItemEdit)
        Me.PanelRight.Controls.Add(Me.PanelNewLib)
        Me.PanelRight.Controls.Add(Me.PanelLogin)
        Me.PanelRight.Controls.Add(Me.PanelSearch)
        Me.PanelRight.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelRight.Location = New System.Drawing.Point(283, 12)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(704, 637)
        Me.PanelRight.TabIndex = 1
        '
        'PanelAdminYES
        '
        Me.PanelAdminYES.Controls.Add(Me.PanelUserModifications)
        Me.PanelAdminYES.Controls.Add(Me.btnUserUndo)
        Me.PanelAdminYES.Controls.Add(Me.btnUserSave)
        Me.PanelAdminYES.Controls.Add(Me.DataGridViewUsers)
        Me.PanelAdminYES.Controls.Add(Me.btnUserRemove)
        Me.PanelAdminYES.Controls.Add(Me.btnUserEdit)
        Me.PanelAdminYES.Controls.Add(Me.Label19)
        Me.PanelAdminYES.Controls.Add(Me.btnUserAdd)
        Me.PanelAdminYES.Location = New System.Drawing.Point(376, 475)
        Me.PanelAdminYES.Name = "PanelAdminYES"
        Me.PanelAdminYES.Size = New System.Drawing.Size(704, 637)
        Me.PanelAdminYES.TabIndex = 5
        '
        'PanelUserModifications
        '
        Me.PanelUserModifications.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelUserModifications.Controls.Add(Me.lblUserEdit)
        Me.PanelUserModifications.Controls.Add(Me.lblUserAdd)
        Me.PanelUserModifications.Controls.Add(Me.BtnUserAddConfirm)
        Me.PanelUserModifications.Controls.Add(Me.btnUserEditConfirm)
        Me.PanelUserModifications.Controls.Add(Me.Label22)
        Me.PanelUserModifications.Controls.Add(Me.Label21)
        Me.PanelUserModifications.Controls.Add(Me.txtUserPassword)
        Me.PanelUserModifications.Controls.Add(Me.txtUserName)
        Me.PanelUserModifications.Controls.Add(Me.Label20)
        Me.PanelUserModifications.Controls.Add(Me.txtUserLogin)
        Me.PanelUserModifications.Controls.Add(Me.cbxRole)
        Me.PanelUserModifications.Controls.Add(Me.Label11)
        Me.PanelUserModifications.Location = New System.Drawing.Point(18, 332)
        Me.PanelUserModifications.Name = "PanelUserModifications"
        Me.PanelUserModifications.Size = New System.Drawing.Size(533, 298)
        Me.PanelUserModifications.TabIndex = 350
        '
        'lblUserEdit
        '
        Me.lblUserEdit.AutoSize = True
        Me.lblUserEdit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserEdit.Location = New System.Drawing.Point(243, 57)
        Me.lblUserEdit.Name = "lblUserEdit"
        Me.lblUserEdit.Size = New System.Drawing.Size(219, 15)
        Me.lblUserEdit.TabIndex = 359
        Me.lblUserEdit.Text = "Modify the fields below to edit user data"
        '
        'lblUserAdd
        '
        Me.lblUserAdd.AutoSize = True
        Me.lblUserAdd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserAdd.Location = New System.Drawing.Point(12, 12)
        Me.lblUserAdd.Name = "lblUserAdd"
        Me.lblUserAdd.Size = New System.Drawing.Size(287, 15)
        Me.lblUserAdd.TabIndex = 358
        Me.lblUserAdd.Text = "Fill in the fields below to add a new user to the library"
        '
        'BtnUserAddConfirm
        '
        Me.BtnUserAddConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnUserAddConfirm.FlatAppearance.BorderSize = 0
        Me.BtnUserAddConfirm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.BtnUserAddConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUserAddConfirm.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnUserAddConfirm.ForeColor = System.Drawing.Color.White
        Me.BtnUserAddConfirm.Location = New System.Drawing.Point(14, 258)
        Me.BtnUserAddConfirm.Name = "BtnUserAddConfirm"
        Me.BtnUserAddConfirm.Size = New System.Drawing.Size(179, 25)
        Me.BtnUserAddConfirm.TabIndex = 5
        Me.BtnUserAddConfirm.TabStop = False
        Me.BtnUserAddConfirm.Text = "Confirm"
        Me.BtnUserAddConfirm.UseVisualStyleBackColor = False
        '
        'btnUserEditConfirm
        '
        Me.btnUserEditConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnUserEditConfirm.FlatAppearance.BorderSize = 0
        Me.btnUserEditConfirm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnUserEditConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEditConfirm.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserEditConfirm.ForeColor = System.Drawing.Color.White
        Me.btnUserEditConfirm.Location = New System.Drawing.Point(15, 258)
        Me.btnUserEditConfirm.Name = "btnUserEditConfirm"
        Me.btnUserEditConfirm.Size = New System.Drawing.Size(179, 25)
        Me.btnUserEditConfirm.TabIndex = 6
        Me.btnUserEditConfirm.TabStop = False
        Me.btnUserEditConfirm.Text = "Apply changes"
        Me.btnUserEditConfirm.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 198)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 15)
        Me.Label22.TabIndex = 354
        Me.Label22.Text = "Password:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 99)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 15)
        Me.Label21.TabIndex = 353
        Me.Label21.Text = "Name:"
        '
        'txtUserPassword
        '
        Me.txtUserPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserPassword.Location = New System.Drawing.Point(15, 219)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.Size = New System.Drawing.Size(179, 23)
        Me.txtUserPassword.TabIndex = 4
        '
        'txtUserName
        '
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Location = New System.Drawing.Point(15, 120)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(179, 23)
        Me.txtUserName.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 15)
        Me.Label20.TabIndex = 350
        Me.Label20.Text = "Role:"
        '
        'txtUserLogin
        '
        Me.txtUserLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserLogin.Location = New System.Drawing.Point(15, 169)
        Me.txtUserLogin.Name = "txtUserLogin"
        Me.txtUserLogin.Size = New System.Drawing.Size(179, 23)
        Me.txtUserLogin.TabIndex = 3
        '
        'cbxRole
        '
        Me.cbxRole.FormattingEnabled = True
        Me.cbxRole.Items.AddRange(New Object() {"ADMIN", "EDITOR", "READER"})
        Me.cbxRole.Location = New System.Drawing.Point(15, 64)
        Me.cbxRole.Name = "cbxRole"
        Me.cbxRole.Size = New System.Drawing.Size(179, 23)
        Me.cbxRole.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 15)
        Me.Label11.TabIndex = 349
        Me.Label11.Text = "Login:"
        '
        'btnUserUndo
        '
        Me.btnUserUndo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUserUndo.FlatAppearance.BorderSize = 0
        Me.btnUserUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserUndo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserUndo.Image = My.Resources.Resources.Undo_x64
        Me.btnUserUndo.Location = New System.Drawing.Point(664, 6)
        Me.btnUserUndo.Name = "btnUserUndo"
        Me.btnUserUndo.Size = New System.Drawing.Size(32, 32)
        Me.btnUserUndo.TabIndex = 346
        Me.btnUserUndo.TabStop = False
        Me.btnUserUndo.UseVisualStyleBackColor = True
        '
        'btnUserSave
        '
        Me.btnUserSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUserSave.FlatAppearance.BorderSize = 0
        Me.btnUserSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserSave.Image = My.Resources.Resources.Save_x64
        Me.btnUserSave.Location = New System.Drawing.Point(626, 6)
        Me.btnUserSave.Name = "btnUserSave"
        Me.btnUserSave.Size = New System.Drawing.Size(32, 32)
        Me.btnUserSave.TabIndex = 345
        Me.btnUserSave.TabStop = False
        Me.btnUserSave.UseVisualStyleBackColor = True
        '
        'DataGridViewUsers
        '
        Me.DataGridViewUsers.AllowUserToAddRows = False
        Me.DataGridViewUsers.AllowUserToDeleteRows = False
        Me.DataGridViewUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewUsers.Location = New System.Drawing.Point(18, 52)
        Me.DataGridViewUsers.MultiSelect = False
        Me.DataGridViewUsers.Name = "DataGridViewUsers"
        Me.DataGridViewUsers.ReadOnly = True
        Me.DataGridViewUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewUsers.Size = New System.Drawing.Size(533, 274)
        Me.DataGridViewUsers.TabIndex = 342
        '
        'btnUserRemove
        '
        Me.btnUserRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnUserRemove.FlatAppearance.BorderSize = 0
        Me.btnUserRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnUserRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserRemove.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserRemove.ForeColor = System.Drawing.Color.White
        Me.btnUserRemove.Location = New System.Drawing.Point(557, 114)
        Me.btnUserRemove.Name = "btnUserRemove"
        Me.btnUserRemove.Size = New System.Drawing.Size(123, 25)
        Me.btnUserRemove.TabIndex = 341
        Me.btnUserRemove.TabStop = False
        Me.btnUserRemove.Text = "Remove user"
        Me.btnUserRemove.UseVisualStyleBackColor = False
        '
        'btnUserEdit
        '
        Me.btnUserEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnUserEdit.FlatAppearance.BorderSize = 0
        Me.btnUserEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnUserEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserEdit.ForeColor = System.Drawing.Color.White
        Me.btnUserEdit.Location = New System.Drawing.Point(557, 83)
        Me.btnUserEdit.Name = "btnUserEdit"
        Me.btnUserEdit.Size = New System.Drawing.Size(123, 25)
        Me.btnUserEdit.TabIndex = 340
        Me.btnUserEdit.TabStop = False
        Me.btnUserEdit.Text = "Edit user"
        Me.btnUserEdit.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(403, 23)
        Me.Label19.TabIndex = 339
        Me.Label19.Text = "You are an administrator of this library. You can edit user data below:"
        '
        'btnUserAdd
        '
        Me.btnUserAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnUserAdd.FlatAppearance.BorderSize = 0
        Me.btnUserAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnUserAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUserAdd.ForeColor = System.Drawing.Color.White
        Me.btnUserAdd.Location = New System.Drawing.Point(557, 52)
        Me.btnUserAdd.Name = "btnUserAdd"
        Me.btnUserAdd.Size = New System.Drawing.Size(123, 25)
        Me.btnUserAdd.TabIndex = 338
        Me.btnUserAdd.TabStop = False
        Me.btnUserAdd.Text = "Add new user"
        Me.btnUserAdd.UseVisualStyleBackColor = False
        '
        'PanelAdminNO
        '
        Me.PanelAdminNO.Controls.Add(Me.btnAdminLogin)
        Me.PanelAdminNO.Controls.Add(Me.txtAdminPassword)
        Me.PanelAdminNO.Controls.Add(Me.Label17)
        Me.PanelAdminNO.Controls.Add(Me.txtAdminLogin)
        Me.PanelAdminNO.Controls.Add(Me.Label18)
        Me.PanelAdminNO.Controls.Add(Me.Label16)
        Me.PanelAdminNO.Location = New System.Drawing.Point(65, 7)
        Me.PanelAdminNO.Name = "PanelAdminNO"
        Me.PanelAdminNO.Size = New System.Drawing.Size(261, 281)
        Me.PanelAdminNO.TabIndex = 4
        '
        'btnAdminLogin
        '
        Me.btnAdminLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnAdminLogin.FlatAppearance.BorderSize = 0
        Me.btnAdminLogin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAdminLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdminLogin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAdminLogin.ForeColor = System.Drawing.Color.White
        Me.btnAdminLogin.Location = New System.Drawing.Point(18, 219)
        Me.btnAdminLogin.Name = "btnAdminLogin"
        Me.btnAdminLogin.Size = New System.Drawing.Size(123, 25)
        Me.btnAdminLogin.TabIndex = 13
        Me.btnAdminLogin.TabStop = False
        Me.btnAdminLogin.Text = "Login"
        Me.btnAdminLogin.UseVisualStyleBackColor = False
        '
        'txtAdminPassword
        '
        Me.txtAdminPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdminPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtAdminPassword.Location = New System.Drawing.Point(18, 176)
        Me.txtAdminPassword.Name = "txtAdminPassword"
        Me.txtAdminPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAdminPassword.Size = New System.Drawing.Size(218, 23)
        Me.txtAdminPassword.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 156)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 15)
        Me.Label17.TabIndex = 336
        Me.Label17.Text = "Admin password:"
        '
        'txtAdminLogin
        '
        Me.txtAdminLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdminLogin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtAdminLogin.Location = New System.Drawing.Point(18, 122)
        Me.txtAdminLogin.Name = "txtAdminLogin"
        Me.txtAdminLogin.Size = New System.Drawing.Size(218, 23)
        Me.txtAdminLogin.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(21, 102)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 15)
        Me.Label18.TabIndex = 334
        Me.Label18.Text = "Admin login:"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(18, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(218, 65)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "You are currently not logged in as an administrator. Please log in below to gain " &
    "administrative access."
        '
        'PanelNewLib
        '
        Me.PanelNewLib.Controls.Add(Me.btnNewLibLocation)
        Me.PanelNewLib.Controls.Add(Me.txtNewLibUserPassword)
        Me.PanelNewLib.Controls.Add(Me.Label29)
        Me.PanelNewLib.Controls.Add(Me.txtNewLibUserLogin)
        Me.PanelNewLib.Controls.Add(Me.Label28)
        Me.PanelNewLib.Controls.Add(Me.txtNewLibUserName)
        Me.PanelNewLib.Controls.Add(Me.Label27)
        Me.PanelNewLib.Controls.Add(Me.btnNewLibCreate)
        Me.PanelNewLib.Controls.Add(Me.txtNewLibLocation)
        Me.PanelNewLib.Controls.Add(Me.Label24)
        Me.PanelNewLib.Controls.Add(Me.txtNewLibName)
        Me.PanelNewLib.Controls.Add(Me.Label25)
        Me.PanelNewLib.Controls.Add(Me.Label26)
        Me.PanelNewLib.Location = New System.Drawing.Point(4, 80)
        Me.PanelNewLib.Name = "PanelNewLib"
        Me.PanelNewLib.Size = New System.Drawing.Size(366, 427)
        Me.PanelNewLib.TabIndex = 5
        '
        'btnNewLibLocation
        '
        Me.btnNewLibLocation.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNewLibLocation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.btnNewLibLocation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnNewLibLocation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewLibLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNewLibLocation.Image = My.Resources.Resources.LibBtnChangeLibLoc_16
        Me.btnNewLibLocation.Location = New System.Drawing.Point(242, 138)
        Me.btnNewLibLocation.Name = "btnNewLibLocation"
        Me.btnNewLibLocation.Size = New System.Drawing.Size(23, 23)
        Me.btnNewLibLocation.TabIndex = 343
        Me.btnNewLibLocation.TabStop = False
        Me.btnNewLibLocation.UseVisualStyleBackColor = True
        '
        'txtNewLibUserPassword
        '
        Me.txtNewLibUserPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLibUserPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNewLibUserPassword.Location = New System.Drawing.Point(18, 298)
        Me.txtNewLibUserPassword.Name = "txtNewLibUserPassword"
        Me.txtNewLibUserPassword.Size = New System.Drawing.Size(218, 23)
        Me.txtNewLibUserPassword.TabIndex = 341
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(18, 278)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 15)
        Me.Label29.TabIndex = 342
        Me.Label29.Text = "Admin password:"
        '
        'txtNewLibUserLogin
        '
        Me.txtNewLibUserLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLibUserLogin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNewLibUserLogin.Location = New System.Drawing.Point(18, 246)
        Me.txtNewLibUserLogin.Name = "txtNewLibUserLogin"
        Me.txtNewLibUserLogin.Size = New System.Drawing.Size(218, 23)
        Me.txtNewLibUserLogin.TabIndex = 339
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(18, 226)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 15)
        Me.Label28.TabIndex = 340
        Me.Label28.Text = "Admin login:"
        '
        'txtNewLibUserName
        '
        Me.txtNewLibUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLibUserName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNewLibUserName.Location = New System.Drawing.Point(18, 193)
        Me.txtNewLibUserName.Name = "txtNewLibUserName"
        Me.txtNewLibUserName.Size = New System.Drawing.Size(218, 23)
        Me.txtNewLibUserName.TabIndex = 337
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(18, 173)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 15)
        Me.Label27.TabIndex = 338
        Me.Label27.Text = "Admin user name:"
        '
        'btnNewLibCreate
        '
        Me.btnNewLibCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnNewLibCreate.FlatAppearance.BorderSize = 0
        Me.btnNewLibCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnNewLibCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewLibCreate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNewLibCreate.ForeColor = System.Drawing.Color.White
        Me.btnNewLibCreate.Location = New System.Drawing.Point(18, 337)
        Me.btnNewLibCreate.Name = "btnNewLibCreate"
        Me.btnNewLibCreate.Size = New System.Drawing.Size(218, 25)
        Me.btnNewLibCreate.TabIndex = 13
        Me.btnNewLibCreate.TabStop = False
        Me.btnNewLibCreate.Text = "Create a new shared library"
        Me.btnNewLibCreate.UseVisualStyleBackColor = False
        '
        'txtNewLibLocation
        '
        Me.txtNewLibLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLibLocation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNewLibLocation.Location = New System.Drawing.Point(18, 138)
        Me.txtNewLibLocation.Name = "txtNewLibLocation"
        Me.txtNewLibLocation.ReadOnly = True
        Me.txtNewLibLocation.Size = New System.Drawing.Size(218, 23)
        Me.txtNewLibLocation.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(18, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 15)
        Me.Label24.TabIndex = 336
        Me.Label24.Text = "Library location:"
        '
        'txtNewLibName
        '
        Me.txtNewLibName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewLibName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNewLibName.Location = New System.Drawing.Point(18, 84)
        Me.txtNewLibName.Name = "txtNewLibName"
        Me.txtNewLibName.Size = New System.Drawing.Size(218, 23)
        Me.txtNewLibName.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(18, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(115, 15)
        Me.Label25.TabIndex = 334
        Me.Label25.Text = "Library visible name:"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(18, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(302, 19)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Fill in the fields below to create a new shared library"
        '
        'PanelSearch
        '
        Me.PanelSearch.Controls.Add(Me.Label8)
        Me.PanelSearch.Controls.Add(Me.Label9)
        Me.PanelSearch.Controls.Add(Me.Label1)
        Me.PanelSearch.Controls.Add(Me.btnSearch)
        Me.PanelSearch.Controls.Add(Me.txtSearchName)
        Me.PanelSearch.Controls.Add(Me.checklbSearchTags)
        Me.PanelSearch.Controls.Add(Me.Label3)
        Me.PanelSearch.Controls.Add(Me.txtSearchNote)
        Me.PanelSearch.Controls.Add(Me.cbxSearchLibrary)
        Me.PanelSearch.Controls.Add(Me.cbxSearchCreatedBy)
        Me.PanelSearch.Controls.Add(Me.Label5)
        Me.PanelSearch.Controls.Add(Me.Label4)
        Me.PanelSearch.Controls.Add(Me.cbxSearchItemType)
        Me.PanelSearch.Location = New System.Drawing.Point(18, 20)
        Me.PanelSearch.Name = "PanelSearch"
        Me.PanelSearch.Size = New System.Drawing.Size(354, 604)
        Me.PanelSearch.TabIndex = 1
        '
        'PanelLogin
        '
        Me.PanelLogin.Controls.Add(Me.btnLogin)
        Me.PanelLogin.Controls.Add(Me.txtPassword)
        Me.PanelLogin.Controls.Add(Me.Label15)
        Me.PanelLogin.Controls.Add(Me.txtLogin)
        Me.PanelLogin.Controls.Add(Me.Label14)
        Me.PanelLogin.Location = New System.Drawing.Point(396, 66)
        Me.PanelLogin.Name = "PanelLogin"
        Me.PanelLogin.Size = New System.Drawing.Size(313, 349)
        Me.PanelLogin.TabIndex = 3
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnLogin.FlatAppearance.BorderSize = 0
        Me.btnLogin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Location = New System.Drawing.Point(18, 219)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(123, 25)
        Me.btnLogin.TabIndex = 9
        Me.btnLogin.TabStop = False
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(18, 176)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(218, 23)
        Me.txtPassword.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(21, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Password:"
        '
        'txtLogin
        '
        Me.txtLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(18, 122)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(218, 23)
        Me.txtLogin.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 15)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Login:"
        '
        'PanelTooltip
        '
        Me.PanelTooltip.Controls.Add(Me.lblItemCreatedByOn)
        Me.PanelTooltip.Controls.Add(Me.Label23)
        Me.PanelTooltip.Controls.Add(Me.lblItemNote)
        Me.PanelTooltip.Controls.Add(Me.lblItemModifiedByOn)
        Me.PanelTooltip.Controls.Add(Me.lblItemName)
        Me.PanelTooltip.Controls.Add(Me.Label13)
        Me.PanelTooltip.Controls.Add(Me.Label12)
        Me.PanelTooltip.Controls.Add(Me.Label10)
        Me.PanelTooltip.Controls.Add(Me.PboxImage)
        Me.PanelTooltip.Location = New System.Drawing.Point(414, 36)
        Me.PanelTooltip.Name = "PanelTooltip"
        Me.PanelTooltip.Size = New System.Drawing.Size(698, 627)
        Me.PanelTooltip.TabIndex = 2
        '
        'lblItemCreatedByOn
        '
        Me.lblItemCreatedByOn.Location = New System.Drawing.Point(120, 34)
        Me.lblItemCreatedByOn.Name = "lblItemCreatedByOn"
        Me.lblItemCreatedByOn.Size = New System.Drawing.Size(553, 20)
        Me.lblItemCreatedByOn.TabIndex = 10
        Me.lblItemCreatedByOn.Text = "test"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(21, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 15)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Created by/on:"
        '
        'lblItemNote
        '
        Me.lblItemNote.Location = New System.Drawing.Point(120, 87)
        Me.lblItemNote.Name = "lblItemNote"
        Me.lblItemNote.Size = New System.Drawing.Size(553, 54)
        Me.lblItemNote.TabIndex = 8
        Me.lblItemNote.Text = "test"
        '
        'lblItemModifiedByOn
        '
        Me.lblItemModifiedByOn.Location = New System.Drawing.Point(120, 61)
        Me.lblItemModifiedByOn.Name = "lblItemModifiedByOn"
        Me.lblItemModifiedByOn.Size = New System.Drawing.Size(553, 20)
        Me.lblItemModifiedByOn.TabIndex = 7
        Me.lblItemModifiedByOn.Text = "test"
        '
        'lblItemName
        '
        Me.lblItemName.Location = New System.Drawing.Point(120, 10)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(553, 20)
        Me.lblItemName.TabIndex = 5
        Me.lblItemName.Text = "test"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Note:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(21, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Modified by/on:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Item name:"
        '
        'PboxImage
        '
        Me.PboxImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PboxImage.Location = New System.Drawing.Point(24, 144)
        Me.PboxImage.Name = "PboxImage"
        Me.PboxImage.Padding = New System.Windows.Forms.Padding(5)
        Me.PboxImage.Size = New System.Drawing.Size(649, 469)
        Me.PboxImage.TabIndex = 0
        Me.PboxImage.TabStop = False
        '
        'PanelItemEdit
        '
        Me.PanelItemEdit.Controls.Add(Me.BtnItemEditUndo)
        Me.PanelItemEdit.Controls.Add(Me.BtnItemEditSave)
        Me.PanelItemEdit.Controls.Add(Me.txtItemNote)
        Me.PanelItemEdit.Controls.Add(Me.Label7)
        Me.PanelItemEdit.Controls.Add(Me.txtItemName)
        Me.PanelItemEdit.Controls.Add(Me.Label6)
        Me.PanelItemEdit.Controls.Add(Me.lboxTags)
        Me.PanelItemEdit.Controls.Add(Me.btnTagRemove)
        Me.PanelItemEdit.Controls.Add(Me.btnTagEdit)
        Me.PanelItemEdit.Controls.Add(Me.btnTagAdd)
        Me.PanelItemEdit.Controls.Add(Me.Label2)
        Me.PanelItemEdit.Location = New System.Drawing.Point(438, 7)
        Me.PanelItemEdit.Name = "PanelItemEdit"
        Me.PanelItemEdit.Size = New System.Drawing.Size(683, 617)
        Me.PanelItemEdit.TabIndex = 0
        '
        'BtnItemEditUndo
        '
        Me.BtnItemEditUndo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnItemEditUndo.FlatAppearance.BorderSize = 0
        Me.BtnItemEditUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItemEditUndo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnItemEditUndo.Image = My.Resources.Resources.Undo_x64
        Me.BtnItemEditUndo.Location = New System.Drawing.Point(664, 6)
        Me.BtnItemEditUndo.Name = "BtnItemEditUndo"
        Me.BtnItemEditUndo.Size = New System.Drawing.Size(32, 32)
        Me.BtnItemEditUndo.TabIndex = 344
        Me.BtnItemEditUndo.TabStop = False
        Me.BtnItemEditUndo.UseVisualStyleBackColor = True
        '
        'BtnItemEditSave
        '
        Me.BtnItemEditSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnItemEditSave.FlatAppearance.BorderSize = 0
        Me.BtnItemEditSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItemEditSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnItemEditSave.Image = My.Resources.Resources.Save_x64
        Me.BtnItemEditSave.Location = New System.Drawing.Point(626, 6)
        Me.BtnItemEditSave.Name = "BtnItemEditSave"
        Me.BtnItemEditSave.Size = New System.Drawing.Size(32, 32)
        Me.BtnItemEditSave.TabIndex = 343
        Me.BtnItemEditSave.TabStop = False
        Me.BtnItemEditSave.UseVisualStyleBackColor = True
        '
        'txtItemNote
        '
        Me.txtItemNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtItemNote.Location = New System.Drawing.Point(20, 93)
        Me.txtItemNote.Multiline = True
        Me.txtItemNote.Name = "txtItemNote"
        Me.txtItemNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtItemNote.Size = New System.Drawing.Size(332, 172)
        Me.txtItemNote.TabIndex = 341
        Me.txtItemNote.Text = resources.GetString("txtItemNote.Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 340
        Me.Label7.Text = "Item note:"
        '
        'txtItemName
        '
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtItemName.Location = New System.Drawing.Point(20, 33)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(332, 23)
        Me.txtItemName.TabIndex = 338
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 15)
        Me.Label6.TabIndex = 337
        Me.Label6.Text = "Item name:"
        '
        'lboxTags
        '
        Me.lboxTags.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lboxTags.FormattingEnabled = True
        Me.lboxTags.HorizontalScrollbar = True
        Me.lboxTags.ItemHeight = 15
        Me.lboxTags.Items.AddRange(New Object() {"excel", "report", "waterfall", "favorite", "may", "yearly_reporting"})
        Me.lboxTags.Location = New System.Drawing.Point(20, 307)
        Me.lboxTags.Name = "lboxTags"
        Me.lboxTags.Size = New System.Drawing.Size(333, 259)
        Me.lboxTags.TabIndex = 336
        '
        'btnTagRemove
        '
        Me.btnTagRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnTagRemove.FlatAppearance.BorderSize = 0
        Me.btnTagRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnTagRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTagRemove.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnTagRemove.ForeColor = System.Drawing.Color.White
        Me.btnTagRemove.Location = New System.Drawing.Point(359, 369)
        Me.btnTagRemove.Name = "btnTagRemove"
        Me.btnTagRemove.Size = New System.Drawing.Size(104, 25)
        Me.btnTagRemove.TabIndex = 335
        Me.btnTagRemove.TabStop = False
        Me.btnTagRemove.Text = "Remove tag"
        Me.btnTagRemove.UseVisualStyleBackColor = False
        '
        'btnTagEdit
        '
        Me.btnTagEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnTagEdit.FlatAppearance.BorderSize = 0
        Me.btnTagEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnTagEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTagEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnTagEdit.ForeColor = System.Drawing.Color.White
        Me.btnTagEdit.Location = New System.Drawing.Point(359, 338)
        Me.btnTagEdit.Name = "btnTagEdit"
        Me.btnTagEdit.Size = New System.Drawing.Size(104, 25)
        Me.btnTagEdit.TabIndex = 334
        Me.btnTagEdit.TabStop = False
        Me.btnTagEdit.Text = "Edit tag"
        Me.btnTagEdit.UseVisualStyleBackColor = False
        '
        'btnTagAdd
        '
        Me.btnTagAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.btnTagAdd.FlatAppearance.BorderSize = 0
        Me.btnTagAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnTagAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTagAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnTagAdd.ForeColor = System.Drawing.Color.White
        Me.btnTagAdd.Location = New System.Drawing.Point(359, 307)
        Me.btnTagAdd.Name = "btnTagAdd"
        Me.btnTagAdd.Size = New System.Drawing.Size(104, 25)
        Me.btnTagAdd.TabIndex = 333
        Me.btnTagAdd.TabStop = False
        Me.btnTagAdd.Text = "Add tag"
        Me.btnTagAdd.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 285)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Tags:"
        '
        'PanelExportImport
        '
        Me.PanelExportImport.Controls.Add(Me.BtnOpenAnotherFile)
        Me.PanelExportImport.Controls.Add(Me.BtnImport)
        Me.PanelExportImport.Controls.Add(Me.BtnExport)
        Me.PanelExportImport.Controls.Add(Me.LvItems)
        Me.PanelExportImport.Controls.Add(Me.CheckSelectAll)
        Me.PanelExportImport.Controls.Add(Me.labImport)
        Me.PanelExportImport.Controls.Add(Me.labExport)
        Me.PanelExportImport.Location = New System.Drawing.Point(7, 41)
        Me.PanelExportImport.Name = "PanelExportImport"
        Me.PanelExportImport.Size = New System.Drawing.Size(684, 414)
        Me.PanelExportImport.TabIndex = 5
        '
        'BtnOpenAnotherFile
        '
        Me.BtnOpenAnotherFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnOpenAnotherFile.FlatAppearance.BorderSize = 0
        Me.BtnOpenAnotherFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.BtnOpenAnotherFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOpenAnotherFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnOpenAnotherFile.ForeColor = System.Drawing.Color.White
        Me.BtnOpenAnotherFile.Location = New System.Drawing.Point(406, 357)
        Me.BtnOpenAnotherFile.Name = "BtnOpenAnotherFile"
        Me.BtnOpenAnotherFile.Size = New System.Drawing.Size(111, 27)
        Me.BtnOpenAnotherFile.TabIndex = 336
        Me.BtnOpenAnotherFile.TabStop = False
        Me.BtnOpenAnotherFile.Text = "Open file"
        Me.BtnOpenAnotherFile.UseVisualStyleBackColor = False
        '
        'BtnImport
        '
        Me.BtnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnImport.FlatAppearance.BorderSize = 0
        Me.BtnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.BtnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnImport.ForeColor = System.Drawing.Color.White
        Me.BtnImport.Location = New System.Drawing.Point(523, 357)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(151, 27)
        Me.BtnImport.TabIndex = 335
        Me.BtnImport.TabStop = False
        Me.BtnImport.Text = "Import selected"
        Me.BtnImport.UseVisualStyleBackColor = False
        '
        'BtnExport
        '
        Me.BtnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnExport.FlatAppearance.BorderSize = 0
        Me.BtnExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.BtnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnExport.ForeColor = System.Drawing.Color.White
        Me.BtnExport.Location = New System.Drawing.Point(523, 357)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(151, 27)
        Me.BtnExport.TabIndex = 334
        Me.BtnExport.TabStop = False
        Me.BtnExport.Text = "Export selected"
        Me.BtnExport.UseVisualStyleBackColor = False
        '
        'LvItems
        '
        Me.LvItems.BackColor = System.Drawing.SystemColors.Window
        Me.LvItems.CheckBoxes = True
        Me.LvItems.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LvItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LvItems.FullRowSelect = True
        Me.LvItems.HideSelection = False
        Me.LvItems.Location = New System.Drawing.Point(15, 39)
        Me.LvItems.MultiSelect = False
        Me.LvItems.Name = "LvItems"
        Me.LvItems.Size = New System.Drawing.Size(659, 312)
        Me.LvItems.TabIndex = 330
        Me.LvItems.TabStop = False
        Me.LvItems.UseCompatibleStateImageBehavior = False
        Me.LvItems.View = System.Windows.Forms.View.Details
        '
        'CheckSelectAll
        '
        Me.CheckSelectAll.AutoSize = True
        Me.CheckSelectAll.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckSelectAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckSelectAll.Location = New System.Drawing.Point(17, 356)
        Me.CheckSelectAll.Name = "CheckSelectAll"
        Me.CheckSelectAll.Size = New System.Drawing.Size(104, 19)
        Me.CheckSelectAll.TabIndex = 329
        Me.CheckSelectAll.Text = "Select all items"
        Me.CheckSelectAll.UseVisualStyleBackColor = True
        '
        'labImport
        '
        Me.labImport.AutoSize = True
        Me.labImport.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.labImport.Location = New System.Drawing.Point(281, 18)
        Me.labImport.Name = "labImport"
        Me.labImport.Size = New System.Drawing.Size(214, 15)
        Me.labImport.TabIndex = 17
        Me.labImport.Text = "Select which items you want to import:"
        '
        'labExport
        '
        Me.labExport.AutoSize = True
        Me.labExport.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.labExport.Location = New System.Drawing.Point(18, 18)
        Me.labExport.Name = "labExport"
        Me.labExport.Size = New System.Drawing.Size(212, 15)
        Me.labExport.TabIndex = 16
        Me.labExport.Text = "Select which items you want to export:"
        '
        'CMSFolderPowerPoint
        '
        Me.CMSFolderPowerPoint.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSFolderPowerPoint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPersonalAddFolder, Me.TSPersonalDeleteFolder, Me.TSPersonalChangeFolderName, Me.TSPersonalAddItem})
        Me.CMSFolderPowerPoint.Name = "ContextMenuStripAddButton"
        Me.CMSFolderPowerPoint.Size = New System.Drawing.Size(157, 92)
        '
        'TSPersonalAddFolder
        '
        Me.TSPersonalAddFolder.Image = My.Resources.Resources.LibFolderAdd_16
        Me.TSPersonalAddFolder.Name = "TSPersonalAddFolder"
        Me.TSPersonalAddFolder.Size = New System.Drawing.Size(156, 22)
        Me.TSPersonalAddFolder.Text = "Add folder"
        '
        'TSPersonalDeleteFolder
        '
        Me.TSPersonalDeleteFolder.Image = My.Resources.Resources.LibFolderDelete_16
        Me.TSPersonalDeleteFolder.Name = "TSPersonalDeleteFolder"
        Me.TSPersonalDeleteFolder.Size = New System.Drawing.Size(156, 22)
        Me.TSPersonalDeleteFolder.Text = "Delete folder"
        '
        'TSPersonalChangeFolderName
        '
        Me.TSPersonalChangeFolderName.Image = My.Resources.Resources.LibBtnChangeName_16
        Me.TSPersonalChangeFolderName.Name = "TSPersonalChangeFolderName"
        Me.TSPersonalChangeFolderName.Size = New System.Drawing.Size(156, 22)
        Me.TSPersonalChangeFolderName.Text = "Change name"
        '
        'TSPersonalAddItem
        '
        Me.TSPersonalAddItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPersonalAddPresentation, Me.TSPersonalAddSlide, Me.TSPersonalAddShape, Me.TSPersonalAddImageSelected, Me.ToolStripSeparator1, Me.TSPersonalAddImageExternal})
        Me.TSPersonalAddItem.Image = My.Resources.Resources.InterfejsPlusGruby
        Me.TSPersonalAddItem.Name = "TSPersonalAddItem"
        Me.TSPersonalAddItem.Size = New System.Drawing.Size(156, 22)
        Me.TSPersonalAddItem.Text = "Add new item"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(202, 6)
        '
        'TSPersonalAddImageExternal
        '
        Me.TSPersonalAddImageExternal.Image = My.Resources.Resources.LibImage_16
        Me.TSPersonalAddImageExternal.Name = "TSPersonalAddImageExternal"
        Me.TSPersonalAddImageExternal.Size = New System.Drawing.Size(205, 22)
        Me.TSPersonalAddImageExternal.Text = "Import external Image"
        '
        'CMSItem
        '
        Me.CMSItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CMSItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPersonalAdd, Me.TSPersonalRemove, Me.TSPersonalEdit})
        Me.CMSItem.Name = "ContextMenuStripAddButton"
        Me.CMSItem.Size = New System.Drawing.Size(197, 70)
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
        Me.TSPersonalEdit.Text = "Modify item"
        '
        'FrmLibraryPowerPoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1004, 661)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelLeft)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmLibraryPowerPoint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PelreZo PowerPoint library"
        Me.PanelLeft.ResumeLayout(False)
        Me.TabControlLibrary.ResumeLayout(False)
        Me.TabPersonal.ResumeLayout(False)
        Me.TabShared.ResumeLayout(False)
        Me.PanelSetLibrary.ResumeLayout(False)
        Me.TabSearch.ResumeLayout(False)
        Me.PanelRight.ResumeLayout(False)
        Me.PanelAdminYES.ResumeLayout(False)
        Me.PanelUserModifications.ResumeLayout(False)
        Me.PanelUserModifications.PerformLayout()
        CType(Me.DataGridViewUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdminNO.ResumeLayout(False)
        Me.PanelAdminNO.PerformLayout()
        Me.PanelNewLib.ResumeLayout(False)
        Me.PanelNewLib.PerformLayout()
        Me.PanelSearch.ResumeLayout(False)
        Me.PanelSearch.PerformLayout()
        Me.PanelLogin.ResumeLayout(False)
        Me.PanelLogin.PerformLayout()
        Me.PanelTooltip.ResumeLayout(False)
        Me.PanelTooltip.PerformLayout()
        CType(Me.PboxImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelItemEdit.ResumeLayout(False)
        Me.PanelItemEdit.PerformLayout()
        Me.PanelExportImport.ResumeLayout(False)
        Me.PanelExportImport.PerformLayout()
        Me.CMSFolderPowerPoint.ResumeLayout(False)
        Me.CMSItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
