' Shows two SQLite-backed libraries of PowerPoint items as tree views, one personal and one
' shared, and shows an item's picture and details when its node is left-clicked. On load the form
' hides its overlay panels and loads the personal library. It then loads the shared library, but
' only when a shared path is stored and an automatic login succeeds. Every load and every item
' click checks the stored path with isConnectionOK, opens a new connection from
' VELBENO_Language.LibraryConnectionString and checks it with isLibraryOK before reading it. The
' fields clickedNode, UserRole and loginManager carry state between these handlers, and every
' panel border is drawn by one shared paint routine.
Imports QlmControls


Imports System.Data.SQLite
Imports System.IO.Packaging
Imports System.Windows.Threading
Imports System.Windows.Forms

Imports Wpf.Ui.Appearance

Partial Public Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers in this partial class can bind to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents BtnUserAddConfirm As Button
    Friend WithEvents lblUserEdit As Label
    Friend WithEvents lblUserAdd As Label
    Friend WithEvents PanelNewLib As Panel
    Friend WithEvents btnNewLibCreate As Button
    Friend WithEvents txtNewLibLocation As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtNewLibName As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtNewLibUserPassword As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtNewLibUserLogin As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtNewLibUserName As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents btnNewLibLocation As Button
    Friend WithEvents PanelExportImport As Panel
    Friend WithEvents labExport As Label
    Friend WithEvents labImport As Label
    Friend WithEvents CheckSelectAll As CheckBox
    Friend WithEvents LvItems As ListView
    Friend WithEvents BtnOpenAnotherFile As Button
    Friend WithEvents BtnImport As Button
    Friend WithEvents BtnExport As Button

#Region "Properties"
    ''' <summary>
    ''' The Catch blocks below write to this logger and do not rethrow, so a failed load or click
    ''' leaves the form open and the error appears only in the log.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared across all instances of the form, and passed to every panel Paint handler as the
    ''' border colour.
    ''' </summary>
    Private Shared PanelBorderColor As Color

    ''' <summary>
    ''' Field initializers run before the body of Sub New, so this value is set before
    ''' InitializeComponent and before CheckPosition uses it.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics)
    ''' <summary>
    ''' While True, HideAllPanels returns without hiding anything.
    ''' </summary>
    Private isSearching As Boolean = False ' Flag to indicate if a search operation is in progress
    ''' <summary>
    ''' Both tree click handlers overwrite this, so it holds the last node clicked in either tree.
    ''' </summary>
    Dim clickedNode As TreeNode = Nothing
    ''' <summary>
    ''' Copied from the login manager after a successful automatic login, and kept after
    ''' loginManager is set back to Nothing.
    ''' </summary>
    Private UserRole As String
    ''' <summary>
    ''' Created at the start of LoadSharedLibrary and set to Nothing at its end. Exits after a
    ''' failed connection or library check, and exceptions, skip that reset.
    ''' </summary>
    Private loginManager As VELBENO_LibrarySQL.LoginManager
    Private isSaving As Boolean = False
#End Region

#Region "Form Code"
    Public Sub New()
        InitializeComponent()

        ' An empty setting means no shared library is configured, so the set-library panel stays
        ' visible. LoadSharedLibrary shows or hides it again during Load.
        If My.Settings.LibraryPowerPointSharedPath <> "" Then
            PanelSetLibrary.Visible = False
        End If

        '===REFRESH Footer
        Dim shift As Double = (1 - DPI) * 10
        ' Nudges the select-all checkbox before LoopDPIThroughControls rescales every control on
        ' the form.
        CheckPosition(CheckSelectAll)

        '===RESIZE
        VELBENO_DPI.LoopDPIThroughControls(Me)

    End Sub

    ''' <summary>
    ''' Moves the checkbox by shift = (1 - DPI) * 10 to the left and by half of that upward. With
    ''' DPI = 1.25, shift is -2.5, so Left 100 becomes CInt(102.5) = 102 (banker's rounding) and Top
    ''' 50 becomes CInt(51.25) = 51. With DPI = 1, nothing moves.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim shift As Double = (1 - DPI) * 10

        check.Left = CInt(check.Left - shift)
        check.Top = CInt(check.Top - shift / 2)
    End Sub

