Imports NLog
Imports VELBENO_LibrarySQL
Imports System.Data.SQLite
Imports System.IO
Partial Public Class FrmLibraryExcel
    Inherits System.Windows.Forms.Form

#Region "Gestion Shared Library"

    Private sharedDBPath As String 'Filepath of the Library currently connected to
    Private ImportFilePath As String

    'Objet logger - Recommandation: une instance par classe

    ''' <summary>
    ''' Picks a library file and either signs in silently through the saved login or shows the login
    ''' panel. On auto-login, the file just picked is saved in settings before the checks below read
    ''' it.
    ''' </summary>
    Private Sub BtnConnectToCustomLibrary_Click(sender As Object, e As EventArgs) Handles BtnConnectToCustomLibrary.Click
        Log.InfoExtended("BEG", "BtnConnectToCustomLibrary_Click")
        Try

            Dim openFileDialog As New OpenFileDialog()
            openFileDialog.Filter = "Excel library files (*.ExcelLibrary)|*.ExcelLibrary"

            ' Show the OpenFileDialog
            If openFileDialog.ShowDialog() = DialogResult.OK Then
                ' Set only after the dialog closes, so the wait cursor is not shown while the user
                ' is browsing. The Finally block resets it on every exit, including Exit Try.
                Cursor.Current = Cursors.WaitCursor

                sharedDBPath = openFileDialog.FileName

                loginManager = New LoginManager(sharedDBPath, "EXCEL")

                'Check if user already logged
                If loginManager.TryAutoLogin() Then
                    UserRole = loginManager.CurrentUserRole
                    PanelLogin.Visible = False
                    ' Undocking before SendToBack stops the Fill-docked panel from still covering
                    ' the tabs.
                    PanelLogin.Dock = DockStyle.None

                    PanelLogin.SendToBack()

                    PanelSetLibrary.Visible = False
                    ApplyUserPermissions(False)


                    ' The connection below opens whatever LibraryConnectionString holds after
                    ' isConnectionOK returns; it is not built from LibraryPath here.
                    My.Settings.LibraryExcelSharedPath = sharedDBPath
                    My.Settings.Save()
                    Dim LibraryPath As String = My.Settings.LibraryExcelSharedPath
                    ' Check if library source is OK
                    If Not LibraryConnector.isConnectionOK(False, LibraryPath, True, False, "EXCEL") Then Exit Try

                    ' Exit Try inside the Using still disposes the connection before the Finally
                    ' block runs.
                    Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                        connection.Open()
                        ' Check if the library is in a good state
                        If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try

                        If Not LibraryConnector.IsLibrarySignatureValid(connection, False) Then Exit Try

                        VELBENO_LibrarySQL.LoadTreeView(TreeViewMenuShared, connection)
                    End Using


                Else

                    'else, open login panel 
                    My.Settings.LibraryExcelSharedPath = sharedDBPath
                    My.Settings.Save()

                    ' An empty role makes ApplyUserPermissions disable the shared-library
                    ' controls.
                    UserRole = ""

                    PanelLogin.Visible = True
                    PanelLogin.Dock = DockStyle.Fill

                    ' The panel is docked to Fill and brought to the front so it covers the
                    ' library tabs until login succeeds.
                    PanelLogin.BringToFront()

                End If

            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnConnectToCustomLibrary_Click event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnConnectToCustomLibrary_Click")
    End Sub


    ''' <summary>
    ''' loginManager is set before the login panel can be shown, so it is not Nothing when this
    ''' runs.
    ''' </summary>
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Log.InfoExtended("BEG", "btnLogin_Click")

        Try
            ' Only the login is trimmed; spaces in the password are kept and passed as typed.
            Dim LibLogin As String = txtLogin.Text.Trim()
            Dim LibPWD As String = txtPassword.Text

            If loginManager.ValidateCredentials(LibLogin, LibPWD) Then

                UserRole = loginManager.CurrentUserRole
                Cursor.Current = Cursors.WaitCursor

                ' The path saved here is the one LoginManager reports, not sharedDBPath.
                My.Settings.LibraryExcelSharedPath = loginManager.newDBFilePath
                My.Settings.LibraryExcelSharedLogin = loginManager.EncryptString(LibLogin)
                My.Settings.LibraryExcelSharedPassword = loginManager.EncryptString(LibPWD)
                My.Settings.LibraryExcelSharedName = loginManager.CurrentUserName
                ' The settings are saved before the library checks below, so they stay saved even
                ' if a check fails.
                My.Settings.Save()

                ApplyUserPermissions(False)

                Dim LibraryPath As String = My.Settings.LibraryExcelSharedPath
                ' Check if library source is OK
                If Not LibraryConnector.isConnectionOK(False, LibraryPath, True, False, "EXCEL") Then Exit Try

                'Library is OK, Open shared library (tab2)
                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                    connection.Open()
                    ' Check if the library is in a good state
                    If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try


                    'Load Shared treeview from DB
                    VELBENO_LibrarySQL.LoadTreeView(TreeViewMenuShared, connection)
                End Using

                ' Reached only when both checks pass. An Exit Try above leaves the login panel
                ' visible and shows no success message.
                PanelLogin.Visible = False
                PanelSetLibrary.Visible = False

                MsgBox(VELBENO_Language.LibMsgLoginSuccessfull, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

            Else

                txtLogin.Clear()
                txtPassword.Clear()
                UserRole = ""

                MsgBox(VELBENO_Language.LibMsgLoginWrongCredentials, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

            End If

        Catch ex As Exception
            Log.Error(ex, "Error in btnLogin_Click event")
            MsgBox(VELBENO_Language.LibMsgLoginError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "btnLogin_Click")
    End Sub


    ''' <summary>
    ''' Enables or disables the edit controls. The personal library always gets full rights. For the
    ''' shared library, UserRole must be exactly "ADMIN", "EDITOR" or "READER". The personal branch
    ''' does not touch btnUsers, which is hidden on that tab.
    ''' </summary>
    Private Sub ApplyUserPermissions(isPersonal As Boolean)
        Try

            If isPersonal Then
                BtnUpPersonal.Enabled = True
                BtnDownPersonal.Enabled = True
                BtnImportPersonal.Enabled = True
                BtnExportPersonal.Enabled = True
                TSPersonalAddFolder.Enabled = True
                TSPersonalDeleteFolder.Enabled = True
                TSPersonalChangeFolderName.Enabled = True
                TSPersonalAddItem.Enabled = True
                TSPersonalRemove.Enabled = True
                TSPersonalEdit.Enabled = True
            Else

                ' Any other role, including "" after a failed or missing login, disables the
                ' edit controls and btnUsers.
                Select Case UserRole

                    Case "ADMIN"
                        BtnUpPersonal.Enabled = True
                        BtnDownPersonal.Enabled = True
                        BtnImportPersonal.Enabled = True
                        BtnExportPersonal.Enabled = True
                        btnUsers.Enabled = True
                        TSPersonalAddFolder.Enabled = True
                        TSPersonalDeleteFolder.Enabled = True
                        TSPersonalChangeFolderName.Enabled = True
                        TSPersonalAddItem.Enabled = True
                        TSPersonalRemove.Enabled = True
                        TSPersonalEdit.Enabled = True
                    Case "EDITOR"
                        BtnUpPersonal.Enabled = True
                        BtnDownPersonal.Enabled = True
                        BtnImportPersonal.Enabled = True
                        BtnExportPersonal.Enabled = True
                        btnUsers.Enabled = True
                        TSPersonalAddFolder.Enabled = True
                        TSPersonalDeleteFolder.Enabled = True
                        TSPersonalChangeFolderName.Enabled = True
                        TSPersonalAddItem.Enabled = True
                        TSPersonalRemove.Enabled = True
                        TSPersonalEdit.Enabled = True
                    Case Else
                        BtnUpPersonal.Enabled = False
                        BtnDownPersonal.Enabled = False
                        BtnImportPersonal.Enabled = False
                        BtnExportPersonal.Enabled = False
                        ' READER, or no role: the edit controls are off. btnUsers is enabled for all
                        ' three roles, so only without a role is it off too.
                        btnUsers.Enabled = UserRole = "READER"
                        TSPersonalAddFolder.Enabled = False
                        TSPersonalDeleteFolder.Enabled = False
                        TSPersonalChangeFolderName.Enabled = False
                        TSPersonalAddItem.Enabled = False
                        TSPersonalRemove.Enabled = False
                        TSPersonalEdit.Enabled = False
                End Select
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in ApplyUserPermissions event")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the saved login, password, path and name, and resets UserRole and loginManager. The
    ''' loaded shared tree keeps its nodes until the next connect or login.
    ''' </summary>
    Private Sub BtnLibraryDisconnect_Click(sender As Object, e As EventArgs) Handles BtnLibraryDisconnect.Click
        Log.InfoExtended("BEG", "BtnLibraryDisconnect_Click")

        Cursor.Current = Cursors.WaitCursor

        Try
            HideAllPanels()
            UserRole = ""
            loginManager = Nothing

            My.Settings.LibraryExcelSharedLogin = ""
            My.Settings.LibraryExcelSharedPassword = ""
            My.Settings.LibraryExcelSharedPath = ""
            My.Settings.LibraryExcelSharedName = ""
            My.Settings.Save()


            PanelSetLibrary.Visible = True

            MsgBox(VELBENO_Language.LibMsgDisconnectedFromLibrary, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnLibraryDisconnect_Click event")
            MsgBox(VELBENO_Language.LibMsgDisconnectedFromLibraryError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        End Try
        Cursor.Current = Cursors.Default
        Log.InfoExtended("END", "BtnLibraryDisconnect_Click")
    End Sub


    Private Sub BtnLibraryOpenFolder_Click(sender As Object, e As EventArgs) Handles BtnLibraryOpenFolder.Click
        Log.InfoExtended("BEG", "BtnLibraryOpenFolder_Click")

        Try

            ' After a disconnect the saved path is "". On .NET Framework, Path.GetDirectoryName
            ' throws on "", so the error is logged and no message is shown.
            OpenFileLocation(My.Settings.LibraryExcelSharedPath)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnLibraryOpenFolder_Click event")
        End Try

        Log.InfoExtended("END", "BtnLibraryOpenFolder_Click")

    End Sub

    ''' <summary>
    ''' Opens the folder that contains the given file. A path with no directory part gives Nothing,
    ''' which Directory.Exists treats as missing, so the not-found message is shown.
    ''' </summary>
    Public Sub OpenFileLocation(fullFilePath As String)
        Try
            ' Extract the directory path from the full file path
            Dim directoryPath As String = IO.Path.GetDirectoryName(fullFilePath)

            ' Verify that the directory exists before trying to open it
            If IO.Directory.Exists(directoryPath) Then
                ' Use Process.Start to open the directory in Windows Explorer
                Process.Start(New ProcessStartInfo(directoryPath) With {.UseShellExecute = True}) ' the shell's file manager on the folder (Explorer on Windows, xdg-open elsewhere)
            Else
                MsgBox(VELBENO_Language.LibMsgFileNotFound, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in OpenFileLocation event")
        End Try
    End Sub

    ''' <summary>
    ''' Sets button visibility for the selected tab, then reapplies permissions. The import and
    ''' export buttons are hidden on the Search tab, so their handlers run only from the Personal or
    ''' Shared tab.
    ''' </summary>
    Private Sub TabControlLibrary_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlLibrary.SelectedIndexChanged
        Try
            HideAllPanels()

            If TabControlLibrary.SelectedTab Is TabShared Then
                BtnLibraryDisconnect.Visible = True
                BtnLibraryOpenFolder.Visible = True

                BtnUpPersonal.Visible = True
                BtnDownPersonal.Visible = True
                BtnImportPersonal.Visible = True
                BtnExportPersonal.Visible = True
                btnUsers.Visible = True
                ApplyUserPermissions(False)
            ElseIf TabControlLibrary.SelectedTab Is TabPersonal Then
                BtnLibraryDisconnect.Visible = False
                BtnLibraryOpenFolder.Visible = False

                BtnUpPersonal.Visible = True
                BtnDownPersonal.Visible = True
                BtnImportPersonal.Visible = True
                BtnExportPersonal.Visible = True
                btnUsers.Visible = False
                ApplyUserPermissions(True)
            ElseIf TabControlLibrary.SelectedTab Is TabSearch Then
                BtnLibraryDisconnect.Visible = False
                BtnLibraryOpenFolder.Visible = False

                BtnUpPersonal.Visible = False
                BtnDownPersonal.Visible = False
                BtnImportPersonal.Visible = False
                BtnExportPersonal.Visible = False
                btnUsers.Visible = False
                ' The rights follow the library picked for the search.
                ApplyUserPermissions(cbxSearchLibrary.SelectedIndex = 0)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in TabControlLibrary_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Only prepares the panel. The list stays empty until a file is opened with
    ''' BtnOpenAnotherFile.
    ''' </summary>
    Private Sub BtnImportPersonal_Click(sender As Object, e As EventArgs) Handles BtnImportPersonal.Click
        Log.InfoExtended("BEG", "BtnImportPersonal_Click")
        Try
            HideAllPanels()

            LvItems.Items.Clear()
            labExport.Visible = False
            labImport.Visible = True
            ' Moved to the spot labExport uses, since only one of the two labels is shown.
            labImport.Location = New Point(18, 18)
            BtnExport.Visible = False
            BtnImport.Visible = True
            BtnOpenAnotherFile.Visible = True

            'Shows the lvitem
            PanelExportImport.Dock = DockStyle.Fill
            PanelExportImport.Visible = True
            PanelExportImport.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnImportPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnImportPersonal_Click")
    End Sub

    Private Sub BtnExportPersonal_Click(sender As Object, e As EventArgs) Handles BtnExportPersonal.Click
        Log.InfoExtended("BEG", "BtnExportPersonal_Click")
        Try
            Dim IsPersonal As Boolean
            Dim LibraryPath As String

            HideAllPanels()

            ' The Search tab matches neither branch, but the export button is hidden there.
            If TabControlLibrary.SelectedTab Is TabPersonal Then
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                IsPersonal = True
            ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                LibraryPath = My.Settings.LibraryExcelSharedPath
                IsPersonal = False
            End If


            ' Check if library source is OK :creatin DB if necessary
            If Not LibraryConnector.isConnectionOK(IsPersonal, LibraryPath, True, False, "EXCEL") Then Exit Try

            LvItems.Items.Clear()

            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                ' Check if the library is in a good state
                If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try

                LoadDataIntoListView(LvItems, connection)

            End Using


            labImport.Visible = False
            labExport.Visible = True
            BtnImport.Visible = False
            BtnExport.Visible = True
            BtnOpenAnotherFile.Visible = False

            'Shows the lvitem
            PanelExportImport.Dock = DockStyle.Fill
            PanelExportImport.Visible = True
            PanelExportImport.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnExportPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnExportPersonal_Click")
    End Sub

    ''' <summary>
    ''' Each item change raises the ListView's own check events once per item.
    ''' </summary>
    Private Sub CheckSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSelectAll.CheckedChanged
        Try
            If CheckSelectAll.Checked Then
                For Each item As ListViewItem In LvItems.Items
                    item.Checked = True
                Next
            Else
                For Each item As ListViewItem In LvItems.Items
                    item.Checked = False
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSelectAll_CheckedChanged event")
        End Try
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Log.InfoExtended("BEG", "BtnExport_Click")
        Try


            ' Liste pour stocker les IDs des éléments cochés
            Dim selectedIDs As New List(Of Integer)

            ' Parcourir chaque élément de la ListView
            For Each lvItem As ListViewItem In LvItems.CheckedItems

                ' Tenter de convertir le texte de la première colonne (index 0) en entier (supposant que c'est l'ID)
                Dim ID As Integer
                ' Column 0 holds the item ID as text. Rows whose text does not parse are skipped.
                ' If every checked row is skipped, the "select items first" message is shown
                ' instead.
                If Integer.TryParse(lvItem.SubItems(0).Text, ID) Then
                    selectedIDs.Add(ID)
                End If
            Next

            ' Appeler ExportSelectedItems avec les IDs sélectionnés
            If selectedIDs.Count > 0 Then

                Dim IsPersonal As Boolean
                Dim LibraryPath As String

                If TabControlLibrary.SelectedTab Is TabPersonal Then
                    LibraryPath = My.Settings.LibraryExcelPersonalPath
                    IsPersonal = True
                ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                    LibraryPath = My.Settings.LibraryExcelSharedPath
                    IsPersonal = False
                End If

                ' Check if library source is OK
                If Not LibraryConnector.isConnectionOK(IsPersonal, LibraryPath, True, False, "EXCEL") Then Exit Try

                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()
                    ' Check if the library is in a good state
                    If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try


                    VELBENO_LibrarySQL.ExportSelectedItems(selectedIDs, connection, "EXCEL")
                End Using

            Else
                MsgBox(VELBENO_Language.LibMsgPleaseSelectItemsFirst, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in BtnExport_Click event")
        End Try
        Log.InfoExtended("END", "BtnExport_Click")
    End Sub

    ''' <summary>
    ''' Decrypts the chosen export file into a temporary file and lists its items. ImportFilePath is
    ''' cleared first, so a cancelled or failed pick leaves nothing to import.
    ''' </summary>
    Private Sub BtnOpenAnotherFile_Click(sender As Object, e As EventArgs) Handles BtnOpenAnotherFile.Click
        Log.InfoExtended("BEG", "BtnOpenAnotherFile_Click")
        Try
            ImportFilePath = ""
            ' Open OpenFileDialog to select a file
            Using openFileDialog As New OpenFileDialog()
                openFileDialog.Filter = "Excel exported library items (*.excellibitems)|*.excellibitems"
                openFileDialog.DefaultExt = ".excellibitems"
                openFileDialog.Title = VELBENO_Language.LibMsgOpenExportedFile

                ' Show dialog to select file
                If openFileDialog.ShowDialog() = DialogResult.OK Then
                    ' The list is cleared as soon as a file is chosen, so a later failure leaves
                    ' it empty rather than showing the previous file.
                    LvItems.Items.Clear()

                    Dim selectedFilePath As String = openFileDialog.FileName ' path of the encrypted file

                    'Create a temporary file
                    Dim tempFilePath As String = Path.Combine(Path.GetTempPath(), "templibfile." & openFileDialog.DefaultExt)
                    'Verify decrypt
                    Dim decryptError As Boolean = False
                    ' Exit Try in the Catch below leaves only this inner block. The flag is what
                    ' makes the outer block exit too.
                    Try
                        ' Decrypt file in a temp file
                        LibraryConnector.DecryptLibFile(selectedFilePath, tempFilePath)
                    Catch ex As Exception
                        'Decrypt error : delete the temp file (security)
                        If File.Exists(tempFilePath) Then File.Delete(tempFilePath)
                        MsgBox(VELBENO_Language.LibMsgLibDecryptError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                        decryptError = True
                        Exit Try
                    End Try

                    If decryptError = True Then 'decrypt Failed : Exit sub
                        Exit Try
                    Else 'decrypt successful
                        If File.Exists(tempFilePath) Then
                            ' The decrypted file stays on disk until BtnImport_Click deletes it in
                            ' its Finally block.
                            ImportFilePath = tempFilePath 'Set the temp file path for the importation function

                            'The name of the file exists,  Load the litview
                            ' Check if library source is OK 
                            Dim IsPersonal As Boolean = True
                            If TabControlLibrary.SelectedTab Is TabPersonal Then
                                IsPersonal = True
                            ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                                IsPersonal = False
                            End If

                            ' Check if library source is OK 
                            If Not LibraryConnector.isConnectionOK(IsPersonal, tempFilePath, True, False, "EXCEL", True) Then Exit Try

                            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                                connection.Open()

                                ' Unlike the other paths, no isLibraryOK check runs before the
                                ' list is filled.
                                LoadDataIntoListView(LvItems, connection)
                            End Using
                        Else
                            ' File is not exist
                            MsgBox(VELBENO_Language.LibMsgFileNotFound, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        End If
                    End If
                End If
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in BtnOpenAnotherFile_Click event")
        End Try
        Log.InfoExtended("END", "BtnOpenAnotherFile_Click")
    End Sub

    ''' <summary>
    ''' Imports the checked items from the decrypted file into the library of the current tab. It
    ''' reloads that tab's tree and re-expands folders that were open, plus any new ones.
    ''' </summary>
    Private Sub BtnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click
        Log.InfoExtended("BEG", "BtnImport_Click")
        Dim keepImportFile As Boolean = False
        Try

            ' Liste pour stocker les IDs des éléments cochés
            Dim selectedIDs As New List(Of Integer)

            ' Parcourir chaque élément de la ListView
            For Each lvItem As ListViewItem In LvItems.CheckedItems

                ' Tenter de convertir le texte de la première colonne (index 0) en entier (supposant que c'est l'ID)
                Dim ID As Integer
                ' Same ID parsing as in BtnExport_Click; rows that do not parse are dropped.
                If Integer.TryParse(lvItem.SubItems(0).Text, ID) Then
                    selectedIDs.Add(ID)
                End If
            Next

            ' Appeler ImportSelectedItems avec les IDs sélectionnés
            If selectedIDs.Count > 0 Then

                Dim IsPersonal As Boolean
                Dim LibraryPath As String
                Dim CurrentLibraryName As String
                Dim CurrentTreeView As TreeView

                ' Only the Personal and Shared tabs show the import button, so CurrentTreeView is
                ' set before it is used below.
                If TabControlLibrary.SelectedTab Is TabPersonal Then
                    LibraryPath = My.Settings.LibraryExcelPersonalPath
                    CurrentLibraryName = My.Settings.LibraryExcelPersonalName
                    CurrentTreeView = TreeViewMenuPersonal
                    IsPersonal = True
                ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                    LibraryPath = My.Settings.LibraryExcelSharedPath
                    CurrentLibraryName = My.Settings.LibraryExcelSharedName
                    CurrentTreeView = TreeViewMenuShared
                    IsPersonal = False
                End If

                ' Find expanded path before the import
                Dim currentExpandedIDs As New HashSet(Of String)
                Dim currentAllIDs As New HashSet(Of String)
                ' Must run before LoadTreeView, which rebuilds the nodes and loses their expanded
                ' state.
                GetPreviousState(CurrentTreeView, currentExpandedIDs, currentAllIDs)

                ' Check if library source is OK
                If Not LibraryConnector.isConnectionOK(IsPersonal, LibraryPath, False, False, "EXCEL") Then Exit Try


                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()
                    ' Check if the library is in a good state
                    If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try


                    VELBENO_LibrarySQL.ImportSelectedItems(selectedIDs, CurrentLibraryName, ImportFilePath, connection, "EXCEL")

                    'Save signature after import
                    LibraryConnector.SaveDatabaseSignature(connection)

                    ' Reload treeview
                    VELBENO_LibrarySQL.LoadTreeView(CurrentTreeView, connection)
                End Using

                'check new library path and expand the node if necessary
                ' Parcourir toute les catégories du treeview
                For Each node As TreeNode In CurrentTreeView.Nodes
                    'find all nodes to expand, but not collapse nodes that were already expended

                    ExpandMatchingOrNewFolderNodes(node, currentExpandedIDs, currentAllIDs)

                Next

            Else
                keepImportFile = True
                MsgBox(VELBENO_Language.LibMsgPleaseSelectItemsFirst, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in BtnImport_Click event")
        Finally
            ' Skipped when nothing was checked. After an import attempt the list still
            ' shows items, but the file must be opened again before another import.
            ' File.Exists("") is False, so an empty path is skipped.
            If Not keepImportFile AndAlso File.Exists(ImportFilePath) Then File.Delete(ImportFilePath)
        End Try
        Log.InfoExtended("END", "BtnImport_Click")
    End Sub

    ''' <summary>
    ''' Fills both sets from every root node, so the tree's state can be restored after
    ''' LoadTreeView.
    ''' </summary>
    Private Sub GetPreviousState(tree As TreeView, expandedIDs As HashSet(Of String), allIDs As HashSet(Of String))
        Try
            For Each node As TreeNode In tree.Nodes
                CollectFolderNodeState(node, expandedIDs, allIDs)
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in GetPreviousState event")
        End Try
    End Sub
    ''' <summary>
    ''' IDs are stored as strings with CStr, so matching after the reload must use the same form.
    ''' Collapsed and non-folder nodes are still walked into, so nested folders are recorded at
    ''' every depth. An error is logged and stops only the current subtree.
    ''' </summary>
    Private Sub CollectFolderNodeState(node As TreeNode, expandedIDs As HashSet(Of String), allIDs As HashSet(Of String))
        Try
            If TypeOf node.Tag Is FolderNode Then
                Dim folder = DirectCast(node.Tag, FolderNode)
                allIDs.Add(CStr(folder.ID))
                If node.IsExpanded Then expandedIDs.Add(CStr(folder.ID))
            End If

            For Each child As TreeNode In node.Nodes
                CollectFolderNodeState(child, expandedIDs, allIDs)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in CollectFolderNodeState event")
        End Try
    End Sub
#End Region


End Class
