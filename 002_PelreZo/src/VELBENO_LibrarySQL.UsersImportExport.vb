Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class VELBENO_LibrarySQL


#Region "USERS"
    ''' <summary>
    ''' Add a new user with a salted password hash to the users list
    ''' </summary>
    ''' <param name="dgv">Data Grid View with user data</param>
    ''' <param name="userRole">User role to add [ ADMIN / USER ]</param>
    ''' <param name="userName">User name</param>
    ''' <param name="userLogin">User login</param>
    ''' <param name="userPassword">User password</param>
    ''' <param name="AdminUser">Current user name</param>
    Public Shared Sub UserAdd(dgv As DataGridView,
                              userRole As String,
                              userName As String,
                              userLogin As String,
                              userPassword As String,
                              AdminUser As String)
        ' The new ID is one above the current highest, or 1 for an empty list. For example, IDs 1,
        ' 2 and 5 give 6. Removing the highest user lets its ID be given out again.
        Try
            ' Get the next available ID
            Dim maxID As Integer = If(UsersList.Any(), UsersList.Max(Function(u) u.ID) + 1, 1)
            ' Generate salt and hash of the password
            Dim salt As String = GenerateSalt(16)
            ' Only the salted hash is kept as Password. The salt is stored alongside it so the
            ' same hash can be rebuilt when the user is edited.
            Dim hashedPassword As String = HashPasswordWithSalt(userPassword, salt)
            ' Add the new user to UsersList
            Dim newUser As New UserData With {
                                                .ID = maxID,
                                                .Role = userRole,
                                                .Name = userName,
                                                .Login = userLogin,
                                                .Password = hashedPassword,
                                                .Salt = salt,
                                                .CreatedBy = AdminUser,
                                                .CreatedOn = Date.Now.ToString(DateFormat),
                                                .ModifiedBy = AdminUser,
                                                .ModifiedOn = Date.Now.ToString(DateFormat)
                            }
            ' Only the in-memory UsersList and the grid change; nothing is written to the library
            ' database here.
            UsersList.Add(newUser)
            ' Update DataGridView with new user list
            dgv.DataSource = UsersList
            dgv.Refresh()
            MsgBox(LibMsgUserAddSuccess, vbInformation, MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in UserAdd procedure")
            MsgBox(LibMsgUserAddError, vbExclamation, MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Edit the selected user and rehash the password if a new one is given
    ''' </summary>
    ''' <param name="dgv">Data Grid View with user data</param>
    ''' <param name="userRole">User role to add [ ADMIN / USER ]</param>
    ''' <param name="userName">User name</param>
    ''' <param name="userLogin">User login</param>
    ''' <param name="userPassword">User password</param>
    ''' <param name="userSalt">User salt</param>
    ''' <param name="AdminUser">Current user name</param>
    Public Shared Sub UserEdit(dgv As DataGridView,
                               userRole As String,
                               userName As String,
                               userLogin As String,
                               userPassword As String,
                               userSalt As String,
                               AdminUser As String)
        Try
            ' Check if any rows are selected
            If dgv.SelectedRows.Count > 0 Then
                ' The grid row index is used directly as the UsersList index. The grid must show
                ' UsersList in the same order, unsorted and unfiltered, or another user is
                ' changed.
                Dim selectedIndex As Integer = dgv.SelectedRows(0).Index

                ' Update data in UsersList based on selected row index
                UsersList(selectedIndex).Role = userRole
                UsersList(selectedIndex).Name = userName
                UsersList(selectedIndex).Login = userLogin
                UsersList(selectedIndex).ModifiedBy = AdminUser
                UsersList(selectedIndex).ModifiedOn = Date.Now.ToString(DateFormat)

                ' Update corresponding cells in DataGridView
                dgv.Rows(selectedIndex).Cells("Role").Value = UsersList(selectedIndex).Role
                dgv.Rows(selectedIndex).Cells("Name").Value = UsersList(selectedIndex).Name
                dgv.Rows(selectedIndex).Cells("Login").Value = UsersList(selectedIndex).Login
                dgv.Rows(selectedIndex).Cells("ModifiedBy").Value = UsersList(selectedIndex).ModifiedBy
                dgv.Rows(selectedIndex).Cells("ModifiedOn").Value = UsersList(selectedIndex).ModifiedOn

                ' Hash the password and update if provided
                If userPassword <> "" Then
                    ' userSalt must be the selected user's stored Salt, because the Salt field is
                    ' not changed here. An empty password keeps the existing hash.
                    Dim hashedPassword As String = HashPasswordWithSalt(userPassword, userSalt)
                    UsersList(selectedIndex).Password = hashedPassword
                    dgv.Rows(selectedIndex).Cells("Password").Value = UsersList(selectedIndex).Password
                End If

                ' Update DataGridView with the modified UsersList
                dgv.DataSource = UsersList
            End If

            dgv.Refresh()
            MsgBox(LibMsgUserEditSuccess, vbInformation, MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in UserEdit procedure")
            MsgBox(LibMsgUserEditError, vbExclamation, MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Remove the selected user from the users list
    ''' </summary>
    ''' <param name="dgv">Data Grid View with user data</param>
    Public Shared Sub UserRemove(dgv As DataGridView)
        Try
            If dgv.SelectedRows.Count > 0 Then
                ' Remove data from UsersList
                Dim selectedIndex As Integer = dgv.SelectedRows(0).Index
                ' The grid row index is used as the list index, so the grid order must match
                ' UsersList. Nothing here writes to the library database; only UsersList and the
                ' grid change, and SaveUserData deletes the users no longer in UsersList.
                UsersList.RemoveAt(selectedIndex)
                If dgv.DataSource Is Nothing Then
                    dgv.Rows.Remove(dgv.SelectedRows(0))
                Else
                    dgv.DataSource = Nothing
                    dgv.DataSource = UsersList
                End If
            Else
                MsgBox(LibMsgPleaseSelectItemsFirst, vbInformation, MsgBoxTITLE)
                Exit Sub
            End If
            dgv.Refresh()
            MsgBox(LibMsgUserRemoveSuccess, vbInformation, MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in UserRemove procedure")
            MsgBox(LibMsgUserRemoveError, vbExclamation, MsgBoxTITLE)
        End Try

    End Sub

#End Region

#Region "IMPORT/EXPORT"
    ''' <summary>
    ''' Create a new shared library file
    ''' </summary>
    ''' <param name="libPath">library path</param>
    ''' <param name="libName">library name</param>
    ''' <param name="admName">administrator name</param>
    ''' <param name="admLogin">administrator login</param>
    ''' <param name="admPass">administrator password</param>
    ''' <param name="appCheck">app name</param>
    Public Shared Sub CreateSharedLibrary(libPath As String,
                                          libName As String,
                                          admName As String,
                                          admLogin As String,
                                          admPass As String,
                                          appCheck As String)
        Try
            ' Check if the file already exists
            If File.Exists(libPath) Then
                MsgBox(LibMsgFileAlreadyExists, vbExclamation, MsgBoxTITLE)
                Exit Sub
            Else
                Try
                    ' The file's existence is checked again because it may have been created after
                    ' the path was picked. An existing file is never replaced.
                    CreateSharedLibraryFile(libPath, libName, admName, admLogin, admPass, appCheck)
                Catch ex As Exception
                    ' Failures in both Catch blocks are only logged, and no message is shown to
                    ' the user.
                    Log.Error(ex, "Error while creating a shared library - inner")
                End Try
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while creating a shared library - outer")
        End Try
    End Sub

    ''' <summary>
    ''' Get the path and a name for a shared library
    ''' </summary>
    ''' <param name="txtLibPath">Library path text box</param>
    ''' <param name="appCheck">App name</param>
    Public Shared Sub GetPathToLibrary(txtLibPath As TextBox, appCheck As String)
        Try
            Dim saveFileDialog As New SaveFileDialog()
            ' The comparison is case-sensitive, and any value other than exactly "EXCEL" gets the
            ' PowerPoint settings.
            If appCheck = "EXCEL" Then
                ' Set properties of SaveFileDialog
                saveFileDialog.Title = "Create a shared Excel library"
                saveFileDialog.Filter = "Excel library files (*.ExcelLibrary)|*.ExcelLibrary"
                saveFileDialog.DefaultExt = ".ExcelLibrary"
                saveFileDialog.FileName = "Shared.ExcelLibrary"
            Else
                ' Set properties of SaveFileDialog
                saveFileDialog.Title = "Create a shared PowerPoint library"
                saveFileDialog.Filter = "Excel library files (*.PowerPointLibrary)|*.PowerPointLibrary"
                saveFileDialog.DefaultExt = ".PowerPointLibrary"
                saveFileDialog.FileName = "Shared.PowerPointLibrary"
            End If

            ' Show SaveFileDialog and get SelectedPath
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                ' The text box is filled only when the folder is writable and the file does not
                ' exist yet. On every other path it keeps its previous text.
                Dim selectedFileName As String = saveFileDialog.FileName
                Dim selectedFile As String = Path.GetFileName(selectedFileName)

                ' Check if the selected folder is writable
                If IsFolderWritable(Path.GetDirectoryName(selectedFileName)) = True Then
                    ' Check if the file already exists
                    If File.Exists(selectedFileName) Then
                        MsgBox(LibMsgFileAlreadyExists, vbExclamation, MsgBoxTITLE)
                        Exit Sub
                    Else
                        Try
                            ' Display the selected path in txtLibPath textbox
                            txtLibPath.Text = selectedFileName
                        Catch ex As Exception

                        End Try
                    End If
                Else
                    MsgBox(LibMsgFolderNotWritable, vbExclamation, MsgBoxTITLE)
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in GetPathToLibrary procedure")
        End Try
    End Sub

    Private Shared Function IsFolderWritable(folderPath As String) As Boolean
        ' The probe file has a random name and is opened with DeleteOnClose, so it is removed when
        ' the Using ends. Any failure, including a missing folder, counts as not writable.
        Try
            ' Try to create a temporary file within the folder
            Using tempFile As FileStream = File.Create(System.IO.Path.Combine(folderPath, System.IO.Path.GetRandomFileName()), 1, FileOptions.DeleteOnClose)
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A procedure that reads data from a shared library and loads it into a list view available in the Templates view.
    ''' </summary>
    ''' <param name="listView">The ListView to which data is added.</param>
    ''' <param name="connection">Shared library connection</param>
    Public Shared Sub LoadDataIntoListView(listView As ListView, connection As SQLiteConnection)
        Try
            ' Dictionary containing mappings of column names from the database to display name in the list view
            Dim columnMappings As New Dictionary(Of String, String) From {
                    {"ItemID", "ID"},
                    {"ItemName", "Name"},
                    {"ItemType", "Type"},
                    {"ItemCreatedBy", "Created By"},
                    {"ItemCreatedOn", "Created On"},
                    {"ItemModifiedBy", "Modified By"},
                    {"ItemModifiedOn", "Modified On"},
                    {"ItemNote", "Note"},
                    {"ItemTags", "Tags"}
                }

            ' Clear source listView
            listView.Clear()
            ' Clear removes the columns as well as the items, so the headers are added again on
            ' each load.
            listView.View = View.Details

            ' Get the data from the table "Data"
            Dim query As String = "
                    SELECT ItemID, ItemName, ItemType, ItemCreatedBy, ItemCreatedOn, 
                            ItemModifiedBy, ItemModifiedOn, ItemNote, ItemTags 
                    FROM Data"
            Using command As SQLiteCommand = New SQLiteCommand(query, connection)
                Using reader As SQLiteDataReader = command.ExecuteReader()
                    ' Add columns to list view
                    For Each columnName In columnMappings.Keys
                        ' Headers follow the insertion order of columnMappings, and they must stay
                        ' in the same order as the SubItems added below.
                        listView.Columns.Add(columnMappings(columnName))
                    Next

                    ' Load data into the list view
                    While reader.Read()
                        ' A NULL column gives DBNull, whose ToString is an empty string, so empty
                        ' cells show as blank.
                        Dim item As New ListViewItem(reader("ItemID").ToString())
                        item.SubItems.Add(reader("ItemName").ToString())
                        item.SubItems.Add(reader("ItemType").ToString())
                        item.SubItems.Add(reader("ItemCreatedBy").ToString())
                        item.SubItems.Add(reader("ItemCreatedOn").ToString())
                        item.SubItems.Add(reader("ItemModifiedBy").ToString())
                        item.SubItems.Add(reader("ItemModifiedOn").ToString())
                        item.SubItems.Add(reader("ItemNote").ToString())
                        item.SubItems.Add(reader("ItemTags").ToString())
                        listView.Items.Add(item)
                    End While
                End Using
            End Using

            ' Automatically adjust the column width
            listView.Columns(0).Width = -2
            ' A width of -2 sizes a column to fit both its header and its contents. Only ID and
            ' Name are sized this way; the other columns keep the default width.
            listView.Columns(1).Width = -2

        Catch ex As Exception
            Log.Error(ex, "Error in LoadDataIntoListView procedure")
        End Try
    End Sub

    ''' <summary>
    ''' A procedure to export selected elements from the "Data" table to an external shared library file
    ''' </summary>
    ''' <param name="selectedIDs">A list of selected data IDs to export</param>
    ''' <param name="sourceConnection">A connection to a SQLite database that stores the exported data</param>
    Public Shared Sub ExportSelectedItems(selectedIDs As List(Of Integer), sourceConnection As SQLiteConnection, appCheck As String)
        Dim tempLibFile As String
        Dim selectedFileName As String
        Try
            ' Create a SaveFileDialog 
            Dim saveFileDialog As New SaveFileDialog()
            If appCheck = "EXCEL" Then
                ' Set properties of SaveFileDialog
                saveFileDialog.Title = LibMsgExportTitleExcel
                saveFileDialog.Filter = "Export Excel library items (*.excellibitems)|*.excellibitems"
                saveFileDialog.DefaultExt = ".excellibitems"
                saveFileDialog.FileName = "ExportedExcelItems.excellibitems"
            Else
                ' Set properties of SaveFileDialog
                saveFileDialog.Title = LibMsgExportTitlePowerPoint
                saveFileDialog.Filter = "Export PowerPoint library items (*.powerpointlibitems)|*.powerpointlibitems"
                saveFileDialog.DefaultExt = ".powerpointlibitems"
                saveFileDialog.FileName = "ExportedPowerPointItems.powerpointlibitems"
            End If

            ' Show the SaveFileDialog
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                selectedFileName = saveFileDialog.FileName
                Dim selectedFile As String = Path.GetFileName(selectedFileName)
                Dim selectedPath As String = Path.GetDirectoryName(selectedFileName)

                ' Check if the path variable contains an absolute or partial path
                If Not Path.IsPathRooted(selectedFileName) Then
                    MsgBox(LibMsgFileInvalidPath, vbExclamation, MsgBoxTITLE)
                    Exit Sub
                End If

                ' Check if the file name extension is in the list of allowed formats
                Dim allowedExtensions As String() = {"." & saveFileDialog.DefaultExt}
                ' The DefaultExt getter returns the extension without its leading dot, so "." is
                ' added back, giving ".excellibitems" or ".powerpointlibitems". The file name is
                ' lowercased, which makes the check case-insensitive.
                If Not allowedExtensions.Contains(Path.GetExtension(selectedFileName).ToLower()) Then
                    ' Wrong file extension, display message and exit
                    MsgBox(LibMsgFileWrongExtensionOther, vbExclamation, MsgBoxTITLE)
                    Exit Sub
                End If

                ' Check if the selected folder is writable
                If IsFolderWritable(selectedPath) Then
                    ' Check if the selected file name already exists
                    If File.Exists(selectedFileName) Then
                        MsgBox(LibMsgFileAlreadyExists, vbExclamation, MsgBoxTITLE)
                        Exit Sub
                    Else
                        ' Create a path for the temp library file
                        tempLibFile = Path.Combine(Path.GetTempPath(), "templibfile" & "." & saveFileDialog.DefaultExt)
                    End If
                Else
                    MsgBox(LibMsgFolderNotWritable, vbExclamation, MsgBoxTITLE)
                    Exit Sub
                End If
            Else
                ' Exit the procedure
                Exit Sub
            End If

            ' Delete an old temporary file and create a new database file
            If File.Exists(tempLibFile) Then
                ' The temp file name is fixed for each app, so a leftover from an earlier run is
                ' removed first. Two exports running at once would share the same file.
                File.Delete(tempLibFile)
            End If

            ' All work goes into this temporary database. The chosen file is written only by
            ' EncryptLibFile after every row is copied, so a failure on the way leaves no output
            ' file.
            SQLiteConnection.CreateFile(tempLibFile)

            ' Function to test connection
            Dim result As Boolean = LibraryConnector.isConnectionOK(False, tempLibFile, False, True, appCheck, True)
            ' If test connection is NG exit
            If result = False Then Exit Sub

            ' Create a new connection to the database
            Using newDbConnection As New SQLiteConnection(LibraryConnectionString)
                ' The connection is built from LibraryConnectionString rather than from
                ' tempLibFile. The tables below are created in whatever database that string names
                ' after the connection check.
                newDbConnection.Open()

                ' Create a table for the main data
                Dim createMainTableQuery As String = "
                CREATE TABLE Main (
                    dbType TEXT
                );

                CREATE TABLE Data (
                        ItemID INTEGER PRIMARY KEY AUTOINCREMENT,
                        ItemApp TEXT,
                        ItemFavorite INTEGER,
                        ItemName TEXT,
                        ItemType TEXT,
                        ItemFolderID INTEGER,
                        ItemSortOrder INTEGER,
                        ItemCreatedBy TEXT,
                        ItemCreatedOn TEXT,
                        ItemModifiedBy TEXT,
                        ItemModifiedOn TEXT,
                        ItemNote TEXT,
                        ItemTags TEXT,
                        ItemFileImage BLOB,
                        ItemFileName BLOB
                    );"

                Using createMainTableCmd As New SQLiteCommand(createMainTableQuery, newDbConnection)
                    createMainTableCmd.ExecuteNonQuery()
                End Using

                Dim insertMainQuery As String = "
                INSERT INTO Main (dbType) 
                VALUES (@type);
            "

                ' Insert data into Main based on library type
                Using createMainTableCmd As New SQLiteCommand(insertMainQuery, newDbConnection)
                    createMainTableCmd.Parameters.AddWithValue("@type", appCheck)
                    createMainTableCmd.ExecuteNonQuery()
                End Using

                ' The original ItemIDs are kept in the exported file. A repeated ID in selectedIDs
                ' hits the primary key and aborts the whole export through the Catch. IDs not
                ' found in the source are skipped silently.
                For Each selectedID In selectedIDs
                    ' Read data from the source database file
                    Using selectCommand As New SQLiteCommand("SELECT * FROM Data WHERE ItemID = @id", sourceConnection)
                        selectCommand.Parameters.AddWithValue("@id", selectedID)

                        Using reader As SQLiteDataReader = selectCommand.ExecuteReader()
                            While reader.Read()
                                ' Insert data into the new database file
                                Using insertCommand As New SQLiteCommand("
                                    INSERT INTO Data VALUES 
                                    (@id, @app, @fav, @name, @type, @fid, @sort, @createdby, @createdon, @modifiedby, @modifiedon, 
                                        @note, @tags, @fileimage, @filename)", newDbConnection)
                                    ' VALUES is positional, so the parameter order must match the
                                    ' column order of the CREATE TABLE Data statement above, 15
                                    ' columns in all.
                                    insertCommand.Parameters.AddWithValue("@id", reader("ItemID"))
                                    insertCommand.Parameters.AddWithValue("@app", reader("ItemApp"))
                                    insertCommand.Parameters.AddWithValue("@fav", reader("ItemFavorite"))
                                    insertCommand.Parameters.AddWithValue("@name", reader("ItemName"))
                                    insertCommand.Parameters.AddWithValue("@type", reader("ItemType"))
                                    insertCommand.Parameters.AddWithValue("@fid", reader("ItemFolderID"))
                                    insertCommand.Parameters.AddWithValue("@sort", reader("ItemSortOrder"))
                                    insertCommand.Parameters.AddWithValue("@createdby", reader("ItemCreatedBy"))
                                    insertCommand.Parameters.AddWithValue("@createdon", reader("ItemCreatedOn"))
                                    insertCommand.Parameters.AddWithValue("@modifiedby", reader("ItemModifiedBy"))
                                    insertCommand.Parameters.AddWithValue("@modifiedon", reader("ItemModifiedOn"))
                                    insertCommand.Parameters.AddWithValue("@note", reader("ItemNote"))
                                    insertCommand.Parameters.AddWithValue("@tags", reader("ItemTags"))
                                    insertCommand.Parameters.AddWithValue("@fileimage", reader("ItemFileImage"))
                                    insertCommand.Parameters.AddWithValue("@filename", reader("ItemFileName"))
                                    insertCommand.ExecuteNonQuery()
                                End Using
                            End While
                        End Using
                    End Using
                Next
            End Using

            ' Encrypt the temporary library file and save it under the selected name
            LibraryConnector.EncryptLibFile(selectedFileName, tempLibFile)

            MsgBox(LibMsgItemsExportedSuccessfully, vbInformation, MsgBoxTITLE)

        Catch ex As Exception
            ' Handle any exceptions
            Log.Error(ex, "Error in ExportSelectedItems procedure")
            MsgBox(LibMsgItemsExportedError, vbExclamation, MsgBoxTITLE)
        Finally
            ' Cleanup
            If File.Exists(tempLibFile) Then
                ' After an early Exit Sub, tempLibFile is still Nothing, and File.Exists returns
                ' False for it, so this cleanup does nothing. Finally still runs on every Exit Sub
                ' inside the Try.
                File.Delete(tempLibFile)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A procedure to import selected elements from the "Data" table from an external shared library file
    ''' </summary>
    ''' <param name="selectedIDs">A list of selected data IDs to import</param>
    ''' <param name="sourceConnection">A connection to the SQLite database that receives the imported data</param>
    Public Shared Sub ImportSelectedItems(selectedIDs As List(Of Integer), userName As String, importDbPath As String, sourceConnection As SQLiteConnection, appCheck As String)
        Try
            ' Function to test connection
            Dim result As Boolean = LibraryConnector.isConnectionOK(False, importDbPath, False, False, appCheck, True)
            ' If test connection is NG exit
            If result = False Then Exit Sub

            ' Create a new connection to the database
            Using destinationConnection As New SQLiteConnection(LibraryConnectionString)
                destinationConnection.Open()

                ' Find the current maximum SortOrder
                Dim maxFolderSortOrder As Integer
                Using command As New SQLiteCommand("SELECT IFNULL(MAX(FolderSortOrder), 0) FROM Folders", sourceConnection)
                    ' The new folder goes after all existing folders. For example, a highest
                    ' FolderSortOrder of 4 gives 5, and an empty Folders table (IFNULL gives 0)
                    ' gives 1.
                    maxFolderSortOrder = Convert.ToInt32(command.ExecuteScalar()) + 1
                End Using

                ' Find the current maximum Data.ItemID
                Dim maxDataItemID As Integer
                Using command As New SQLiteCommand("SELECT IFNULL(MAX(ItemID), 0) FROM Data", sourceConnection)
                    maxDataItemID = Convert.ToInt32(command.ExecuteScalar()) + 1
                End Using

                ' Add a new record to the "Folders" table
                Dim folderID As Long
                Using insertFolderCmd As New SQLiteCommand("
                        INSERT INTO Folders (
                            FolderName, FolderParentID, FolderSortOrder,
                            FolderCreatedBy, FolderCreatedOn,
                            FolderModifiedBy, FolderModifiedOn
                        ) VALUES (
                            @name, @parentID, @sortOrder,
                            @createdBy, @createdOn,
                            @modifiedBy, @modifiedOn
                        )", sourceConnection)

                    insertFolderCmd.Parameters.AddWithValue("@name", "Import")
                    ' An "Import" folder is added on every call, even when selectedIDs is empty or
                    ' none of the IDs exist in the file. It is always placed under FolderParentID
                    ' 1.
                    insertFolderCmd.Parameters.AddWithValue("@parentID", 1)
                    insertFolderCmd.Parameters.AddWithValue("@sortOrder", maxFolderSortOrder)
                    insertFolderCmd.Parameters.AddWithValue("@createdBy", userName)
                    insertFolderCmd.Parameters.AddWithValue("@createdOn", Date.Now.ToString(DateFormat))
                    insertFolderCmd.Parameters.AddWithValue("@modifiedBy", userName)
                    insertFolderCmd.Parameters.AddWithValue("@modifiedOn", Date.Now.ToString(DateFormat))

                    ' LastInsertRowId is read on the same connection right after this insert, so
                    ' it is this folder's ID. Another insert on sourceConnection in between would
                    ' change it.
                    insertFolderCmd.ExecuteNonQuery()

                    ' Retrieve the last inserted ID from the "Folders" table
                    folderID = sourceConnection.LastInsertRowId
                End Using

                ' Now copy the selected items from the "Data" table
                For Each selectedID In selectedIDs
                    maxDataItemID += 1
                    ' selectedIDs are ItemIDs in the import file, not in the library. The IDs are
                    ' not reused: each copied row gets a new ItemID from maxDataItemID, so rows
                    ' from the file can never collide with existing ones.
                    Using selectCommand As New SQLiteCommand("SELECT * FROM Data WHERE ItemID = @id", destinationConnection)
                        selectCommand.Parameters.AddWithValue("@id", selectedID)

                        Using reader As SQLiteDataReader = selectCommand.ExecuteReader()
                            While reader.Read()
                                ' Insert data into the source database file
                                Using insertCommand As New SQLiteCommand("
                                    INSERT INTO Data VALUES 
                                    (@id, @app, @fav, @name, @type, @fid, @sort, @createdby, @createdon, @modifiedby, @modifiedon, 
                                        @note, @tags, @fileimage, @filename)", sourceConnection)
                                    ' VALUES is positional, so the 15 parameters must follow the
                                    ' column order of the target Data table exactly. This applies
                                    ' to both ItemID and ItemFolderID.
                                    insertCommand.Parameters.AddWithValue("@id", maxDataItemID)
                                    insertCommand.Parameters.AddWithValue("@app", reader("ItemApp"))
                                    insertCommand.Parameters.AddWithValue("@fav", reader("ItemFavorite"))
                                    insertCommand.Parameters.AddWithValue("@name", reader("ItemName"))
                                    insertCommand.Parameters.AddWithValue("@type", reader("ItemType"))
                                    ' Every imported item is moved into the new "Import" folder.
                                    ' Its own ItemSortOrder is kept, so the items keep their
                                    ' relative order inside that folder.
                                    insertCommand.Parameters.AddWithValue("@fid", folderID)
                                    insertCommand.Parameters.AddWithValue("@sort", reader("ItemSortOrder"))
                                    insertCommand.Parameters.AddWithValue("@createdby", reader("ItemCreatedBy"))
                                    insertCommand.Parameters.AddWithValue("@createdon", reader("ItemCreatedOn"))
                                    insertCommand.Parameters.AddWithValue("@modifiedby", reader("ItemModifiedBy"))
                                    insertCommand.Parameters.AddWithValue("@modifiedon", reader("ItemModifiedOn"))
                                    insertCommand.Parameters.AddWithValue("@note", reader("ItemNote"))
                                    insertCommand.Parameters.AddWithValue("@tags", reader("ItemTags"))
                                    insertCommand.Parameters.AddWithValue("@fileimage", reader("ItemFileImage"))
                                    insertCommand.Parameters.AddWithValue("@filename", reader("ItemFileName"))
                                    insertCommand.ExecuteNonQuery()
                                End Using
                            End While
                        End Using
                    End Using
                Next
            End Using

            MsgBox(LibMsgItemsImportedSuccessfully, vbInformation, MsgBoxTITLE)

        Catch ex As Exception
            ' Handle any exceptions
            Log.Error(ex, "Error in ImportSelectedItems procedure")
            MsgBox(LibMsgItemsImportedError, vbExclamation, MsgBoxTITLE)
        End Try
    End Sub
#End Region

End Class