#End Region

#Region "Start & Close Form"
    ''' <summary>
    ''' HideAllPanels leaves PanelSetLibrary alone, so the visibility set in the constructor still
    ''' holds when the libraries load.
    ''' </summary>
    Private Sub FrmLibraryPowerPoint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            HideAllPanels()

            BtnLibraryDisconnect.Visible = False
            BtnLibraryOpenFolder.Visible = False
            btnUsers.Visible = False

            LoadPersonalLibrary()
            ' The shared library is only tried when a path is stored. Otherwise the shared tree
            ' stays as the designer left it.
            If My.Settings.LibraryPowerPointSharedPath <> "" Then
                LoadSharedLibrary()
            End If

            ' Centres the form in the primary screen's working area using integer division. A
            ' 1920-pixel-wide area and an 800-pixel-wide form give X = 560.
            Me.Location = New Point(
            (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) \ 2,
            (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) \ 2)

        Catch ex As Exception
            Log.Error(ex, "Error in FrmLibraryPowerPoint_Load event")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in this order: isConnectionOK on the path, open the connection, isLibraryOK,
    ''' then the signature check. Only then does it fill the personal tree and save the signature.
    ''' Any failed check returns quietly, leaving the tree as it was.
    ''' </summary>
    Private Sub LoadPersonalLibrary()
        Try
            Dim dbPath As String = My.Settings.LibraryPowerPointPersonalPath

            ' The connection below is built from VELBENO_Language.LibraryConnectionString, not
            ' from dbPath. Keep this check for dbPath directly before opening it.
            If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(True, dbPath, False, False, "POWERPOINT", False) Then
                Exit Sub
            End If

            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()

                If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "POWERPOINT") = False Then
                    Exit Sub
                End If

                ' True marks the personal library. LoadSharedLibrary passes False for the same
                ' check.
                If VELBENO_LibrarySQL.LibraryConnector.IsLibrarySignatureValid(connection, True) = False Then
                    Exit Sub
                End If

                VELBENO_LibrarySQL.LoadTreeView(TreeViewMenuPersonal, connection)

                ' Saved after the tree has loaded, so the next load validates against the state
                ' just read. The shared load does not save a signature.
                VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(connection)

            End Using

            ' Guarded because an empty library leaves no root node to expand. This runs after the
            ' connection has been disposed and only touches the control.
            If TreeViewMenuPersonal.Nodes.Count > 0 Then
                TreeViewMenuPersonal.Nodes(0).Expand()
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in LoadPersonalLibrary")
        End Try
    End Sub

    ''' <summary>
    ''' On a successful automatic login, it records the role, runs the same connection, library and
    ''' signature checks as the personal load, and fills the shared tree. On a failed login, it
    ''' clears the shared tree and shows the set-library panel.
    ''' </summary>
    Private Sub LoadSharedLibrary()
        Try
            loginManager = New VELBENO_LibrarySQL.LoginManager(My.Settings.LibraryPowerPointSharedPath, "POWERPOINT")

            If loginManager.TryAutoLogin() Then
                UserRole = loginManager.CurrentUserRole

                Dim dbPath As String = My.Settings.LibraryPowerPointSharedPath


                ' Same check as the personal load, but the first flag is False and the third is
                ' True. These are the same arguments the shared tree's click handler uses.
                If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, dbPath, True, False, "POWERPOINT", False) = False Then
                    Exit Sub
                End If

                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()

                    If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "POWERPOINT") = False Then
                        Exit Sub
                    End If

                    If VELBENO_LibrarySQL.LibraryConnector.IsLibrarySignatureValid(connection, False) = False Then
                        Exit Sub
                    End If

                    VELBENO_LibrarySQL.LoadTreeView(TreeViewMenuShared, connection)

                End Using

                If TreeViewMenuShared.Nodes.Count > 0 Then
                    TreeViewMenuShared.Nodes(0).Expand()
                End If

                ' Reached only when every check has passed. A failed check after login returns
                ' early and leaves both panels as they were.
                PanelLogin.Visible = False
                PanelSetLibrary.Visible = False

            Else
                ' Clearing the tree ensures that nodes from an earlier successful load are not
                ' left showing after a failed login.
                TreeViewMenuShared.Nodes.Clear()
                PanelSetLibrary.Visible = True
            End If

            ' The manager is kept only for the login step. UserRole still holds the role it
            ' reported.
            loginManager = Nothing

        Catch ex As Exception
            Log.Error(ex, "Error in LoadSharedLibrary")
        End Try
    End Sub


    ''' <summary>
    ''' Setting TopMost to True and then back to False lifts the form above other windows once,
    ''' without leaving it pinned on top.
    ''' </summary>
    Private Sub MakeFormFocus()
        Try
            Me.TopMost = True
            Me.Activate() ' Brings the form into focus
            Me.BringToFront() ' Ensures it appears in front of other windows
            Me.Focus() ' Sets keyboard focus
            Me.TopMost = False
        Catch ex As Exception
            Log.Error(ex, "Error in MakeFormFocus")
        End Try
    End Sub

    Private Sub HideAllPanels()
        Try

            ' If a search operation is in progress, do not hide anything
            If isSearching Then
                ' Returning here keeps the search panel and any other open panel in place while a
                ' search runs.
                Exit Sub
            End If
            ' Hide the panels:
            PanelSearch.Visible = False
            PanelItemEdit.Visible = False
            PanelTooltip.Visible = False
            PanelLogin.Visible = False
            PanelAdminNO.Visible = False
            PanelAdminYES.Visible = False
            PanelNewLib.Visible = False
            ' PanelSetLibrary, PanelLeft and PanelRight are not in this list, so their visibility
            ' is not changed here.
            PanelExportImport.Visible = False


        Catch ex As Exception
            Log.Error(ex, "Error while hiding panels")
        End Try
    End Sub

    ''' <summary>
    ''' Each Paint handler below passes its own panel to PanelChangeBorderColor, so all panels get
    ''' the same one-pixel border.
    ''' </summary>
    Private Sub PanelLeft_Paint(sender As Object, e As PaintEventArgs) Handles PanelLeft.Paint
        PanelChangeBorderColor(e, PanelLeft, PanelBorderColor)
    End Sub

    Private Sub PanelRight_Paint(sender As Object, e As PaintEventArgs) Handles PanelRight.Paint
        PanelChangeBorderColor(e, PanelRight, PanelBorderColor)
    End Sub

    Private Sub PanelSearch_Paint(sender As Object, e As PaintEventArgs) Handles PanelSearch.Paint
        PanelChangeBorderColor(e, PanelSearch, PanelBorderColor)
    End Sub

    Private Sub PanelItemEdit_Paint(sender As Object, e As PaintEventArgs) Handles PanelItemEdit.Paint
        PanelChangeBorderColor(e, PanelItemEdit, PanelBorderColor)
    End Sub

    Private Sub PanelTooltip_Paint(sender As Object, e As PaintEventArgs) Handles PanelTooltip.Paint
        PanelChangeBorderColor(e, PanelTooltip, PanelBorderColor)
    End Sub

    Private Sub PanelLogin_Paint(sender As Object, e As PaintEventArgs) Handles PanelLogin.Paint
        PanelChangeBorderColor(e, PanelLogin, PanelBorderColor)
    End Sub

    Private Sub PanelAdminNO_Paint(sender As Object, e As PaintEventArgs) Handles PanelAdminNO.Paint
        PanelChangeBorderColor(e, PanelAdminNO, PanelBorderColor)
    End Sub

    Private Sub PanelAdminYES_Paint(sender As Object, e As PaintEventArgs) Handles PanelAdminYES.Paint
        PanelChangeBorderColor(e, PanelAdminYES, PanelBorderColor)
    End Sub

    Private Sub PanelNewLib_Paint(sender As Object, e As PaintEventArgs) Handles PanelNewLib.Paint
        PanelChangeBorderColor(e, PanelNewLib, PanelBorderColor)
    End Sub

    Private Sub PanelExportImport_Paint(sender As Object, e As PaintEventArgs) Handles PanelExportImport.Paint
        PanelChangeBorderColor(e, PanelExportImport, PanelBorderColor)
    End Sub

    ''' <summary>
    ''' Draws a solid border of width 1 in one colour on all four sides of the panel's client
    ''' rectangle. Errors are logged so that a failed paint does not throw out of the Paint event.
    ''' </summary>
    Private Sub PanelChangeBorderColor(ByVal e As PaintEventArgs, pnl As Panel, clr As Color)
        Try
            Dim borderWidth As Integer = 1
            Call ControlPaint.DrawBorder(e.Graphics, pnl.ClientRectangle, clr, borderWidth, ButtonBorderStyle.Solid, clr, borderWidth, ButtonBorderStyle.Solid, clr, borderWidth, ButtonBorderStyle.Solid, clr, borderWidth, ButtonBorderStyle.Solid)
        Catch ex As Exception
            Log.Error(ex, "Error in PanelChangeBorderColor event wrap")
        End Try
    End Sub

