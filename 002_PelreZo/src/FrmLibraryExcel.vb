' Displays an Excel item library as two tree views: one from a personal SQLite library file, and
' one from a shared library that opens only after an automatic login succeeds. On load the form
' hides its side panels and fills the personal tree. It fills the shared tree only when a shared
' path is stored in settings, then centres itself on the primary screen. Each load runs the same
' gate chain through LibraryConnector (connection, library type "EXCEL", signature) and stops
' quietly at the first failed gate. Clicking a node either opens a context menu chosen by the type
' in its Tag or, for an item, shows its image and metadata in the tooltip panel.
Imports System.Data.SQLite
Imports PelreZo.VELBENO_LibrarySQL
Imports PelreZo.NLog
Imports System.ComponentModel

Partial Public Class FrmLibraryExcel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls for the user edit/add, new-library and export/import panels, declared WithEvents so
    ''' Handles clauses can bind to them.
    ''' </summary>
    Friend WithEvents btnUserEditConfirm As Button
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

    ''' <summary>
    ''' Scale factor read from the form's own Graphics when the field is initialised, before the
    ''' constructor body runs; CheckPosition and the DPI loop depend on it.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)
    ''' <summary>
    ''' While True, HideAllPanels returns without touching any panel.
    ''' </summary>
    Private isSearching As Boolean = False
    ''' <summary>
    ''' Node of the last click in either tree, written by both NodeMouseClick handlers.
    ''' </summary>
    Private clickedNode As TreeNode = Nothing
    ''' <summary>
    ''' Role reported by the login manager after a successful automatic login to the shared library.
    ''' </summary>
    Private UserRole As String
    Private loginManager As LoginManager
    Private isSaving As Boolean = False

    ' NLog logger
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared by every instance and by every panel Paint handler, so one value sets the border
    ''' colour of all panels on their next repaint.
    ''' </summary>
    Private Shared PanelBorderColor As Color


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If My.Settings.LibraryExcelSharedPath <> "" Then
            ' A configured shared path hides the library setup panel at once; LoadSharedLibrary
            ' shows it again if the automatic login fails.
            PanelSetLibrary.Visible = False
        End If
        Dim dpi_translation As Double = (1 - DPI) * 10
        ' The checkbox is shifted before LoopDPIThroughControls scales the rest of the form.
        CheckPosition(CheckSelectAll)
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    Private Sub CheckPosition(ByVal check As CheckBox)
        ' At DPI 1.25 the offset is (1 - 1.25) * 10 = -2.5, so Left grows by 2.5 and Top by 1.25,
        ' each rounded back to a whole pixel; at DPI 1 nothing moves.
        Dim dpi_translation As Double = (1 - DPI) * 10
        check.Left -= dpi_translation
        check.Top -= dpi_translation / 2
    End Sub

    Private Sub FrmLibraryExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Panels and the shared-library buttons start hidden.
            HideAllPanels()

            BtnLibraryDisconnect.Visible = False
            BtnLibraryOpenFolder.Visible = False
            btnUsers.Visible = False


            ' The personal library is loaded on every open; the shared one only when a path is
            ' stored in settings.
            LoadPersonalLibrary()
            If My.Settings.LibraryExcelSharedPath <> "" Then
                LoadSharedLibrary()
            End If

            ' Centres on the primary screen's working area with integer division: a
            ' 1920-pixel-wide area and an 800-pixel form give a left edge of (1920 - 800) \ 2 =
            ' 560.
            Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) \ 2,
                            (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) \ 2)
        Catch ex As Exception
            ' Failures are logged and swallowed, so the form still opens.
            Log.Error(ex, "Error in FrmLibraryExcel_Load event")
        End Try
    End Sub

    Private Sub LoadPersonalLibrary()
        Try
            Dim LibraryPath As String = My.Settings.LibraryExcelPersonalPath
            ' Each gate returns early and leaves the tree as it was; the Using block disposes the
            ' connection on those returns.
            If Not LibraryConnector.isConnectionOK(True, LibraryPath, False, False, "EXCEL", False) Then Return
            ' The connection uses the string held by VELBENO_Language, not LibraryPath directly.
            Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                conn.Open()
                If Not LibraryConnector.isLibraryOK(conn, "EXCEL") Then Return
                If Not LibraryConnector.IsLibrarySignatureValid(conn, True) Then Return

                LoadTreeView(TreeViewMenuPersonal, conn)
                ' The signature is stored only after the tree has loaded, and only for the
                ' personal library; the shared load checks its signature but never saves one.
                LibraryConnector.SaveDatabaseSignature(conn)
            End Using
            ' Only the first root node is expanded.
            If TreeViewMenuPersonal.Nodes.Count > 0 Then TreeViewMenuPersonal.Nodes(0).Expand()
        Catch ex As Exception
            Log.Error(ex, "Error in LoadPersonalLibrary")
        End Try
    End Sub

    Private Sub LoadSharedLibrary()
        Try
            ' A new LoginManager is built for the stored shared path on every call.
            loginManager = New LoginManager(My.Settings.LibraryExcelSharedPath, "EXCEL")
            If loginManager.TryAutoLogin() Then
                UserRole = loginManager.CurrentUserRole

                Dim LibraryPath As String = My.Settings.LibraryExcelSharedPath
                ' Same gate chain as the personal library but with different flags; a failed gate
                ' returns before the login and setup panels are hidden and before loginManager is
                ' cleared.
                If Not LibraryConnector.isConnectionOK(False, LibraryPath, True, False, "EXCEL", False) Then Return
                Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    conn.Open()
                    If Not LibraryConnector.isLibraryOK(conn, "EXCEL") Then Return
                    If Not LibraryConnector.IsLibrarySignatureValid(conn, False) Then Return

                    LoadTreeView(TreeViewMenuShared, conn)
                End Using
                If TreeViewMenuShared.Nodes.Count > 0 Then TreeViewMenuShared.Nodes(0).Expand()

                PanelLogin.Visible = False
                PanelSetLibrary.Visible = False
            Else
                ' When auto-login fails, the shared tree is emptied and the setup panel is shown
                ' instead.
                TreeViewMenuShared.Nodes.Clear()
                PanelSetLibrary.Visible = True
            End If
            ' Only UserRole survives the login attempt; the manager itself is dropped.
            loginManager = Nothing

        Catch ex As Exception
            Log.Error(ex, "Error in LoadSharedLibrary")
        End Try
    End Sub

    Private Sub MakeFormFocus()
        Try
            ' TopMost is switched on just long enough to pull the window above others, then off
            ' again so the form does not stay pinned on top.
            Me.TopMost = True
            Me.Activate()
            Me.BringToFront()
            Me.Focus()
            Me.TopMost = False
        Catch ex As Exception
            Log.Error(ex, "Error in MakeFormFocus")
        End Try
    End Sub

    Private Sub HideAllPanels()
        Try
            ' During a search nothing is hidden, so any open panel stays. PanelSetLibrary is not
            ' in this list; the constructor and LoadSharedLibrary manage its visibility.
            If isSearching Then Return
            PanelSearch.Visible = False
            PanelItemEdit.Visible = False
            PanelTooltip.Visible = False
            PanelLogin.Visible = False
            PanelAdminNO.Visible = False
            PanelAdminYES.Visible = False
            PanelNewLib.Visible = False
            PanelExportImport.Visible = False
        Catch ex As Exception
            Log.Error(ex, "Error while hiding panels")
        End Try
    End Sub

    ''' <summary>
    ''' Every panel's Paint handler routes to PanelChangeBorderColor with the shared colour.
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

    Private Sub PanelChangeBorderColor(e As PaintEventArgs, pnl As Panel, clr As Color)
        Try
            Dim borderWidth As Integer = 1
            Dim borderStyle As ButtonBorderStyle = ButtonBorderStyle.Solid
            ' Draws a 1-pixel solid border of the same colour on all four sides of the panel's
            ' client rectangle, over whatever the panel painted.
            ControlPaint.DrawBorder(e.Graphics, pnl.ClientRectangle, clr, borderWidth, borderStyle, clr, borderWidth, borderStyle, clr, borderWidth, borderStyle, clr, borderWidth, borderStyle)
        Catch ex As Exception
            Log.Error(ex, "Error in PanelChangeBorderColor event wrap")
        End Try
    End Sub

    Private Sub TreeViewMenuPersonal_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewMenuPersonal.NodeMouseClick
        Try
            clickedNode = e.Node
            ' A TreeView does not select a node on right-click by itself, so selection is set
            ' explicitly before any menu opens.
            TreeViewMenuPersonal.SelectedNode = clickedNode

            If e.Button = MouseButtons.Right Then
                ' The root node (no parent) cannot be deleted or renamed from the menu.
                If clickedNode.Parent Is Nothing Then
                    TSPersonalDeleteFolder.Enabled = False
                    TSPersonalChangeFolderName.Enabled = False
                Else
                    TSPersonalDeleteFolder.Enabled = True
                    TSPersonalChangeFolderName.Enabled = True
                End If

                ' Show the appropriate context menu depending on the node type
                If TypeOf clickedNode.Tag Is ItemNode Then
                    ' The menu opens at the click point in tree coordinates, and the other menu is
                    ' closed so only one is open.
                    CMSItem.Show(TreeViewMenuPersonal, e.Location)
                    CMSFolderExcel.Hide()
                ElseIf TypeOf clickedNode.Tag Is FolderNode Then
                    CMSFolderExcel.Show(TreeViewMenuPersonal, e.Location)
                    CMSItem.Hide()
                Else
                    ' Nodes whose Tag is neither type get no menu.
                    CMSItem.Hide()
                    CMSFolderExcel.Hide()
                End If
            ElseIf e.Button = MouseButtons.Left Then
                ' Hide both context menus on left-click
                CMSItem.Hide()
                CMSFolderExcel.Hide()

                ' Prevent double expanding
                clickedNode.ImageIndex = clickedNode.ImageIndex
                ' The selected icon is forced to match the normal icon, so selection does not
                ' change how the node looks.
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex

                ' Load the details if the node is an ItemNode
                Dim item As ItemNode = Nothing
                If TypeOf clickedNode.Tag Is ItemNode Then
                    item = DirectCast(clickedNode.Tag, ItemNode)
                    Dim itemId As Integer = item.ID
                    ' The search and edit panels are undocked and hidden so the tooltip panel
                    ' alone fills the area. This happens before the connection check, so if the
                    ' check fails the panel still shows the previous item's details.
                    PanelSearch.Visible = False
                    PanelSearch.Dock = DockStyle.None
                    PanelItemEdit.Visible = False
                    PanelItemEdit.Dock = DockStyle.None
                    PanelTooltip.Visible = True
                    PanelTooltip.Dock = DockStyle.Fill
                    PanelTooltip.BringToFront()

                    ' Check if connection is OK
                    Dim LibraryPath As String = My.Settings.LibraryExcelPersonalPath
                    ' A failed check on the personal path returns without loading anything.
                    If Not LibraryConnector.isConnectionOK(True, LibraryPath, True, False, "EXCEL", False) Then Return

                    ' Load item into the form
                    Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        conn.Open()
                        If Not LibraryConnector.isLibraryOK(conn, "EXCEL") Then Return

                        ' Display item details
                        If item IsNot Nothing Then
                            ' The image is queried by item ID; the text fields come from the
                            ' ItemNode already held in the Tag, not from the database.
                            VELBENO_LibrarySQL.ExcelLibrary.LoadImageIntoPictureBox(itemId, PboxImage, conn)
                            lblItemName.Text = item.Name
                            ' Name and date are joined with " / ", e.g. CreatedBy "admin" gives
                            ' "admin / " followed by CreatedOn.
                            lblItemCreatedByOn.Text = item.CreatedBy & " / " & item.CreatedOn
                            lblItemModifiedByOn.Text = item.ModifiedBy & " / " & item.ModifiedOn
                            lblItemNote.Text = item.Note
                        End If
                    End Using

                End If

            End If
        Catch ex As Exception
            ' Errors are logged only; the click has no further effect.
            Log.Error(ex, "Error in TreeViewMenuPersonal_NodeMouseClick event")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the personal handler step for step but targets the shared tree and the shared
    ''' library path. The folder menu items it enables and disables are the same TSPersonal ones.
    ''' </summary>
    Private Sub TreeViewMenuShared_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewMenuShared.NodeMouseClick
        Try
            clickedNode = e.Node
            TreeViewMenuShared.SelectedNode = clickedNode

            If e.Button = MouseButtons.Right Then
                ' Same root rule as the personal tree: no delete or rename on a node without a
                ' parent.
                If clickedNode.Parent Is Nothing Then
                    TSPersonalDeleteFolder.Enabled = False
                    TSPersonalChangeFolderName.Enabled = False
                Else
                    TSPersonalDeleteFolder.Enabled = True
                    TSPersonalChangeFolderName.Enabled = True
                End If

                ' Show the appropriate context menu depending on the node type
                If TypeOf clickedNode.Tag Is ItemNode Then
                    CMSItem.Show(TreeViewMenuShared, e.Location)
                    CMSFolderExcel.Hide()
                ElseIf TypeOf clickedNode.Tag Is FolderNode Then
                    CMSFolderExcel.Show(TreeViewMenuShared, e.Location)
                    CMSItem.Hide()
                Else
                    CMSItem.Hide()
                    CMSFolderExcel.Hide()
                End If
            ElseIf e.Button = MouseButtons.Left Then
                ' Hide both context menus on left-click
                CMSItem.Hide()
                CMSFolderExcel.Hide()

                ' Prevent double expanding
                clickedNode.ImageIndex = clickedNode.ImageIndex
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex

                ' Load the details if the node is an ItemNode
                Dim item As ItemNode = Nothing
                If TypeOf clickedNode.Tag Is ItemNode Then
                    item = DirectCast(clickedNode.Tag, ItemNode)
                    Dim itemId As Integer = item.ID
                    PanelSearch.Visible = False
                    PanelSearch.Dock = DockStyle.None
                    PanelItemEdit.Visible = False
                    PanelItemEdit.Dock = DockStyle.None
                    PanelTooltip.Visible = True
                    PanelTooltip.Dock = DockStyle.Fill
                    PanelTooltip.BringToFront()

                    ' Check if connection is OK
                    Dim LibraryPath As String = My.Settings.LibraryExcelSharedPath
                    ' The shared path is checked with the first flag False, the same arguments
                    ' LoadSharedLibrary uses.
                    If Not LibraryConnector.isConnectionOK(False, LibraryPath, True, False, "EXCEL", False) Then Return

                    ' Load item into the form
                    Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        conn.Open()
                        If Not LibraryConnector.isLibraryOK(conn, "EXCEL") Then Return

                        ' Display item details
                        If item IsNot Nothing Then
                            ' Same image load and label fill as the personal tree, run against the
                            ' shared library's connection.
                            VELBENO_LibrarySQL.ExcelLibrary.LoadImageIntoPictureBox(itemId, PboxImage, conn)
                            lblItemName.Text = item.Name
                            lblItemCreatedByOn.Text = item.CreatedBy & " / " & item.CreatedOn
                            lblItemModifiedByOn.Text = item.ModifiedBy & " / " & item.ModifiedOn
                            lblItemNote.Text = item.Note
                        End If
                    End Using

                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_NodeMouseClick event")
        End Try
    End Sub
End Class
