' Attaches the form to a shared PowerPoint library file, logs the user in, and moves items between
' libraries through an exported file. Choosing a library creates the loginManager; if its
' auto-login fails, the login panel is shown and btnLogin_Click completes the connection with that
' same loginManager. Both paths set UserRole, which ApplyUserPermissions turns into enabled or
' disabled editing controls, and the tab handler re-applies it on every tab switch. Each database
' step calls LibraryConnector.isConnectionOK before opening an SQLiteConnection on
' LibraryConnectionString, then usually isLibraryOK before the connection is used. Import is a
' three-step sequence: BtnImportPersonal shows the panel, BtnOpenAnotherFile decrypts a file into
' a temp path kept in ImportFilePath, and BtnImport reads that path and then deletes the file.
Imports NLog
Imports VELBENO_LibrarySQL
Imports System.Data.SQLite
Imports VELBENO_Language
Imports VELBENO_LibrarySQL.LibraryConnector
Imports System.ComponentModel

Partial Public Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by the library-picker handler; it feeds the LoginManager constructor and the saved
    ''' shared-path setting.
    ''' </summary>
    Private sharedDBPath As String
    ''' <summary>
    ''' Temp path of the decrypted import file. BtnOpenAnotherFile_Click resets it to empty before
    ''' each pick, and BtnImport_Click passes it to ImportSelectedItems and deletes the file in its
    ''' Finally block.
    ''' </summary>
    Private ImportFilePath As String

    ''' <summary>
    ''' Picks a library file and builds a new loginManager for it. If auto-login succeeds, the tree
    ''' is loaded straight away. Otherwise the path is still saved and the login panel is shown, so
    ''' btnLogin_Click can finish the job with the same loginManager.
    ''' </summary>
    Private Sub BtnConnectToCustomLibrary_Click(sender As Object, e As EventArgs) Handles BtnConnectToCustomLibrary.Click
        Log.InfoExtended("BEG", "BtnConnectToCustomLibrary_Click")
        Try
            ' Create and configure the OpenFileDialog
            Dim openFileDialog As New OpenFileDialog()
            ' Only files with the .PowerPointLibrary extension are offered.
            openFileDialog.Filter = "PowerPoint library files (*.PowerPointLibrary)|*.PowerPointLibrary"

            If openFileDialog.ShowDialog() = DialogResult.OK Then
                ' The wait cursor is set only after OK; the Finally block restores the default
                ' cursor on every path, including Cancel.
                Cursor.Current = Cursors.WaitCursor
                sharedDBPath = openFileDialog.FileName

                ' This replaces any earlier loginManager. btnLogin_Click uses this instance, so
                ' this handler must run before a manual login.
                loginManager = New LoginManager(sharedDBPath, "POWERPOINT")

                If loginManager.TryAutoLogin() Then
                    UserRole = loginManager.CurrentUserRole
                    PanelLogin.Visible = False
                    ' Dock is cleared so the hidden panel no longer claims the Fill layout it is
                    ' given in the failure branch below.
                    PanelLogin.Dock = DockStyle.None
                    PanelLogin.SendToBack()
                    PanelSetLibrary.Visible = False
                    ' This must come after UserRole is set just above, because
                    ' ApplyUserPermissions(False) reads the shared-library role.
                    ApplyUserPermissions(False)
                    ' The path is saved before the connection checks, so it stays stored even if a
                    ' later check exits.
                    My.Settings.LibraryPowerPointSharedPath = sharedDBPath
                    My.Settings.Save()
                    ' This reads back the value just saved, which equals sharedDBPath.
                    Dim LibraryPath As String = My.Settings.LibraryPowerPointSharedPath

                    ' Exit Try jumps to Finally: the tree is not loaded, the cursor is reset and
                    ' the END entry is still logged.
                    If Not LibraryConnector.isConnectionOK(False, LibraryPath,
                                              True, False,
                                              "POWERPOINT", False) Then Exit Try

                    Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        conn.Open()

                        ' The checks run in order: library type first, then signature. A False
                        ' result from either leaves TreeViewMenuShared as it was.
                        If Not LibraryConnector.isLibraryOK(conn, "POWERPOINT") Then Exit Try

                        If Not LibraryConnector.IsLibrarySignatureValid(conn, False) Then Exit Try

                        ' Loads the tree while the connection is still open; the Using block
                        ' closes it afterwards.
                        LoadTreeView(TreeViewMenuShared, conn)
                    End Using
                Else
                    ' Auto-login failed — save path and show login panel
                    My.Settings.LibraryPowerPointSharedPath = sharedDBPath
                    My.Settings.Save()
                    ' An empty role makes ApplyUserPermissions disable the shared-library
                    ' controls.
                    UserRole = ""
                    ' Fill docking together with BringToFront makes the login panel cover the
                    ' whole form until login succeeds.
                    PanelLogin.Visible = True
                    PanelLogin.Dock = DockStyle.Fill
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
    ''' Needs the loginManager created by BtnConnectToCustomLibrary_Click. If none exists, the call
    ''' below throws, and the Catch logs it and shows LibMsgLoginError.
    ''' </summary>
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Log.InfoExtended("BEG", "btnLogin_Click")
        Try
            ' Only the user name is trimmed. Leading or trailing spaces in the password are passed
            ' through as typed.
            Dim username As String = txtLogin.Text.Trim()
            Dim Pwd As String = txtPassword.Text

            If loginManager.ValidateCredentials(username, Pwd) Then
                UserRole = loginManager.CurrentUserRole
                Cursor.Current = Cursors.WaitCursor

                ' Save the DB path and credentials in the settings
                My.Settings.LibraryPowerPointSharedPath = loginManager.newDBFilePath
                ' Login and password are stored only after passing through
                ' loginManager.EncryptString. The display name is stored as returned.
                My.Settings.LibraryPowerPointSharedLogin = loginManager.EncryptString(username)
                My.Settings.LibraryPowerPointSharedPassword = loginManager.EncryptString(Pwd)
                My.Settings.LibraryPowerPointSharedName = loginManager.CurrentUserName
                My.Settings.Save()
                ' Permissions are applied before the library checks, so the controls reflect the
                ' role even if a check exits below.
                ApplyUserPermissions(False)

                Dim LibraryPath As String = My.Settings.LibraryPowerPointSharedPath

                If Not LibraryConnector.isConnectionOK(False, LibraryPath,
                                              True, False,
                                              "POWERPOINT", False) Then Exit Try

                Using conn As New SQLiteConnection(LibraryConnectionString)
                    conn.Open()

                    If Not LibraryConnector.isLibraryOK(conn, "POWERPOINT") Then Exit Try
                    LoadTreeView(TreeViewMenuShared, conn)

                End Using

                ' These panels are hidden only after the tree has loaded. If a check exits early,
                ' the login panel stays visible and no success message appears.
                PanelLogin.Visible = False
                PanelSetLibrary.Visible = False

                MsgBox(LibMsgLoginSuccessfull, MsgBoxStyle.Information, MsgBoxTITLE)
            Else
                ' A failed login clears both fields and the role, so the user starts the form
                ' again from empty.
                txtLogin.Clear()
                txtPassword.Clear()
                UserRole = ""
                MsgBox(LibMsgLoginWrongCredentials, MsgBoxStyle.Information, MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in btnLogin_Click event")
            MsgBox(LibMsgLoginError, vbExclamation, MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "btnLogin_Click")
    End Sub

    ''' <summary>
    ''' With isPersonal True every editing control is enabled whatever the role, and btnUsers is
    ''' left untouched. For the shared library ADMIN and EDITOR get the same rights. READER loses
    ''' all editing controls but keeps btnUsers enabled. An empty role disables all of them,
    ''' btnUsers included. Any other role changes nothing.
    ''' </summary>
    Private Sub ApplyUserPermissions(isPersonal As Boolean)
        ' Any exception while toggling controls is only logged. Controls set before the failure
        ' keep their new state.
        Try
            If isPersonal = True Then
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
                    Case "READER", ""
                        BtnUpPersonal.Enabled = False
                        BtnDownPersonal.Enabled = False
                        BtnImportPersonal.Enabled = False
                        BtnExportPersonal.Enabled = False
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
    ''' Forgets the shared library completely. All four shared settings are blanked and saved, so
    ''' the next connection needs the file dialog and a login again.
    ''' </summary>
    Private Sub BtnLibraryDisconnect_Click(sender As Object, e As EventArgs) Handles BtnLibraryDisconnect.Click
        Log.InfoExtended("BEG", "BtnLibraryDisconnect_Click")
        Cursor.Current = Cursors.WaitCursor
        Try
            ' HideAllPanels runs first so that no import/export or other panel stays open after
            ' the library is dropped.
            HideAllPanels()
            ' The saved settings are cleared here, and loginManager and UserRole are reset in
            ' memory.
            UserRole = ""
            ' With loginManager cleared, btnLogin_Click will fail into its Catch until a library
            ' is picked again.
            loginManager = Nothing
            My.Settings.LibraryPowerPointSharedLogin = ""
            My.Settings.LibraryPowerPointSharedPassword = ""
            My.Settings.LibraryPowerPointSharedPath = ""
            My.Settings.LibraryPowerPointSharedName = ""
            My.Settings.Save()
            PanelSetLibrary.Visible = True
            MsgBox(LibMsgDisconnectedFromLibrary, MsgBoxStyle.Information, MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLibraryDisconnect_Click event")
            MsgBox(LibMsgDisconnectedFromLibraryError, MsgBoxStyle.Information, MsgBoxTITLE)
        End Try
        ' The cursor reset sits after the Try block, so it also runs after the Catch has shown its
        ' message.
        Cursor.Current = Cursors.Default
        Log.InfoExtended("END", "BtnLibraryDisconnect_Click")

    End Sub

    ''' <summary>
    ''' Opens the folder of the stored shared-library path, not the library file itself.
    ''' </summary>
    Private Sub BtnLibraryOpenFolder_Click(sender As Object, e As EventArgs) Handles BtnLibraryOpenFolder.Click
        Log.InfoExtended("BEG", "BtnLibraryOpenFolder_Click")
        Try
            OpenFileLocation(My.Settings.LibraryPowerPointSharedPath)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLibraryOpenFolder_Click event")
        End Try
        Log.InfoExtended("END", "BtnLibraryOpenFolder_Click")
    End Sub

    ''' <summary>
    ''' Takes a full file path and opens its containing folder; for example,
    ''' C:\Libs\team.PowerPointLibrary opens C:\Libs. If that folder does not exist, the user gets
    ''' LibMsgFileNotFound instead, and any exception is only logged.
    ''' </summary>
    Public Sub OpenFileLocation(fullFilePath As String)
        Try
            Dim directoryPath As String = IO.Path.GetDirectoryName(fullFilePath)

            If IO.Directory.Exists(directoryPath) Then
                Process.Start(New ProcessStartInfo(directoryPath) With {.UseShellExecute = True}) ' the shell's file manager on the folder (Explorer on Windows, xdg-open elsewhere)
            Else
                MsgBox(LibMsgFileNotFound, MsgBoxStyle.Information, MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in OpenFileLocation event")
        End Try
    End Sub

    ''' <summary>
    ''' First resets panels, then sets each tab's button visibility, then its permissions.
    ''' Visibility and Enabled are set separately, so a visible button can still be disabled by the
    ''' role.
    ''' </summary>
    Private Sub TabControlLibrary_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlLibrary.SelectedIndexChanged
        Try
            HideAllPanels()
            ' On the Shared tab, the role rules from ApplyUserPermissions(False) decide what is
            ' enabled.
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
                ' The Personal tab always enables every editing control, whatever UserRole holds.
                ApplyUserPermissions(True)
            ElseIf TabControlLibrary.SelectedTab Is TabSearch Then
                BtnLibraryDisconnect.Visible = False
                BtnLibraryOpenFolder.Visible = False
                BtnUpPersonal.Visible = False
                BtnDownPersonal.Visible = False
                BtnImportPersonal.Visible = False
                BtnExportPersonal.Visible = False
                btnUsers.Visible = False
                ' The Search tab applies the rights of the library picked for the search.
                ApplyUserPermissions(cbxSearchLibrary.SelectedIndex = 0)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TabControlLibrary_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Only prepares the import view: it empties LvItems and shows the Import button and file
    ''' picker. Nothing is read until BtnOpenAnotherFile_Click decrypts a file.
    ''' </summary>
    Private Sub BtnImportPersonal_Click(sender As Object, e As EventArgs) Handles BtnImportPersonal.Click
        Log.InfoExtended("BEG", "BtnImportPersonal_Click")
        Try
            HideAllPanels()
            LvItems.Items.Clear()
            labExport.Visible = False
            labImport.Visible = True
            labImport.Location = New Point(18, 18)
            BtnExport.Visible = False
            BtnImport.Visible = True
            BtnOpenAnotherFile.Visible = True
            PanelExportImport.Dock = System.Windows.Forms.DockStyle.Fill
            PanelExportImport.Visible = True
            PanelExportImport.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnImportPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnImportPersonal_Click")
    End Sub

    ''' <summary>
    ''' Fills LvItems with the rows of the library on the current tab so the user can tick the ones
    ''' to export. The personal path goes with isPath True and the shared path with False.
    ''' </summary>
    Private Sub BtnExportPersonal_Click(sender As Object, e As EventArgs) Handles BtnExportPersonal.Click
        Log.InfoExtended("BEG", "BtnExportPersonal_Click")
        Try
            HideAllPanels()
            Dim dbPath As String
            Dim isPath As Boolean

            If TabControlLibrary.SelectedTab Is TabPersonal Then
                dbPath = My.Settings.LibraryPowerPointPersonalPath
                isPath = True
            ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                dbPath = My.Settings.LibraryPowerPointSharedPath
                isPath = False
            End If

            If Not LibraryConnector.isConnectionOK(isPath, dbPath, True, False, "POWERPOINT", False) Then Exit Try

            LvItems.Items.Clear()

            Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                conn.Open()

                If Not LibraryConnector.isLibraryOK(conn, "POWERPOINT") Then Exit Try

                ' The first column of these rows must hold the integer ID that BtnExport_Click
                ' parses.
                LoadDataIntoListView(LvItems, conn)
            End Using

            labImport.Visible = False
            labExport.Visible = True
            BtnImport.Visible = False
            BtnExport.Visible = True
            BtnOpenAnotherFile.Visible = False
            PanelExportImport.Dock = System.Windows.Forms.DockStyle.Fill
            PanelExportImport.Visible = True
            PanelExportImport.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnExportPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnExportPersonal_Click")
    End Sub

    ''' <summary>
    ''' Sets every row to the box's state. With an empty list, nothing happens.
    ''' </summary>
    Private Sub CheckSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSelectAll.CheckedChanged
        Try
            If CheckSelectAll.Checked = True Then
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

    ''' <summary>
    ''' Exports the checked rows of the current tab's library. Rows whose first column is not an
    ''' integer are skipped; for example, checked rows "12", "abc" and "7" give the IDs [12, 7].
    ''' </summary>
    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Log.InfoExtended("BEG", "BtnExport_Click")
        Try
            ' Collect the Unique ID from checked items
            Dim uniqueIDs As New List(Of Integer)()
            For Each item As ListViewItem In LvItems.CheckedItems
                Dim uniqueID As Integer
                If Integer.TryParse(item.SubItems(0).Text, uniqueID) Then ' Assuming Unique ID is in the first column
                    uniqueIDs.Add(uniqueID)
                End If
            Next

            ' If no checked row parses, nothing is exported and the user is asked to select items
            ' first.
            If uniqueIDs.Count > 0 Then
                Dim dbPath As String
                Dim isPath As Boolean

                If TabControlLibrary.SelectedTab Is TabPersonal Then
                    dbPath = My.Settings.LibraryPowerPointPersonalPath
                    isPath = True
                ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                    dbPath = My.Settings.LibraryPowerPointSharedPath
                    isPath = False
                End If

                If Not LibraryConnector.isConnectionOK(isPath, dbPath, True, False, "POWERPOINT", False) Then Exit Try

                Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    conn.Open()

                    If Not LibraryConnector.isLibraryOK(conn, "POWERPOINT") Then Exit Try

                    ' Call ExportSelectedItems
                    ExportSelectedItems(uniqueIDs, conn, "POWERPOINT")
                End Using
            Else
                MsgBox(LibMsgPleaseSelectItemsFirst, MsgBoxStyle.Information, MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnExport_Click event")
        End Try
        Log.InfoExtended("END", "BtnExport_Click")
    End Sub

    ''' <summary>
    ''' Decrypts a chosen exported file into a temp file and previews its rows in LvItems for
    ''' BtnImport_Click.
    ''' </summary>
    Private Sub BtnOpenAnotherFile_Click(sender As Object, e As EventArgs) Handles BtnOpenAnotherFile.Click
        Log.InfoExtended("BEG", "BtnOpenAnotherFile_Click")
        Try
            ' This is cleared first, so a cancelled pick or a failed decryption leaves no earlier
            ' file for BtnImport_Click to use.
            ImportFilePath = ""
            ' Open file dialog for the exported library items file
            Using openFileDialog As New OpenFileDialog()
                openFileDialog.Filter = "PowerPoint exported library items (*.powerpointlibitems)|*.powerpointlibitems"
                openFileDialog.DefaultExt = ".powerpointlibitems"
                openFileDialog.Title = VELBENO_Language.LibMsgOpenExportedFile

                If openFileDialog.ShowDialog() = DialogResult.OK Then

                    LvItems.Items.Clear()

                    Dim encryptedExportFilePath As String = openFileDialog.FileName
                    ' DefaultExt already starts with a dot, so the name is
                    ' "templibfile..powerpointlibitems" in the temp folder. Because the name is
                    ' fixed, each decryption overwrites the previous temp file.
                    Dim tempPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "templibfile." & openFileDialog.DefaultExt)

                    Dim decryptionFailed As Boolean = False

                    ' The inner Try separates decryption errors, so they get their own message and
                    ' any partial output is deleted before the outer Try is left.
                    Try
                        ' Decrypt the exported file
                        LibraryConnector.DecryptLibFile(encryptedExportFilePath, tempPath)

                    Catch ex As Exception
                        ' Clean up partial file if it exists
                        If IO.File.Exists(tempPath) Then
                            IO.File.Delete(tempPath)
                        End If

                        MsgBox(LibMsgLibDecryptError, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                        decryptionFailed = True
                    End Try
                    If decryptionFailed Then Exit Try

                    If IO.File.Exists(tempPath) Then
                        ImportFilePath = tempPath
                        ' Defaults to True and stays True unless the Shared tab is selected.
                        Dim isPathLocal As Boolean = True
                        If TabControlLibrary.SelectedTab Is TabPersonal Then
                            isPathLocal = True
                        ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                            isPathLocal = False
                        End If
                        ' This call is given the temp file path, with True as its last argument,
                        ' unlike the library-path calls elsewhere in this file.
                        If Not LibraryConnector.isConnectionOK(isPathLocal, tempPath, True, False, "POWERPOINT", True) Then Exit Try
                        ' Load data into ListView for preview
                        Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                            conn.Open()
                            ' Only a preview: the rows load without an isLibraryOK check, and
                            ' nothing is written.
                            LoadDataIntoListView(LvItems, conn)
                        End Using
                    Else
                        MsgBox(LibMsgFileNotFound, MsgBoxStyle.Information, MsgBoxTITLE)
                    End If

                End If

            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in BtnOpenAnotherFile_Click event")
        End Try
        Log.InfoExtended("END", "BtnOpenAnotherFile_Click")
    End Sub

    ''' <summary>
    ''' Imports the checked rows of the previewed file into the current tab's library, then reloads
    ''' that tree and keeps its earlier folder expansion.
    ''' </summary>
    Private Sub BtnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click
        Log.InfoExtended("BEG", "BtnImport_Click")
        Try
            ' Collect the Unique ID from checked items
            Dim uniqueIDs As New List(Of Integer)()
            For Each item As ListViewItem In LvItems.CheckedItems
                Dim uniqueID As Integer
                If Integer.TryParse(item.SubItems(0).Text, uniqueID) Then ' Assuming Unique ID is in the first column
                    uniqueIDs.Add(uniqueID)
                End If
            Next

            If uniqueIDs.Count > 0 Then
                Dim dbPath As String
                Dim dbName As String
                Dim tree As TreeView
                Dim isPath As Boolean

                If TabControlLibrary.SelectedTab Is TabPersonal Then
                    dbPath = My.Settings.LibraryPowerPointPersonalPath
                    dbName = My.Settings.LibraryPowerPointPersonalName
                    tree = TreeViewMenuPersonal
                    isPath = True
                ElseIf TabControlLibrary.SelectedTab Is TabShared Then
                    dbPath = My.Settings.LibraryPowerPointSharedPath
                    dbName = My.Settings.LibraryPowerPointSharedName
                    tree = TreeViewMenuShared
                    isPath = False
                End If

                ' Folder state is captured before the tree is rebuilt, because LoadTreeView
                ' replaces the nodes and loses which folders were open.
                Dim expandedFolderIDs As New HashSet(Of String)
                Dim allFolderIDs As New HashSet(Of String)
                GetPreviousState(tree, expandedFolderIDs, allFolderIDs)

                ' The third argument is False here, while the export and connect handlers pass
                ' True.
                If Not LibraryConnector.isConnectionOK(isPath, dbPath, False, False, "POWERPOINT", False) Then Exit Try

                Using conn As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    conn.Open()

                    If Not LibraryConnector.isLibraryOK(conn, "POWERPOINT") Then Exit Try

                    ' Call ImportSelectedItems
                    ImportSelectedItems(uniqueIDs, dbName, ImportFilePath, conn, "POWERPOINT")
                    ' The signature is saved on the same connection right after the import writes,
                    ' before the tree is reloaded.
                    LibraryConnector.SaveDatabaseSignature(conn)

                    LoadTreeView(tree, conn)

                End Using

                ' Each root is checked against both earlier sets, so folders can be compared with
                ' the state before the import.
                For Each node As TreeNode In tree.Nodes
                    ExpandMatchingOrNewFolderNodes(node, expandedFolderIDs, allFolderIDs)
                Next

            Else
                MsgBox(LibMsgPleaseSelectItemsFirst, MsgBoxStyle.Information, MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in BtnImport_Click event")
        Finally
            ' The temp file is deleted on every outcome, including no selection or an error, so
            ' another import needs the file to be opened again. An empty ImportFilePath simply
            ' fails the Exists test.
            If IO.File.Exists(ImportFilePath) Then
                ' Clean up the temporary file
                IO.File.Delete(ImportFilePath)
            End If
        End Try
        Log.InfoExtended("END", "BtnImport_Click")
    End Sub

    ''' <summary>
    ''' Starts at each root node and leaves the recursion to CollectFolderNodeState. Both sets are
    ''' filled in place.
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
    ''' Records only nodes whose Tag is a FolderNode, but it recurses into every child, so folders
    ''' under other nodes are still found. For example, expanded folder A with collapsed child
    ''' folder B gives all {A, B} and expanded {A}. Because the sets are HashSets, duplicate IDs are
    ''' stored once.
    ''' </summary>
    Private Sub CollectFolderNodeState(node As TreeNode, expandedIDs As HashSet(Of String), allIDs As HashSet(Of String))
        Try
            If TypeOf node.Tag Is FolderNode Then
                Dim folder = CType(node.Tag, FolderNode)
                allIDs.Add(folder.ID)
                If node.IsExpanded Then
                    expandedIDs.Add(folder.ID)
                End If
            End If

            For Each child As TreeNode In node.Nodes
                CollectFolderNodeState(child, expandedIDs, allIDs)
            Next
        Catch ex As Exception
            ' An exception stops the walk only below this node; the parent's loop goes on with its
            ' other children.
            Log.Error(ex, "Error in CollectFolderNodeState event")
        End Try
    End Sub

End Class
