' Drives the Excel shared-library side of the form: creating a new shared library and logging into
' it, re-expanding folder nodes after the tree is reloaded, managing library users in
' DataGridViewUsers, and deleting the temporary import file on close. Most handlers follow one
' pattern: check the connection to My.Settings.LibraryExcelSharedPath with isConnectionOK, open a
' SQLiteConnection from VELBENO_Language.LibraryConnectionString, check the library with
' isLibraryOK, then load or save through VELBENO_LibrarySQL. A failed check leaves the handler
' through Exit Try. UserRole, loginManager and the encrypted login kept in My.Settings are set by
' the create and admin-login handlers and read by btnUsers_Click. The isSaving flag and the
' visibility of btnUserEditConfirm decide whether selecting a grid row fills the edit fields.
Imports NLog
Imports System.Data.SQLite


Partial Public Class FrmLibraryExcel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the tree depth-first and expands a folder node if its ID was expanded before the
    ''' reload or if it did not exist before. For example, with expandedIDs {A} and oldIDs {A, B},
    ''' folder A is expanded, B is left as it is, and a new folder C is expanded.
    ''' </summary>
    Private Sub ExpandMatchingOrNewFolderNodes(node As TreeNode, expandedIDs As HashSet(Of String), oldIDs As HashSet(Of String))
        Try
            ' A node whose Tag is Nothing or not a FolderNode is never expanded here, but its
            ' children are still visited.
            If TypeOf node.Tag Is VELBENO_LibrarySQL.FolderNode Then
                Dim folderNode = CType(node.Tag, VELBENO_LibrarySQL.FolderNode)
                ' Sprawdzenie, czy stan rozwiniƒôtia powinien zostaƒá zachowany lub czy to nowy element (nieistniejƒÖcy w oldIDs)
                If expandedIDs.Contains(folderNode.ID) OrElse Not oldIDs.Contains(folderNode.ID) Then
                    ' A node that fails the test is not collapsed; it keeps whatever expansion
                    ' state it already had.
                    node.Expand() ' Rozwi≈Ñ tylko istniejƒÖce rozwiniƒôte elementy lub nowe elementy
                End If
            End If
            ' Rekurencyjne przetwarzanie dzieci
            For Each childNode As TreeNode In node.Nodes
                ' An exception in a child's subtree is caught inside that child's own call, so the
                ' loop goes on to the remaining siblings.
                ExpandMatchingOrNewFolderNodes(childNode, expandedIDs, oldIDs)
            Next
        Catch ex As Exception
            Log.[Error](ex, "Error in ExpandMatchingOrNewFolderNodes event")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form to the new-library panel; HideAllPanels runs first so that PanelNewLib
    ''' fills the form alone.
    ''' </summary>
    Private Sub BtnSetCustomLibrary_Click(sender As Object, e As EventArgs) Handles BtnSetCustomLibrary.Click
        Log.InfoExtended("BEG")
        Try
            HideAllPanels()
            ' PANEL: Tworzenie nowej biblioteki *********************************
            PanelNewLib.Dock = DockStyle.Fill
            PanelNewLib.Visible = True
            PanelNewLib.BringToFront()
        Catch ex As Exception
            Log.[Error](ex, "Error in BtnSetCustomLibrary_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' The path picked here lands in txtNewLibLocation, which btnNewLibCreate_Click later uses both
    ''' as the database path and as the saved settings path.
    ''' </summary>
    Private Sub btnNewLibLocation_Click(sender As Object, e As EventArgs) Handles btnNewLibLocation.Click
        Log.InfoExtended("BEG")
        Try
            ' Wype≈Çnij txtPath ≈õcie≈ºkƒÖ do biblioteki przez GetPathToLibrary 
            VELBENO_LibrarySQL.GetPathToLibrary(txtNewLibLocation, "EXCEL")
        Catch ex As Exception
            Log.[Error](ex, "Error in btnNewLibLocation_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Creates the shared library, then logs in with the same credentials that were just entered.
    ''' On success it stores the path and the encrypted login in My.Settings, applies permissions
    ''' and reloads TreeViewMenuShared from the new database.
    ''' </summary>
    Private Sub btnNewLibCreate_Click(sender As Object, e As EventArgs) Handles btnNewLibCreate.Click
        Log.InfoExtended("BEG")
        Cursor.Current = Cursors.WaitCursor
        Try
            ' All five fields must be non-blank after trimming, but the untrimmed texts are what
            ' get passed on.
            If txtNewLibLocation.Text.Trim = "" Or txtNewLibName.Text.Trim = "" Or txtNewLibUserName.Text.Trim = "" Or txtNewLibUserLogin.Text.Trim = "" Or txtNewLibUserPassword.Text.Trim = "" Then
                MsgBox(VELBENO_Language.LibMsgNewLibCreateSomeFieldsEmpty, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                ' Exit Try jumps to Finally, so the wait cursor is still reset.
                Exit Try
            End If
            VELBENO_LibrarySQL.CreateSharedLibrary(txtNewLibLocation.Text, txtNewLibName.Text, txtNewLibUserName.Text, txtNewLibUserLogin.Text, txtNewLibUserPassword.Text, "EXCEL")
            Dim Login As String = txtNewLibUserLogin.Text
            Dim Password As String = txtNewLibUserPassword.Text
            ' sharedDBPath and loginManager are form-level state and now point at the new library.
            sharedDBPath = txtNewLibLocation.Text

            loginManager = New VELBENO_LibrarySQL.LoginManager(sharedDBPath, "EXCEL")
            ' If validation fails there is no message; the method just ends with the cursor reset.
            If loginManager.ValidateCredentials(Login, Password) Then
                UserRole = loginManager.CurrentUserRole
                Cursor.Current = Cursors.WaitCursor
                ' The settings are saved before the connection and library checks, so they remain
                ' saved even if a later check exits early.
                My.Settings.LibraryExcelSharedPath = txtNewLibLocation.Text
                My.Settings.LibraryExcelSharedLogin = loginManager.EncryptString(Login)
                My.Settings.LibraryExcelSharedPassword = loginManager.EncryptString(Password)
                My.Settings.LibraryExcelSharedName = txtNewLibUserName.Text
                My.Settings.Save()
                ApplyUserPermissions(False)
                If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, My.Settings.LibraryExcelSharedPath, True, False, "EXCEL", False) Then Exit Try  ' ' Sprawdzenie po≈ÇƒÖczenia z wybranƒÖ bazƒÖ
                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()
                    ' Leaving with Exit Try inside Using still disposes the connection before
                    ' Finally runs.
                    If Not VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try  ' Sprawdzenie bazy czy ma 3 wymagane tabele
                    ' Only the children of each top-level node are cleared; the top-level nodes
                    ' stay. This happens only here, right before the tree is reloaded.
                    For Each node In TreeViewMenuShared.Nodes  ' Czyszczenie drzewa przed dodaniem nowych element√≥w
                        node.Nodes.Clear()
                    Next
                    VELBENO_LibrarySQL.LoadTreeView(TreeViewMenuShared, connection)
                End Using
                ' PanelSetLibrary is hidden separately, after HideAllPanels, before the success
                ' message appears.
                HideAllPanels()
                PanelSetLibrary.Visible = False
                MsgBox(VELBENO_Language.LibMsgSharedLibraryCreatedLoginSuccessfull, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in btnNewLibCreate_Click event")
            ' Any exception, including one from CreateSharedLibrary, shows the error message.
            ' Settings written before the exception stay saved.
            MsgBox(VELBENO_Language.LibMsgSharedLibraryCreatedLoginError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END")
    End Sub

#Region "Users"
    ''' <summary>
    ''' Shows the user-management panel to admins and the no-access panel to everyone else. When no
    ''' shared path is stored, both panels stay hidden and nothing is shown.
    ''' </summary>
    Private Sub btnUsers_Click(sender As Object, e As EventArgs) Handles btnUsers.Click
        Log.InfoExtended("BEG")
        Try
            PanelSearch.Visible = False
            PanelItemEdit.Visible = False
            PanelTooltip.Visible = False
            PanelLogin.Visible = False
            PanelAdminYES.Visible = False
            PanelAdminNO.Visible = False
            ' Sprawd≈∫ czy jest po≈ÇƒÖczony shared 
            If Not My.Settings.LibraryExcelSharedPath = "" Then
                'Zbadaj uprawnienia u≈ºytkownika po zalogowaniu
                If UserRole = "ADMIN" Then


                    ' If the connection or library check fails, PanelAdminYES is never shown and
                    ' the form is left with every listed panel hidden.
                    If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, My.Settings.LibraryExcelSharedPath, True, False, "EXCEL", False) Then Exit Try  ' Sprawdzenie po≈ÇƒÖczenia z wybranƒÖ bazƒÖ
                    Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        connection.Open()
                        If Not VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try  ' Sprawdzenie bazy czy ma 3 wymagane tabele
                        VELBENO_LibrarySQL.LoadUserData(DataGridViewUsers, connection)
                    End Using

                    ' PANEL: Zalogowany = ADMIN ****************************************************************************
                    PanelAdminYES.Visible = True
                    PanelAdminYES.Dock = DockStyle.Fill
                    PanelAdminYES.BringToFront()
                    ' Edit fields stay hidden until Add or Edit is pressed.
                    PanelUserModifications.Visible = False  ' Panel na edycjƒô i do≈Çadywanie user√≥w
                Else
                    ' PANEL: Zalogowany NIE jest ADMINem *************************************
                    PanelAdminNO.Visible = True
                    PanelAdminNO.Dock = DockStyle.Fill
                    PanelAdminNO.BringToFront()
                End If
            End If
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUsers_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Admin login from the no-access panel. Success needs both valid credentials and the role
    ''' "ADMIN". The role is compared as an exact, case-sensitive string.
    ''' </summary>
    Private Sub btnAdminLogin_Click(sender As Object, e As EventArgs) Handles btnAdminLogin.Click
        Log.InfoExtended("BEG")
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Logowanie u≈ºytkownika ------------------------------------------------------------------------------------------------------
            Dim Login As String = txtAdminLogin.Text.Trim
            ' The login is trimmed but the password is taken exactly as typed.
            Dim Password As String = txtAdminPassword.Text
            If Not My.Settings.LibraryExcelSharedPath = "" Then
                loginManager = New VELBENO_LibrarySQL.LoginManager(My.Settings.LibraryExcelSharedPath, "EXCEL")
                If loginManager.ValidateCredentials(Login, Password) AndAlso loginManager.CurrentUserRole = "ADMIN" Then
                    ' Pobierz rolƒô u≈ºytkownika            
                    UserRole = loginManager.CurrentUserRole
                    ' The stored path is replaced with the one loginManager reports, and the
                    ' login, password and user name are saved in the same way as in
                    ' btnNewLibCreate_Click.
                    My.Settings.LibraryExcelSharedPath = loginManager.newDBFilePath
                    My.Settings.LibraryExcelSharedLogin = loginManager.EncryptString(Login)
                    My.Settings.LibraryExcelSharedPassword = loginManager.EncryptString(Password)
                    My.Settings.LibraryExcelSharedName = loginManager.CurrentUserName
                    My.Settings.Save()
                    ApplyUserPermissions(False)
                    If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, My.Settings.LibraryExcelSharedPath, True, False, "EXCEL", False) Then Exit Try  ' Sprawdzenie po≈ÇƒÖczenia z wybranƒÖ bazƒÖ
                    Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                        connection.Open()
                        If Not VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try  ' Sprawdzenie bazy czy ma 3 wymagane tabele
                        VELBENO_LibrarySQL.LoadUserData(DataGridViewUsers, connection)
                    End Using

                    ' Dopasowanie widoku po zalogowaniu do roli u≈ºytkownika
                    If UserRole = "ADMIN" Then
                        PanelAdminNO.Visible = False
                        PanelAdminYES.Visible = True
                        PanelAdminYES.Dock = DockStyle.Fill
                        PanelAdminYES.BringToFront()
                        PanelUserModifications.Visible = False  ' Panel na edycjƒô i do≈Çadywanie user√≥w
                        ' Success
                        MsgBox(VELBENO_Language.LibMsgLoginSuccessfull, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Else
                        txtAdminLogin.Clear()
                        txtAdminPassword.Clear()
                        MsgBox(VELBENO_Language.LibMsgLoginWrongCredentials, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    End If

                Else
                    ' Both wrong credentials and a valid non-admin login end here: the fields are
                    ' cleared and the same wrong-credentials message is shown.
                    txtAdminLogin.Clear()
                    txtAdminPassword.Clear()
                    MsgBox(VELBENO_Language.LibMsgLoginWrongCredentials, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                End If
            End If
        Catch ex As Exception
            MsgBox(VELBENO_Language.LibMsgLoginError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Log.[Error](ex, "Error in btnAdminLogin_Click event")
        End Try
        ' This runs after the Try block rather than in Finally; because the Catch handles every
        ' exception, the cursor is reset on every path.
        Cursor.Current = Cursors.Default
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Saves user changes to the database, writes the database signature and then reloads the grid,
    ''' in that order, so the grid shows what was actually stored.
    ''' </summary>
    Private Sub btnUserSave_Click(sender As Object, e As EventArgs) Handles btnUserSave.Click
        Log.InfoExtended("BEG")
        Try
            ' While isSaving is True, DataGridViewUsers_SelectionChanged does not copy rows into
            ' the edit fields, so the reload cannot overwrite them.
            isSaving = True
            If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, My.Settings.LibraryExcelSharedPath, False, False, "EXCEL", False) Then Exit Try  ' Sprawdzenie po≈ÇƒÖczenia z wybranƒÖ bazƒÖ
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                If Not VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try  ' Sprawdzenie bazy czy ma 3 wymagane tabele
                VELBENO_LibrarySQL.SaveUserData(connection)
                VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(connection)
                VELBENO_LibrarySQL.LoadUserData(DataGridViewUsers, connection)
            End Using
            isSaving = False
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserSave_Click event")
        Finally
            ' Finally clears the flag on early exits and exceptions as well, so selection handling
            ' is not left disabled.
            isSaving = False
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Reloads the grid through LoadUserData, the same call the save handler ends with, but nothing
    ''' is saved first.
    ''' </summary>
    Private Sub btnUserUndo_Click(sender As Object, e As EventArgs) Handles btnUserUndo.Click
        Log.InfoExtended("BEG")
        Try
            If Not VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(False, My.Settings.LibraryExcelSharedPath, True, False, "EXCEL", False) Then Exit Try  ' Sprawdzenie po≈ÇƒÖczenia z wybranƒÖ bazƒÖ
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                If Not VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(connection, "EXCEL") Then Exit Try  ' Sprawdzenie bazy czy ma 3 wymagane tabele
                VELBENO_LibrarySQL.LoadUserData(DataGridViewUsers, connection)
            End Using
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserUndo_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Keeps the edit fields in step with the selected row, but only in edit mode
    ''' (btnUserEditConfirm visible), not during a save, and when a row is selected.
    ''' </summary>
    Private Sub DataGridViewUsers_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewUsers.SelectionChanged
        Try
            If btnUserEditConfirm.Visible And Not isSaving And DataGridViewUsers.SelectedRows.Count > 0 Then
                ' The combo is cleared through both SelectedIndex and Text before SelectedText
                ' writes the role, so the old role text does not remain.
                cbxRole.SelectedIndex = -1
                cbxRole.Text = ""
                ' A cell whose Value is Nothing throws here; the exception is logged and the
                ' remaining fields keep their old values.
                cbxRole.SelectedText = DataGridViewUsers.SelectedRows(0).Cells("Role").Value.ToString()
                txtUserName.Text = DataGridViewUsers.SelectedRows(0).Cells("Name").Value.ToString()
                txtUserLogin.Text = DataGridViewUsers.SelectedRows(0).Cells("Login").Value.ToString()
                ' The password box is always emptied; editing a user never shows the existing
                ' password.
                txtUserPassword.Clear()
            End If
        Catch ex As Exception
            Log.[Error](ex, "Error in DataGridViewUsers_SelectionChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the panel in add mode. Hiding btnUserEditConfirm also stops SelectionChanged from
    ''' filling the fields while a new user is being typed.
    ''' </summary>
    Private Sub btnUserAdd_Click(sender As Object, e As EventArgs) Handles btnUserAdd.Click
        Log.InfoExtended("BEG")
        Try
            PanelUserModifications.Visible = True
            BtnUserAddConfirm.Visible = True
            btnUserEditConfirm.Visible = False
            lblUserEdit.Visible = False
            ' Both mode labels are placed at (12, 12), and only one of them is visible at a time.
            lblUserAdd.Location = New Point(12, 12)
            lblUserAdd.Visible = True
            ' Index 0 requires at least one role item in cbxRole; an empty list throws and the
            ' exception is logged.
            cbxRole.SelectedIndex = 0
            txtUserName.Clear()
            txtUserLogin.Clear()
            txtUserPassword.Clear()
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserAdd_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Puts the panel in edit mode and loads the selected row the same way SelectionChanged does.
    ''' </summary>
    Private Sub btnUserEdit_Click(sender As Object, e As EventArgs) Handles btnUserEdit.Click
        Log.InfoExtended("BEG")
        Try
            ' The panel is shown before SelectedRows(0) is read, so with no row selected the panel
            ' stays visible and the exception is only logged.
            PanelUserModifications.Visible = True
            btnUserEditConfirm.Visible = True
            BtnUserAddConfirm.Visible = False
            lblUserAdd.Visible = False
            lblUserEdit.Location = New Point(12, 12)
            lblUserEdit.Visible = True
            cbxRole.SelectedIndex = -1
            cbxRole.Text = ""
            cbxRole.SelectedText = DataGridViewUsers.SelectedRows(0).Cells("Role").Value.ToString()
            txtUserName.Text = DataGridViewUsers.SelectedRows(0).Cells("Name").Value.ToString()
            txtUserLogin.Text = DataGridViewUsers.SelectedRows(0).Cells("Login").Value.ToString()
            txtUserPassword.Clear()
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserEdit_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Adds a user through UserAdd and then resets the fields, so several users can be entered in a
    ''' row.
    ''' </summary>
    Private Sub BtnUserAddConfirm_Click(sender As Object, e As EventArgs) Handles BtnUserAddConfirm.Click
        Log.InfoExtended("BEG")
        Try
            ' A password is required here, unlike in btnUserEditConfirm_Click.
            If cbxRole.Text.Trim = "" Or txtUserName.Text.Trim = "" Or txtUserLogin.Text.Trim = "" Or txtUserPassword.Text.Trim = "" Then
                MsgBox(VELBENO_Language.LibMsgNewLibCreateUserSomeFieldsEmpty, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Else
                ' The role is passed as the selected item rather than the combo text, and the
                ' logged-in user's saved name is passed as the last argument.
                VELBENO_LibrarySQL.UserAdd(DataGridViewUsers, CStr(cbxRole.SelectedItem), txtUserName.Text, txtUserLogin.Text, txtUserPassword.Text, My.Settings.LibraryExcelSharedName)
                cbxRole.SelectedIndex = 0
                txtUserName.Clear()
                txtUserLogin.Clear()
                txtUserPassword.Clear()
            End If
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in BtnUserAddConfirm_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserEditConfirm_Click(sender As Object, e As EventArgs) Handles btnUserEditConfirm.Click
        Log.InfoExtended("BEG")
        Try
            ' The password is not checked, so an edit can go through with an empty password box.
            If cbxRole.Text.Trim = "" Or txtUserName.Text.Trim = "" Or txtUserLogin.Text.Trim = "" Then
                MsgBox(VELBENO_Language.LibMsgNewLibEditUserSomeFieldsEmpty, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Else
                Dim RowIDX = DataGridViewUsers.SelectedRows(0).Index ' Pobierz indeks zaznaczonego wiersza 
                ' The row's current Salt value is read from the hidden-formatted column and passed
                ' to UserEdit together with the edited fields.
                Dim rowSalt As String = CStr(DataGridViewUsers.Rows(RowIDX).Cells("Salt").Value)
                VELBENO_LibrarySQL.UserEdit(DataGridViewUsers, cbxRole.Text, txtUserName.Text, txtUserLogin.Text, txtUserPassword.Text, rowSalt, My.Settings.LibraryExcelSharedName)
            End If
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserEditConfirm_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserRemove_Click(sender As Object, e As EventArgs) Handles btnUserRemove.Click
        Log.InfoExtended("BEG")
        Try
            ' Removal acts on the grid as given, without a confirmation in this handler.
            VELBENO_LibrarySQL.UserRemove(DataGridViewUsers)
            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.[Error](ex, "Error in btnUserRemove_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Hides the Password and Salt columns behind asterisks of the same length. For example, a
    ''' 12-character value shows as 12 asterisks.
    ''' </summary>
    Private Sub DataGridViewUsers_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewUsers.CellFormatting
        Try
            ' Je≈õli kolumna to "Password" lub "Salt"
            If DataGridViewUsers.Columns(e.ColumnIndex).Name = "Password" OrElse DataGridViewUsers.Columns(e.ColumnIndex).Name = "Salt" Then
                If e.Value IsNot Nothing Then
                    Dim pwd As String = e.Value.ToString()
                    ' Only the displayed text changes; the cell's underlying value stays intact
                    ' for saving and for the Salt read in btnUserEditConfirm_Click.
                    e.Value = New String("*"c, pwd.Length) ' Zamie≈Ñ warto≈õƒá kom√≥rki na gwiazdki
                End If
            End If
        Catch ex As Exception
            Log.[Error](ex, "Error in DataGridViewUsers_CellFormatting event")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Removes the temporary Excel import file when the form closes.
    ''' </summary>
    Private Sub FrmLibraryExcel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' File.Exists returns False for Nothing or an empty path, so the delete only runs for
            ' an existing file.
            If IO.File.Exists(ImportFilePath) Then
                IO.File.Delete(ImportFilePath)
            End If
        Catch ex As Exception
            Log.[Error](ex, "Error deleting ImportFilePath EXCEL temp file")
        End Try

    End Sub


End Class