#End Region

#Region "TreeView Menu"

    ''' <summary>
    ''' A right-click picks a context menu from the node's Tag type. A left-click on an item node
    ''' switches the right-hand area to the tooltip panel and reads the item's picture from the
    ''' personal database.
    ''' </summary>
    Private Sub TreeViewMenuPersonal_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewMenuPersonal.NodeMouseClick
        Try
            ' Store the clicked node
            clickedNode = e.Node

            ' Set the SelectedNode property
            TreeViewMenuPersonal.SelectedNode = clickedNode


            ' A node with no Parent is a root node. Its delete and rename folder options are
            ' disabled, and they are enabled for any other node.
            If e.Button = MouseButtons.Right Then
                ' Right-click event handling
                If clickedNode.Parent Is Nothing Then
                    ' Disable the "Delete Folder" menu option
                    TSPersonalDeleteFolder.Enabled = False
                    TSPersonalChangeFolderName.Enabled = False
                Else
                    ' Enable the "Delete Folder" menu option
                    TSPersonalDeleteFolder.Enabled = True
                    TSPersonalChangeFolderName.Enabled = True
                End If

                ' An ItemNode tag opens the item menu and a FolderNode tag opens the folder menu.
                ' Any other tag hides both menus.
                If TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.ItemNode Then
                    CMSItem.Show(TreeViewMenuPersonal, e.Location)
                    CMSFolderPowerPoint.Hide()
                ElseIf TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                    CMSFolderPowerPoint.Show(TreeViewMenuPersonal, e.Location)
                    CMSItem.Hide()
                Else
                    CMSItem.Hide()
                    CMSFolderPowerPoint.Hide()
                End If
            ElseIf e.Button = MouseButtons.Left Then
                ' Left-click event handling
                ' Hide the context menu when the left mouse button is clicked
                CMSItem.Hide()
                CMSFolderPowerPoint.Hide()


                ' Reset the ImageIndex and SelectedImageIndex of the clicked node
                clickedNode.ImageIndex = clickedNode.ImageIndex
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex

                Dim itemNodeClick As VELBENO_LibrarySQL.ItemNode = Nothing

                If TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.ItemNode Then
                    itemNodeClick = clickedNode.Tag
                    Dim id As Integer = itemNodeClick.ID

                    ' The search and edit panels are undocked and hidden so the tooltip panel
                    ' alone fills the area. This happens before the connection checks, so if a
                    ' check fails the tooltip panel keeps showing the previously loaded item.
                    PanelSearch.Visible = False
                    PanelSearch.Dock = DockStyle.None

                    PanelItemEdit.Visible = False
                    PanelItemEdit.Dock = DockStyle.None

                    PanelTooltip.Visible = True
                    PanelTooltip.Dock = DockStyle.Fill
                    PanelTooltip.BringToFront()


                    Dim dbPath As String = My.Settings.LibraryPowerPointPersonalPath


                    ' The third flag is True here but False in LoadPersonalLibrary. The signature
                    ' is neither checked nor saved on a click.
                    If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(True, dbPath, True, False, "POWERPOINT", False) = False Then
                        Exit Sub
                    End If

                    Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        connection.Open()

                        If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "POWERPOINT") = False Then
                            Exit Sub
                        End If


                        If itemNodeClick IsNot Nothing Then
                            ' The picture is read from the database by the item's ID. The text
                            ' labels come from the values already held in the node's Tag, and each
                            ' pair is shown as "by / on".
                            VELBENO_LibrarySQL.ExcelLibrary.LoadImageIntoPictureBox(id, PboxImage, connection)
                            lblItemName.Text = itemNodeClick.Name

                            lblItemCreatedByOn.Text = itemNodeClick.CreatedBy & " / " & itemNodeClick.CreatedOn
                            lblItemModifiedByOn.Text = itemNodeClick.ModifiedBy & " / " & itemNodeClick.ModifiedOn
                            lblItemNote.Text = itemNodeClick.Note
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuPersonal_NodeMouseClick event")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the personal handler, but uses the shared tree and the shared path. It toggles the
    ''' same TSPersonal menu items, so those items reflect the last root or child node right-clicked
    ''' in either tree.
    ''' </summary>
    Private Sub TreeViewMenuShared_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewMenuShared.NodeMouseClick
        Try
            ' Store the clicked node
            clickedNode = e.Node

            ' Set the SelectedNode property
            TreeViewMenuShared.SelectedNode = clickedNode


            If e.Button = MouseButtons.Right Then
                ' Right-click event handling
                If clickedNode.Parent Is Nothing Then
                    ' Disable the "Delete Folder" menu option
                    TSPersonalDeleteFolder.Enabled = False
                    TSPersonalChangeFolderName.Enabled = False
                Else
                    ' Enable the "Delete Folder" menu option
                    TSPersonalDeleteFolder.Enabled = True
                    TSPersonalChangeFolderName.Enabled = True
                End If

                If TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.ItemNode Then
                    CMSItem.Show(TreeViewMenuShared, e.Location)
                    CMSFolderPowerPoint.Hide()
                ElseIf TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                    CMSFolderPowerPoint.Show(TreeViewMenuShared, e.Location)
                    CMSItem.Hide()
                Else
                    CMSItem.Hide()
                    CMSFolderPowerPoint.Hide()
                End If
            ElseIf e.Button = MouseButtons.Left Then
                ' Left-click event handling
                ' Hide the context menu when the left mouse button is clicked
                CMSItem.Hide()
                CMSFolderPowerPoint.Hide()


                ' Reset the ImageIndex and SelectedImageIndex of the clicked node
                clickedNode.ImageIndex = clickedNode.ImageIndex
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex

                Dim itemNodeClick As VELBENO_LibrarySQL.ItemNode = Nothing

                ' Only item nodes change the right-hand panel. A left-click on a folder only hides
                ' the menus and fixes the node's icon.
                If TypeOf clickedNode.Tag Is VELBENO_LibrarySQL.ItemNode Then
                    itemNodeClick = clickedNode.Tag
                    Dim id As Integer = itemNodeClick.ID

                    PanelSearch.Visible = False
                    PanelSearch.Dock = DockStyle.None

                    PanelItemEdit.Visible = False
                    PanelItemEdit.Dock = DockStyle.None

                    PanelTooltip.Visible = True
                    PanelTooltip.Dock = DockStyle.Fill
                    PanelTooltip.BringToFront()


                    Dim dbPath As String = My.Settings.LibraryPowerPointSharedPath


                    ' These are the same arguments as in LoadSharedLibrary. The check runs on
                    ' every click, so a shared path that has become unreachable stops the item
                    ' from loading.
                    If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, dbPath, True, False, "POWERPOINT", False) = False Then
                        Exit Sub
                    End If

                    Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        connection.Open()

                        If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "POWERPOINT") = False Then
                            Exit Sub
                        End If


                        If itemNodeClick IsNot Nothing Then
                            ' Fills the same picture box and labels as the personal handler, so
                            ' whichever tree was clicked last decides what the tooltip panel
                            ' shows.
                            VELBENO_LibrarySQL.ExcelLibrary.LoadImageIntoPictureBox(id, PboxImage, connection)
                            lblItemName.Text = itemNodeClick.Name

                            lblItemCreatedByOn.Text = itemNodeClick.CreatedBy & " / " & itemNodeClick.CreatedOn
                            lblItemModifiedByOn.Text = itemNodeClick.ModifiedBy & " / " & itemNodeClick.ModifiedOn
                            lblItemNote.Text = itemNodeClick.Note
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_NodeMouseClick event")
        End Try
    End Sub

#End Region


End Class
