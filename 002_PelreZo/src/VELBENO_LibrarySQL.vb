' Keeps a library of folders and saved Excel-related items in a SQLite file and mirrors it in a
' WinForms TreeView, where each node's Tag holds the FolderNode or ItemNode record for its row.
' CreateSharedLibraryFile builds the four tables and seeds them with a Main row, an admin user and
' one top-level folder. LoadTreeView reads every Folders and Data row, and BuildTree nests them by
' parent id before UpdateNodeTextWithCountRecursive adds child counts. AddFolder, AddItemExcel and
' DeleteFolder change the database first and then change the tree to match. All methods share
' DateFormat and the DeleteDepth counter, and each uses the connection passed in by its caller.
Imports System.IO
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Windows.Forms
Imports NLog.LayoutRenderers

Partial Public Class VELBENO_LibrarySQL
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Timestamp pattern for the Users, Folders and Data rows. The Main row is stamped with the "s"
    ''' pattern instead, which puts a 'T' between the date and the time.
    ''' </summary>
    Private Shared DateFormat As String = "yyyy-MM-dd HH:mm:ss"
    Private Shared UsersList As New BindingList(Of UserData)
    ''' <summary>
    ''' Nesting level of the running DeleteFolder recursion. It is zero only in the outermost call,
    ''' so only that call shows the success message.
    ''' </summary>
    Private Shared DeleteDepth As Integer = 0

    ''' <summary>
    ''' Creates the schema and first rows of a new library, then calls
    ''' LibraryConnector.SaveDatabaseSignature. Any exception is logged and reported with a message
    ''' box instead of being passed to the caller.
    ''' </summary>
    Public Shared Sub CreateSharedLibraryFile(dbPath As String, dbName As String, adminName As String, adminLogin As String, adminPassword As String, appCheck As String)
        Try
            Dim mainPath As String = dbPath
            ' Stops quietly, with no message, when the connector check fails. The connection
            ' opened below uses VELBENO_Language.LibraryConnectionString, not dbPath.
            If LibraryConnector.isConnectionOK(False, mainPath, False, True, appCheck, False) = False Then Exit Sub

            Using con As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                con.Open()

                ' LoadTreeView reads these columns by position, so their order here must match the
                ' indexes used by its readers.
                Dim createStruct As String = "
                CREATE TABLE Main (
                    dbName TEXT,
                    dbType TEXT,
                    dbSig TEXT,
                    dbCreatedBy TEXT,
                    dbCreatedOn TEXT,
                    dbModifiedBy TEXT,
                    dbModifiedOn TEXT
                );

                CREATE TABLE Users (
                    UserID INTEGER PRIMARY KEY AUTOINCREMENT,
                    UserRole TEXT,
                    UserName TEXT,
                    UserLogin TEXT,
                    UserPassword TEXT,
                    UserSalt TEXT,
                    UserCreatedBy TEXT,
                    UserCreatedOn TEXT,
                    UserModifiedBy TEXT,
                    UserModifiedOn TEXT
                );

                CREATE TABLE Folders (
                    FolderID INTEGER PRIMARY KEY AUTOINCREMENT,
                    FolderName TEXT,
                    FolderParentID INTEGER,
                    FolderSortOrder INTEGER,
                    FolderCreatedBy TEXT,
                    FolderCreatedOn TEXT,
                    FolderModifiedBy TEXT,
                    FolderModifiedOn TEXT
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
                );
            "

                ' One command runs all four CREATE TABLE statements. If a table of the same name
                ' already exists, the batch fails and the catch reports an error.
                Using cmdStruct As New SQLiteCommand(createStruct, con)
                    cmdStruct.ExecuteNonQuery()
                End Using

                ' dbSig is left out of this insert and stays NULL here. The dbType column holds
                ' the appCheck value.
                Dim InsertScript As String =
                "
                INSERT INTO Main (dbName, dbType, dbCreatedBy, dbCreatedOn, dbModifiedBy, dbModifiedOn) 
                VALUES (@name, @type, @createdBy, @createdOn, @modifiedBy, @modifiedOn);
            "
                Using cmdInsert As New SQLiteCommand(InsertScript, con)
                    cmdInsert.Parameters.AddWithValue("@name", dbName)
                    cmdInsert.Parameters.AddWithValue("@type", appCheck)
                    cmdInsert.Parameters.AddWithValue("@createdBy", adminName)
                    cmdInsert.Parameters.AddWithValue("@createdOn", Date.Now.ToString("s"))
                    cmdInsert.Parameters.AddWithValue("@modifiedBy", adminName)
                    cmdInsert.Parameters.AddWithValue("@modifiedOn", Date.Now.ToString("s"))
                    cmdInsert.ExecuteNonQuery()
                End Using

                ' AddUser catches and logs its own errors, so a failed admin insert does not stop
                ' creation, and the success message still appears.
                Call AddUser(con, "ADMIN", adminName, adminLogin, adminPassword)

                Dim InsertFolder As String =
                "
                INSERT INTO Folders (FolderName, FolderParentID, FolderSortOrder, FolderCreatedBy, FolderCreatedOn, FolderModifiedBy, FolderModifiedOn) 
                VALUES (@name, @parent, @sort, @createdBy, @createdOn, @modifiedBy, @modifiedOn);
            "
                ' Creates a single root folder named after the library. Its parent id of 0 makes
                ' BuildTree place it at the top level.
                Dim defaultFolders = {
                    New With {.Name = dbName, .Parent = 0, .Sort = 1}
                }

                For Each f In defaultFolders
                    Using cmd As New SQLiteCommand(InsertFolder, con)
                        cmd.Parameters.AddWithValue("@name", f.Name)
                        ' Both branches bind the same value whenever Parent is 0, as it is for the
                        ' only entry here.
                        If f.Parent <> 0 Then
                            cmd.Parameters.AddWithValue("@parent", f.Parent)
                        Else
                            cmd.Parameters.AddWithValue("@parent", 0)
                        End If
                        cmd.Parameters.AddWithValue("@sort", f.Sort)
                        cmd.Parameters.AddWithValue("@createdBy", adminName)
                        cmd.Parameters.AddWithValue("@createdOn", Date.Now.ToString(DateFormat))
                        cmd.Parameters.AddWithValue("@modifiedBy", adminName)
                        cmd.Parameters.AddWithValue("@modifiedOn", Date.Now.ToString(DateFormat))
                        cmd.ExecuteNonQuery()
                    End Using
                Next

                ' Called last, after the tables and first rows exist and while the connection is
                ' still open.
                Call LibraryConnector.SaveDatabaseSignature(con)

            End Using

            MsgBox(VELBENO_Language.LibMsgSharedLibraryCreatedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception
            Log.Error(ex, "Error in CreateSharedLibraryFile procedure")
            MsgBox(VELBENO_Language.LibMsgSharedLibraryCreatedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Stores a new salt and the salted hash instead of the password itself. The created-by and
    ''' modified-by fields are filled with the user's own name. Errors are logged and not rethrown,
    ''' so callers cannot tell whether the row was written.
    ''' </summary>
    Public Shared Sub AddUser(connection As SQLiteConnection, role As String, username As String, login As String, password As String)
        Try
            ' A new salt is made for each user, so two users with the same password get different
            ' stored hashes.
            Dim newSalt As String = GenerateSalt(16)
            Dim newHash As String = HashPasswordWithSalt(password, newSalt)

            Dim userScript As String = "INSERT INTO Users (UserRole, UserName, UserLogin, UserPassword, UserSalt, UserCreatedBy, UserCreatedOn, UserModifiedBy, UserModifiedOn) VALUES (@role, @name, @login, @pass, @salt, @createdBy, @createdOn, @modifiedBy, @modifiedOn);"
            Using cmdUser As New SQLiteCommand(userScript, connection)
                cmdUser.Parameters.AddWithValue("@role", role)
                cmdUser.Parameters.AddWithValue("@name", username)
                cmdUser.Parameters.AddWithValue("@login", login)
                cmdUser.Parameters.AddWithValue("@pass", newHash)
                cmdUser.Parameters.AddWithValue("@salt", newSalt)
                cmdUser.Parameters.AddWithValue("@createdBy", username)
                cmdUser.Parameters.AddWithValue("@createdOn", Date.Now.ToString(DateFormat))
                cmdUser.Parameters.AddWithValue("@modifiedBy", username)
                cmdUser.Parameters.AddWithValue("@modifiedOn", Date.Now.ToString(DateFormat))
                cmdUser.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in AddUser procedure")
        End Try
    End Sub
    ''' <summary>
    ''' Fills length bytes from a cryptographic random generator and returns them as Base64. For a
    ''' length of 16, 16 bytes encode to 24 characters, ending in "==". Returns Nothing if an error
    ''' is logged.
    ''' </summary>
    Private Shared Function GenerateSalt(length As Integer) As String
        Try
            Dim saltBytes(length - 1) As Byte
            Using rng As New Security.Cryptography.RNGCryptoServiceProvider()
                rng.GetBytes(saltBytes)
            End Using
            Return Convert.ToBase64String(saltBytes)
        Catch ex As Exception
            Log.Error(ex, "Error in GenerateSalt function")
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Hashes the UTF-8 bytes of the password followed directly by the salt text with SHA-256. The
    ''' 32-byte digest becomes 64 lowercase hex characters: BitConverter gives pairs like "AB-CD",
    ''' the dashes are removed and the text is lowercased. Checking a login needs the same order and
    ''' encoding.
    ''' </summary>
    Private Shared Function HashPasswordWithSalt(password As String, salt As String) As String
        Try
            Dim combined As Byte() = System.Text.Encoding.UTF8.GetBytes(password & salt)

            Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
                Return BitConverter.ToString(sha.ComputeHash(combined)).Replace("-", "").ToLower()
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in HashPasswordWithSalt function")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the whole tree from the database. It clears the existing nodes, loads every row
    ''' into lists, and then lets BuildTree do the nesting in memory. If a read fails, the error is
    ''' logged and the tree is left empty.
    ''' </summary>
    Public Shared Sub LoadTreeView(TV As TreeView, connection As SQLiteConnection)
        Try
            TV.Nodes.Clear()
            Dim folders As New List(Of FolderNode)
            Dim items As New List(Of ItemNode)

            ' Load folders
            Using cmd As New SQLiteCommand("SELECT * FROM Folders ORDER BY FolderParentID, FolderSortOrder", connection)
                ' Fields are read by column index. Each text column must hold a non-null value,
                ' because GetString raises an exception on NULL.
                Using rd As SQLiteDataReader = cmd.ExecuteReader
                    While rd.Read
                        folders.Add(New FolderNode With {
                    .ID = rd.GetInt32(0),
                    .Name = rd.GetString(1),
                    .ParentID = rd.GetInt32(2),
                    .SortOrder = rd.GetInt32(3),
                    .CreatedBy = rd.GetString(4),
                    .CreatedOn = rd.GetString(5),
                    .ModifiedBy = rd.GetString(6),
                    .ModifiedOn = rd.GetString(7)
                })
                    End While
                End Using
            End Using

            ' Load items
            Using cmd As New SQLiteCommand("SELECT * FROM Data ORDER BY ItemFolderID, ItemSortOrder", connection)
                ' The two BLOB columns are read with GetValue, so NULL arrives as DBNull instead
                ' of raising an exception. Note and Tags still go through GetString, so they must
                ' not be NULL.
                Using rd As SQLiteDataReader = cmd.ExecuteReader
                    While rd.Read
                        items.Add(New ItemNode With {
                    .ID = rd.GetInt32(0),
                    .App = rd.GetString(1),
                    .Favorite = rd.GetInt32(2),
                    .Name = rd.GetString(3),
                    .Type = rd.GetString(4),
                    .FolderID = rd.GetInt32(5),
                    .SortOrder = rd.GetInt32(6),
                    .CreatedBy = rd.GetString(7),
                    .CreatedOn = rd.GetString(8),
                    .ModifiedBy = rd.GetString(9),
                    .ModifiedOn = rd.GetString(10),
                    .Note = rd.GetString(11),
                    .Tags = rd.GetString(12),
                    .FileImage = rd.GetValue(13),
                    .FileName = rd.GetValue(14)
                })
                    End While
                End Using
            End Using

            ' Build the tree
            BuildTree(TV.Nodes, folders, items, 0)
            ' Runs after the whole tree exists, because each folder's count is taken from the
            ' nodes already attached to it.
            UpdateNodeTextWithCountRecursive(TV.Nodes)
        Catch ex As Exception
            Log.Error(ex, "Error LoadTreeView procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Puts a dragged node back at its original parent and index.
    ''' </summary>
    Public Shared Sub RestoreDraggedNode(node As TreeNode, originalParent As TreeNode, originalIndex As Integer, treeView As TreeView)
        ' The node is detached first so that it is not in two collections at once. originalIndex
        ' must fit the collection after removal; Insert throws if it is larger than the count.
        node.Remove()
        If originalParent Is Nothing Then
            treeView.Nodes.Insert(originalIndex, node)
        Else
            originalParent.Nodes.Insert(originalIndex, node)
        End If
    End Sub

    ''' <summary>
    ''' Adds the folders whose ParentID equals parentId, each followed by its own subtree, and then
    ''' the items whose FolderID equals parentId. Folders therefore always come before items at each
    ''' level. With parentId 0 this builds the top level, and both groups are ordered by SortOrder.
    ''' </summary>
    Public Shared Sub BuildTree(parentCollection As TreeNodeCollection, folders As List(Of FolderNode), items As List(Of ItemNode), parentId As Integer)
        Try
            For Each folder In folders.Where(Function(f) f.ParentID = parentId).OrderBy(Function(f) f.SortOrder)
                Dim node As New TreeNode(folder.Name)
                node.Tag = folder
                parentCollection.Add(node)
                ' Folder icon 0 is only a starting value; UpdateNodeTextWithCountRecursive later
                ' switches expanded folders with children to 1.
                node.ImageIndex = 0
                ' Recursive enter
                BuildTree(node.Nodes, folders, items, folder.ID)
            Next

            For Each item In items.Where(Function(i) i.FolderID = parentId).OrderBy(Function(i) i.SortOrder)
                Dim node As New TreeNode(item.Name)
                node.Tag = item
                parentCollection.Add(node)

                ' Maps item types to icons; both IMAGE and IMAGE_FILE use 5. Any other type keeps
                ' the TreeView's default image. AddItemExcel repeats this mapping for nodes it
                ' adds.
                Select Case item.Type
                    Case "WORKBOOK"
                        node.ImageIndex = 2
                    Case "RANGE"
                        node.ImageIndex = 3
                    Case "SHAPE"
                        node.ImageIndex = 4
                    Case "IMAGE"
                        node.ImageIndex = 5
                    Case "IMAGE_FILE"
                        node.ImageIndex = 5
                End Select
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in BuildTree procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every level of the tree. The count shown for a folder is its direct children, folders
    ''' and items together, not everything beneath it.
    ''' </summary>
    Public Shared Sub UpdateNodeTextWithCountRecursive(nodes As TreeNodeCollection)
        Try
            For Each node As TreeNode In nodes
                If node IsNot Nothing AndAlso TypeOf node.Tag Is FolderNode Then

                    ' The text is rebuilt from the folder's stored name, so repeated calls do not
                    ' stack suffixes. A folder named "Reports (old)" with 2 children shows as
                    ' "Reports (old) (2)".
                    Dim baseName As String = CType(node.Tag, FolderNode).Name
                    node.Text = $"{baseName} ({node.Nodes.Count})"
                    'ImageIndex
                    If node.Nodes.Count = 0 Then
                        node.ImageIndex = 0
                        node.SelectedImageIndex = 0
                    ElseIf node.Nodes.Count > 0 And node.IsExpanded Then
                        node.ImageIndex = 1
                        node.SelectedImageIndex = 1
                    End If
                End If

                ' Children are visited whether or not this node is a folder, so the counts reach
                ' every depth.
                If node.Nodes.Count > 0 Then
                    UpdateNodeTextWithCountRecursive(node.Nodes)
                End If
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in UpdateNodeTextWithCountRecursive procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the folder row and then adds a matching node under currentNode. The node is not
    ''' rebuilt from the database. The node text is the bare name, without the count suffix that
    ''' UpdateNodeTextWithCountRecursive adds.
    ''' </summary>
    Public Shared Sub AddFolder(currentNode As TreeNode, modifiedBy As String, parentFolderId As Integer, folderName As String, TV As TreeView, connection As SQLiteConnection)
        Try
            Dim timeNow As String = Date.Now.ToString(DateFormat)

            Dim sortOrder As Integer
            ' Places the folder after its siblings. With sibling sort orders 1, 2 and 5 the new
            ' value is 6, and with no siblings IFNULL gives 0 + 1 = 1.
            Using cmdSort As New SQLiteCommand("SELECT IFNULL(MAX(FolderSortOrder), 0) + 1 FROM Folders WHERE FolderParentID = @ParentId", connection)
                cmdSort.Parameters.AddWithValue("@ParentId", parentFolderId)
                sortOrder = CInt(cmdSort.ExecuteScalar())
            End Using

            ' Insert folder
            Dim newId As Integer
            ' The trailing SELECT runs in the same command on the same connection, so
            ' ExecuteScalar returns the FolderID just assigned.
            Using cmdInsert As New SQLiteCommand("INSERT INTO Folders (FolderName, FolderParentID, FolderSortOrder, FolderCreatedBy, FolderCreatedOn, FolderModifiedBy,FolderModifiedOn)
                                            VALUES (@Name, @ParentId, @SortOrder, @CreatedBy, @CreatedOn, @ModifiedBy, @ModifiedOn);
                                            SELECT last_insert_rowid();", connection)
                cmdInsert.Parameters.AddWithValue("@Name", folderName)
                cmdInsert.Parameters.AddWithValue("@ParentId", parentFolderId)
                cmdInsert.Parameters.AddWithValue("@SortOrder", sortOrder)
                cmdInsert.Parameters.AddWithValue("@CreatedBy", modifiedBy)
                cmdInsert.Parameters.AddWithValue("@CreatedOn", timeNow)
                cmdInsert.Parameters.AddWithValue("@ModifiedBy", modifiedBy)
                cmdInsert.Parameters.AddWithValue("@ModifiedOn", timeNow)
                newId = CInt(cmdInsert.ExecuteScalar())
            End Using

            ' Create FolderNode object and connect to the tree
            Dim newFolder As New FolderNode With {
                .ID = newId,
                .Name = folderName,
                .ParentID = parentFolderId,
                .SortOrder = sortOrder,
                .CreatedBy = modifiedBy,
                .CreatedOn = timeNow,
                .ModifiedBy = modifiedBy,
                .ModifiedOn = timeNow
            }

            Dim folderTreeNode As New TreeNode(newFolder.Name) With {
                .Tag = newFolder,
                .ImageIndex = 0
            }

            ' Insertion maintaining the structure: folders first, then files
            Dim insertIndex = currentNode.Nodes.Count
            ' The new folder goes before the first non-folder child, so folders stay ahead of
            ' items. For children [folder, folder, item] the index is 2, and if every child is a
            ' folder it is appended at the end.
            For i = 0 To currentNode.Nodes.Count - 1
                If TypeOf currentNode.Nodes(i).Tag IsNot FolderNode Then
                    insertIndex = i
                    Exit For
                End If
            Next

            currentNode.Nodes.Insert(insertIndex, folderTreeNode)
            currentNode.Expand()
            TV.SelectedNode = folderTreeNode
            MsgBox(VELBENO_Language.LibMsgFolderAddedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in AddFolder procedure")
            MsgBox(VELBENO_Language.LibMsgFolderAddedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a node's whole subtree from the database and the tree, children first. A node with
    ''' no parent is a top-level node, and nothing is done for it, so the root folder cannot be
    ''' removed here.
    ''' </summary>
    Public Shared Sub DeleteFolder(node As TreeNode, TV As TreeView, connection As SQLiteConnection)
        Try
            If node.Parent IsNot Nothing Then
                ' First remove all child nodes
                DeleteDepth += 1
                ' The loop runs backwards because each recursive call removes its node from this
                ' collection. Going forwards would shift the later indexes and skip nodes.
                For i = node.Nodes.Count - 1 To 0 Step -1
                    ' Nested calls show no success message; only the outermost call reports
                    ' one for the whole delete.
                    DeleteFolder(node.Nodes(i), TV, connection) ' Recursion
                Next
                ' The counter comes back down before this node's own delete, so the outermost call
                ' sees 0 and shows the message once. A failing child reports and catches its own
                ' error, so the decrement still happens.
                DeleteDepth -= 1

                ' Removing the object from the database
                If TypeOf node.Tag Is FolderNode Then
                    Dim folder = CType(node.Tag, FolderNode)
                    Using cmd As New SQLiteCommand("DELETE FROM Folders WHERE FolderID = @Id", connection)
                        cmd.Parameters.AddWithValue("@Id", folder.ID)
                        cmd.ExecuteNonQuery()
                    End Using
                ElseIf TypeOf node.Tag Is ItemNode Then
                    Dim item = CType(node.Tag, ItemNode)
                    Using cmd As New SQLiteCommand("DELETE FROM Data WHERE ItemID = @Id", connection)
                        cmd.Parameters.AddWithValue("@Id", item.ID)
                        cmd.ExecuteNonQuery()
                    End Using
                End If

                ' Remove node from tree
                node.Remove()
                If DeleteDepth = 0 Then
                    MsgBox(VELBENO_Language.LibMsgFolderDeletedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in DeleteFolder procedure")
            MsgBox(VELBENO_Language.LibMsgFolderDeletedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a Data row with an empty note and tags and NULL blobs, then hands the new ItemID and
    ''' connection to the ExcelLibrary routine for the item type. Last, it adds a node under the
    ''' folder's tree node. For an item type not listed below, no routine is called and the row
    ''' stays as inserted.
    ''' </summary>
    Public Shared Sub AddItemExcel(app As String, modifiedBy As String, folderId As Integer, itemName As String, itemType As String, TV As TreeView, connection As SQLiteConnection, Optional importPath As String = "")
        Try
            Dim newId As Integer
            Dim sortOrder As Integer = 0
            Dim timeNow As String = Date.Now.ToString(DateFormat)

            ' Get sort order
            Using cmdSort As New SQLiteCommand("SELECT IFNULL(MAX(ItemSortOrder), 0) + 1 FROM Data WHERE ItemFolderID = @ParentFolderId", connection)
                cmdSort.Parameters.AddWithValue("@ParentFolderId", folderId)
                sortOrder = CInt(cmdSort.ExecuteScalar())
            End Using
            Dim sqlInsert As String = "
        INSERT INTO Data (
            ItemApp, ItemFavorite, ItemName, ItemType, 
            ItemFolderID, ItemSortOrder, ItemCreatedBy, ItemCreatedOn, 
            ItemModifiedBy, ItemModifiedOn, ItemNote, ItemTags, ItemFileImage, ItemFileName
        ) VALUES (
            @app, @fav, @name, @type,
            @parent, @sort, @createdBy, @createdOn,
            @modifiedBy, @modifiedOn, @note, @tags, @image, @file
        );
        SELECT last_insert_rowid();"

            Using cmdInsert As New SQLiteCommand(sqlInsert, connection)
                cmdInsert.Parameters.AddWithValue("@app", app)
                cmdInsert.Parameters.AddWithValue("@fav", 0)
                cmdInsert.Parameters.AddWithValue("@name", itemName)
                cmdInsert.Parameters.AddWithValue("@type", itemType)
                cmdInsert.Parameters.AddWithValue("@parent", folderId)
                cmdInsert.Parameters.AddWithValue("@sort", sortOrder)
                cmdInsert.Parameters.AddWithValue("@createdBy", modifiedBy)
                cmdInsert.Parameters.AddWithValue("@createdOn", timeNow)
                cmdInsert.Parameters.AddWithValue("@modifiedBy", modifiedBy)
                cmdInsert.Parameters.AddWithValue("@modifiedOn", timeNow)
                cmdInsert.Parameters.AddWithValue("@note", "")
                cmdInsert.Parameters.AddWithValue("@tags", "")
                cmdInsert.Parameters.AddWithValue("@image", DBNull.Value)
                cmdInsert.Parameters.AddWithValue("@file", DBNull.Value)
                ' ExecuteScalar returns the value of the trailing last_insert_rowid(), which is
                ' the new ItemID.
                newId = CInt(cmdInsert.ExecuteScalar())
            End Using

            Select Case itemType
                Case "WORKBOOK"
                    Call VELBENO_LibrarySQL.ExcelLibrary.AddWorkbook(newId, connection)
                Case "RANGE"
                    Call VELBENO_LibrarySQL.ExcelLibrary.AddRange(newId, connection)
                Case "SHAPE"
                    Call VELBENO_LibrarySQL.ExcelLibrary.AddShape(newId, connection)
                Case "IMAGE"
                    Call VELBENO_LibrarySQL.ExcelLibrary.AddImageFromRange(newId, connection)
                Case "IMAGE_FILE"
                    Call VELBENO_LibrarySQL.ExcelLibrary.FromFileImportImage(newId, connection, importPath)
            End Select

            Dim newItem As New ItemNode With {
            .ID = newId,
            .App = app,
            .Favorite = 0,
            .Name = itemName,
            .Type = itemType,
            .FolderID = folderId,
            .SortOrder = sortOrder,
            .CreatedBy = modifiedBy,
            .CreatedOn = timeNow,
            .ModifiedBy = modifiedBy,
            .ModifiedOn = timeNow,
            .Note = "",
            .Tags = ""
        }

            Dim newNode As New TreeNode(newItem.Name) With {
            .Tag = newItem
        }

            ' When no node for folderId is found, the row and the type-specific routine have
            ' already run, but no node is added to the tree.
            Dim parentNode As TreeNode = FindNodeByFolderId(TV.Nodes, folderId)

            If parentNode IsNot Nothing Then
                ' The node is appended at the end, after the folders and existing items, which
                ' matches its highest sort order.
                parentNode.Nodes.Add(newNode)
                parentNode.Expand()
                TV.SelectedNode = newNode
            End If

            ' The icon is set after the node is attached, using the same mapping as BuildTree. It
            ' applies even when the node was not placed in the tree.
            Select Case itemType
                Case "WORKBOOK"
                    newNode.ImageIndex = 2
                Case "RANGE"
                    newNode.ImageIndex = 3
                Case "SHAPE"
                    newNode.ImageIndex = 4
                Case "IMAGE"
                    newNode.ImageIndex = 5
                Case "IMAGE_FILE"
                    newNode.ImageIndex = 5
            End Select

            MsgBox(VELBENO_Language.LibMsgItemAddedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in AddItemExcel procedure")
            MsgBox(VELBENO_Language.LibMsgItemAddedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

End Class
