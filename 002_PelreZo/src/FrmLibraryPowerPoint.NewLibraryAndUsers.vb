' Handles the part of the PowerPoint library form that creates a shared library, signs in
' administrators, lets them manage user accounts in a grid, restores tree expansion after a reload
' and removes a temporary import file on close. Each handler that touches the database follows the
' same order: LibraryConnector.isConnectionOK, then a new SQLiteConnection on
' LibraryConnectionString, then isLibraryOK, and only then loading or saving. The handlers share
' loginManager, UserRole, isSaving and the PowerPoint entries in My.Settings. User changes go
' through UserAdd, UserEdit and UserRemove on the grid, and only btnUserSave calls SaveUserData;
' Undo reloads the grid from the database.
Imports System.Data.SQLite
Imports System.IO
Imports ObroVik.MSO
Imports Microsoft.Office.Interop
Imports NLog
Imports PelreZo.VELBENO_Language
Imports PelreZo.VELBENO_LibrarySQL

Partial Public Class FrmLibraryPowerPoint
    Inherits Form


    ''' <summary>
    ''' Walks the tree recursively and expands a folder node if its ID was expanded before or is
    ''' absent from oldIDs, so new folders open too. Example: expandedIDs {A}, oldIDs {A, B}: A
    ''' expands, B stays collapsed, and a new folder C expands. Nodes whose Tag is not a FolderNode
    ''' are not expanded, but their children are still visited.
    ''' </summary>
    Private Sub ExpandMatchingOrNewFolderNodes(node As TreeNode, expandedIDs As HashSet(Of String), oldIDs As HashSet(Of String))
        Try
            If TypeOf node.Tag Is FolderNode Then
                Dim fnode As FolderNode = CType(node.Tag, FolderNode)
                If expandedIDs.Contains(fnode.ID) OrElse Not oldIDs.Contains(fnode.ID) Then
                    node.Expand()
                End If
            End If

            ' Each child is handled by its own call with its own Try, so an error in one subtree
            ' is logged and the loop goes on with the next sibling.
            For Each subNode As TreeNode In node.Nodes
                ExpandMatchingOrNewFolderNodes(subNode, expandedIDs, oldIDs)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in ExpandMatchingOrNewFolderNodes event")
        End Try
    End Sub

    Private Sub BtnSetCustomLibrary_Click(sender As Object, e As EventArgs) Handles BtnSetCustomLibrary.Click
        Log.InfoExtended("BEG")

        Try
            HideAllPanels()
            ' The new-library panel fills the form after HideAllPanels, so it is the only panel on
            ' show.
            PanelNewLib.Dock = DockStyle.Fill
            PanelNewLib.Visible = True
            PanelNewLib.BringToFront()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnSetCustomLibrary_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnNewLibLocation_Click(sender As Object, e As EventArgs) Handles btnNewLibLocation.Click
        Log.InfoExtended("BEG")

        Try
            ' Passes the location text box and the library type to GetPathToLibrary.
            GetPathToLibrary(txtNewLibLocation, "POWERPOINT")
        Catch ex As Exception
            Log.Error(ex, "Error in btnNewLibLocation_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnNewLibCreate_Click(sender As Object, e As EventArgs) Handles btnNewLibCreate.Click
        Log.InfoExtended("BEG")

        Cursor.Current = Cursors.WaitCursor

        Try
            ' Every field is required; a blank or whitespace-only value stops the handler, and
            ' Finally still restores the cursor.
            If txtNewLibLocation.Text.Trim = "" Or txtNewLibName.Text.Trim = "" Or txtNewLibUserName.Text.Trim = "" Or txtNewLibUserLogin.Text.Trim = "" Or txtNewLibUserPassword.Text.Trim = "" Then
                MsgBox(LibMsgNewLibCreateSomeFieldsEmpty, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                Exit Try
            End If

            ' The library is created from the untrimmed text box values, the same ones used for
            ' the login below.
            CreateSharedLibrary(txtNewLibLocation.Text, txtNewLibName.Text, txtNewLibUserName.Text, txtNewLibUserLogin.Text, txtNewLibUserPassword.Text, "POWERPOINT")

            Dim login As String = txtNewLibUserLogin.Text
            Dim password As String = txtNewLibUserPassword.Text

            ' sharedDBPath is set before the LoginManager is built on it, so the new user is
            ' checked against the newly created library.
            sharedDBPath = txtNewLibLocation.Text

            loginManager = New LoginManager(sharedDBPath, "POWERPOINT")

            ' If validation fails, no settings are changed and no message is shown.
            If loginManager.ValidateCredentials(login, password) Then
                UserRole = loginManager.CurrentUserRole

                Cursor.Current = Cursors.WaitCursor

                My.Settings.LibraryPowerPointSharedPath = txtNewLibLocation.Text
                ' Login and password are kept in the settings only in the form returned by
                ' loginManager.EncryptString.
                My.Settings.LibraryPowerPointSharedLogin = loginManager.EncryptString(login)
                My.Settings.LibraryPowerPointSharedPassword = loginManager.EncryptString(password)
                My.Settings.LibraryPowerPointSharedName = txtNewLibUserName.Text
                ' Settings are saved before the connection checks, so they remain even if one of
                ' those checks ends the handler.
                My.Settings.Save()

                ApplyUserPermissions(False)

                If Not LibraryConnector.isConnectionOK(False, My.Settings.LibraryPowerPointSharedPath, True, False, "POWERPOINT", False) Then
                    Exit Try
                End If

                Using Connection As New SQLiteConnection(LibraryConnectionString)

                    Connection.Open()

                    If Not LibraryConnector.isLibraryOK(Connection, "POWERPOINT") Then
                        Exit Try
                    End If

                    ' The shared tree loses its child nodes only here, right before it is reloaded.
                    For Each node In TreeViewMenuShared.Nodes
                        node.Nodes.Clear()
                    Next

                    ' LoadTreeView refills the shared tree over the same open connection that
                    ' passed isLibraryOK.
                    LoadTreeView(TreeViewMenuShared, Connection)

                End Using

                HideAllPanels()

                PanelSetLibrary.Visible = False

                MsgBox(LibMsgSharedLibraryCreatedLoginSuccessfull, MsgBoxStyle.Information, MsgBoxTITLE)

            End If

        Catch ex As Exception
            Log.Error(ex, "Error in btnNewLibCreate_Click event")

            ' Any exception from creation, login or loading reaches this message, whatever step
            ' failed.
            MsgBox(LibMsgSharedLibraryCreatedLoginError, MsgBoxStyle.Information, MsgBoxTITLE)
        Finally
            ' Runs on every path, including each Exit Try, so the wait cursor never stays on.
            Cursor.Current = Cursors.Default
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUsers_Click(sender As Object, e As EventArgs) Handles btnUsers.Click
        Log.InfoExtended("BEG")

        Try
            ' All user-related panels are hidden first; if no shared path is stored, the handler
            ' ends with none of them shown.
            PanelSearch.Visible = False
            PanelItemEdit.Visible = False
            PanelTooltip.Visible = False
            PanelLogin.Visible = False
            PanelAdminYES.Visible = False
            PanelAdminNO.Visible = False

            If My.Settings.LibraryPowerPointSharedPath <> "" Then
                ' Only the ADMIN role gets the user grid loaded; any other role, including an
                ' empty one, gets the no-admin panel.
                If UserRole = "ADMIN" Then

                    If Not LibraryConnector.isConnectionOK(False, My.Settings.LibraryPowerPointSharedPath, True, False, "POWERPOINT", False) Then
                        Exit Try
                    End If

                    Using Connection As New SQLiteConnection(LibraryConnectionString)

                        Connection.Open()

                        If Not LibraryConnector.isLibraryOK(Connection, "POWERPOINT") Then
                            Exit Try
                        End If

                        LoadUserData(DataGridViewUsers, Connection)

                    End Using

                    PanelAdminYES.Visible = True
                    PanelAdminYES.Dock = DockStyle.Fill
                    PanelAdminYES.BringToFront()

                    ' The add/edit panel stays hidden until Add or Edit is pressed.
                    PanelUserModifications.Visible = False
                Else
                    PanelAdminNO.Visible = True
                    PanelAdminNO.Dock = DockStyle.Fill
                    PanelAdminNO.BringToFront()
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in btnUsers_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnAdminLogin_Click(sender As Object, e As EventArgs) Handles btnAdminLogin.Click
        Log.InfoExtended("BEG")

        Cursor.Current = Cursors.WaitCursor

        Try
            ' The login is trimmed, but the password is used exactly as typed.
            Dim login As String = txtAdminLogin.Text.Trim
            Dim password As String = txtAdminPassword.Text

            If My.Settings.LibraryPowerPointSharedPath = "" Then
                Exit Try
            End If

            loginManager = New LoginManager(My.Settings.LibraryPowerPointSharedPath, "POWERPOINT")

            ' Valid credentials for a non-admin user are treated like wrong credentials: fields
            ' are cleared and nothing is saved.
            If loginManager.ValidateCredentials(login, password) AndAlso loginManager.CurrentUserRole = "ADMIN" Then
                UserRole = loginManager.CurrentUserRole

                ' The stored path is replaced by the path the LoginManager reports, not kept as
                ' typed.
                My.Settings.LibraryPowerPointSharedPath = loginManager.newDBFilePath
                My.Settings.LibraryPowerPointSharedLogin = loginManager.EncryptString(login)
                My.Settings.LibraryPowerPointSharedPassword = loginManager.EncryptString(password)
                My.Settings.LibraryPowerPointSharedName = loginManager.CurrentUserName
                ' Settings are saved only for administrators.
                My.Settings.Save()

                ApplyUserPermissions(False)

                If Not LibraryConnector.isConnectionOK(False, My.Settings.LibraryPowerPointSharedPath, True, False, "POWERPOINT", False) Then
                    Exit Try
                End If

                Using Connection As New SQLiteConnection(LibraryConnectionString)

                    Connection.Open()

                    If Not LibraryConnector.isLibraryOK(Connection, "POWERPOINT") Then
                        Exit Try
                    End If

                    LoadUserData(DataGridViewUsers, Connection)

                End Using

                If UserRole = "ADMIN" Then
                    PanelAdminNO.Visible = False
                    PanelAdminYES.Visible = True
                    PanelAdminYES.Dock = DockStyle.Fill
                    PanelAdminYES.BringToFront()

                    PanelUserModifications.Visible = False

                    MsgBox(LibMsgLoginSuccessfull, MsgBoxStyle.Information, MsgBoxTITLE)
                Else
                    txtAdminLogin.Clear()
                    txtAdminPassword.Clear()

                    MsgBox(LibMsgLoginWrongCredentials, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                End If
            Else
                txtAdminLogin.Clear()
                txtAdminPassword.Clear()

                MsgBox(LibMsgLoginWrongCredentials, MsgBoxStyle.Exclamation, MsgBoxTITLE)
            End If
        Catch ex As Exception
            MsgBox(LibMsgLoginError, MsgBoxStyle.Exclamation, MsgBoxTITLE)

            Log.Error(ex, "Error in btnAdminLogin_Click event")
        End Try

        ' Placed after the Try block rather than in Finally; the Catch takes every exception, so
        ' this line is still reached on each path.
        Cursor.Current = Cursors.Default

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserSave_Click(sender As Object, e As EventArgs) Handles btnUserSave.Click
        Log.InfoExtended("BEG")

        Try
            ' While this flag is set, SelectionChanged ignores the selection changes caused by
            ' reloading the grid.
            isSaving = True

            If Not LibraryConnector.isConnectionOK(False, My.Settings.LibraryPowerPointSharedPath, False, False, "POWERPOINT", False) Then
                Exit Try
            End If

            Using Connection As New SQLiteConnection(LibraryConnectionString)

                Connection.Open()

                If Not LibraryConnector.isLibraryOK(Connection, "POWERPOINT") Then
                    Exit Try
                End If

                ' Saving, writing the database signature and reloading all use one open
                ' connection, in that order, so the grid ends up showing what was just stored.
                SaveUserData(Connection)

                LibraryConnector.SaveDatabaseSignature(Connection)

                LoadUserData(DataGridViewUsers, Connection)
            End Using

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserSave_Click event")
        Finally
            ' Cleared in Finally so a failed or aborted save does not leave SelectionChanged
            ' switched off.
            isSaving = False
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserUndo_Click(sender As Object, e As EventArgs) Handles btnUserUndo.Click
        Log.InfoExtended("BEG")

        Try
            If Not LibraryConnector.isConnectionOK(False, My.Settings.LibraryPowerPointSharedPath, True, False, "POWERPOINT", False) Then
                Exit Try
            End If

            Using Connection As New SQLiteConnection(LibraryConnectionString)

                Connection.Open()

                If Not LibraryConnector.isLibraryOK(Connection, "POWERPOINT") Then
                    Exit Try
                End If

                ' Reloading from the database drops every unsaved add, edit or removal in the
                ' grid.
                LoadUserData(DataGridViewUsers, Connection)
            End Using

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserUndo_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub DataGridViewUsers_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridViewUsers.SelectionChanged
        Try
            ' Fields follow the selected row only in edit mode (edit confirm button visible), not
            ' during a save, and only when a row is selected; in add mode typed values are not
            ' overwritten.
            If btnUserEditConfirm.Visible = True And isSaving = False And DataGridViewUsers.SelectedRows.Count > 0 Then
                ' Clearing the index and text first makes SelectedText set the whole role text
                ' instead of inserting into the previous value.
                cbxRole.SelectedIndex = -1

                cbxRole.Text = ""
                cbxRole.SelectedText = DataGridViewUsers.SelectedRows(0).Cells("Role").Value.ToString

                txtUserName.Text = DataGridViewUsers.SelectedRows(0).Cells("Name").Value.ToString

                txtUserLogin.Text = DataGridViewUsers.SelectedRows(0).Cells("Login").Value.ToString

                ' The password box is always emptied; the stored hash is never shown for editing.
                txtUserPassword.Clear()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in DataGridViewUsers_SelectionChanged event")
        End Try
    End Sub

    Private Sub btnUserAdd_Click(sender As Object, e As EventArgs) Handles btnUserAdd.Click
        Log.InfoExtended("BEG")

        Try
            PanelUserModifications.Visible = True

            ' Showing the add confirm button and hiding the edit one also switches off the
            ' SelectionChanged field filling.
            BtnUserAddConfirm.Visible = True
            btnUserEditConfirm.Visible = False

            lblUserEdit.Visible = False
            lblUserAdd.Location = New Point(12, 12)
            lblUserAdd.Visible = True

            ' Index 0 is the default role for a new user.
            cbxRole.SelectedIndex = 0
            txtUserName.Clear()
            txtUserLogin.Clear()
            txtUserPassword.Clear()

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserAdd_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserEdit_Click(sender As Object, e As EventArgs) Handles btnUserEdit.Click
        Log.InfoExtended("BEG")

        Try
            PanelUserModifications.Visible = True

            btnUserEditConfirm.Visible = True
            BtnUserAddConfirm.Visible = False

            lblUserAdd.Visible = False
            lblUserEdit.Location = New Point(12, 12)
            lblUserEdit.Visible = True

            cbxRole.SelectedIndex = -1
            cbxRole.Text = ""
            ' Needs a selected row; with none, SelectedRows(0) throws and the handler only logs
            ' it.
            cbxRole.SelectedText = DataGridViewUsers.SelectedRows(0).Cells("Role").Value.ToString

            txtUserName.Text = DataGridViewUsers.SelectedRows(0).Cells("Name").Value.ToString

            txtUserLogin.Text = DataGridViewUsers.SelectedRows(0).Cells("Login").Value.ToString

            txtUserPassword.Clear()

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserEdit_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub BtnUserAddConfirm_Click(sender As Object, e As EventArgs) Handles BtnUserAddConfirm.Click
        Log.InfoExtended("BEG")

        Try
            ' All four fields, password included, are required to add a user.
            If cbxRole.Text.Trim = "" Or txtUserName.Text.Trim = "" Or txtUserLogin.Text.Trim = "" Or txtUserPassword.Text.Trim = "" Then
                MsgBox(LibMsgNewLibCreateUserSomeFieldsEmpty, MsgBoxStyle.Exclamation, MsgBoxTITLE)
            Else
                ' The role is taken from SelectedItem, and the current user's name from the
                ' settings is passed along.
                UserAdd(DataGridViewUsers, CStr(cbxRole.SelectedItem), txtUserName.Text, txtUserLogin.Text, txtUserPassword.Text, My.Settings.LibraryPowerPointSharedName)

                ' Fields are reset after each add so the next user can be typed straight away.
                cbxRole.SelectedIndex = 0
                txtUserName.Clear()
                txtUserLogin.Clear()
                txtUserPassword.Clear()
            End If

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnUserAddConfirm_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserEditConfirm_Click(sender As Object, e As EventArgs) Handles btnUserEditConfirm.Click
        Log.InfoExtended("BEG")

        Try
            ' Unlike adding, the password may be left blank when editing.
            If cbxRole.Text.Trim = "" Or txtUserName.Text.Trim = "" Or txtUserLogin.Text.Trim = "" Then
                MsgBox(LibMsgNewLibEditUserSomeFieldsEmpty, MsgBoxStyle.Exclamation, MsgBoxTITLE)
            Else
                Dim selectedIndex = DataGridViewUsers.SelectedRows(0).Index
                ' The salt comes from the selected row's Salt cell and is handed to UserEdit with
                ' the new values.
                Dim salt As String = DataGridViewUsers.Rows.Item(selectedIndex).Cells("Salt").Value

                UserEdit(DataGridViewUsers, cbxRole.Text, txtUserName.Text, txtUserLogin.Text, txtUserPassword.Text, salt, My.Settings.LibraryPowerPointSharedName)
            End If

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserEditConfirm_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub btnUserRemove_Click(sender As Object, e As EventArgs) Handles btnUserRemove.Click
        Log.InfoExtended("BEG")

        Try
            ' UserRemove works on the grid; the change reaches the database only through Save.
            UserRemove(DataGridViewUsers)

            DataGridViewUsers.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in btnUserRemove_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub DataGridViewUsers_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewUsers.CellFormatting
        Try
            ' Only the display value is changed; the cell keeps its real Password or Salt value.
            ' Example: an 8-character value is shown as "********".
            If DataGridViewUsers.Columns(e.ColumnIndex).Name = "Password" OrElse DataGridViewUsers.Columns(e.ColumnIndex).Name = "Salt" Then
                ' A Nothing value is left unformatted; a DBNull value turns into an empty string.
                If e.Value IsNot Nothing Then
                    Dim stringValue As String = e.Value.ToString()
                    e.Value = New String("*"c, stringValue.Length)
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in DataGridViewUsers_CellFormatting event")
        End Try
    End Sub

    Private Sub FrmLibraryPowerPoint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The temporary import file is deleted when the form closes; a failure is only logged
            ' and does not stop the close.
            If File.Exists(ImportFilePath) Then
                File.Delete(ImportFilePath)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error deleting ImportFilePath PPT temp file")
        End Try
    End Sub

End Class
