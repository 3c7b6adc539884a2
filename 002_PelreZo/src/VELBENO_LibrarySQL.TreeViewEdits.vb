' Keeps a WinForms TreeView library and an SQLite database in step: most edits (add, delete,
' reorder, rename, note, tags) write a row and then update the node and the FolderNode or ItemNode
' held in its Tag. Folders are rows of the Folders table and items are rows of the Data table, and
' order inside a parent folder comes from a sort order column that is set to max plus one on add
' and swapped on move. Audit fields are stamped with DateTime.Now formatted by DateFormat and the
' caller's modifiedBy. Exceptions are caught in each method, logged, and reported by a message box
' or a VELBENO_Language error flag instead of being thrown. A second region loads the Users table
' into the shared UsersList bound to a DataGridView, and writes that list back, deleting rows that
' are no longer in it.
Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class VELBENO_LibrarySQL

#Region "SOFTWARE TREE VIEWS"

#Region "SOFTWARE TREE VIEWS - ADD - DELETE - MOVE - RENAME"

    ''' <summary>
    ''' Adding a presentation, slide, shape or image to the software library (treeview and database)
    ''' </summary>
    Public Shared Sub AddItemPowerPoint(ByVal app As String, ByVal modifiedBy As String, ByVal folderId As Integer, ByVal itemName As String, ByVal itemType As String, ByVal TV As TreeView, ByVal connection As SQLiteConnection, Optional importPath As String = "")
        ' The steps run in a fixed order: next sort order, Data row insert, type-specific library
        ' call with the new id, then the tree node, so the library call always receives an ItemID
        ' that already exists.
        Try
            Dim itemCreatedOn As String
            Dim itemId As Integer
            Dim maxSortOrder As Integer = 0
            Dim commandMakeData As String
            Dim newItem As ItemNode
            Dim newNode As TreeNode
            Dim parentNode As TreeNode
            ' get current date
            Dim dtToday As Date = DateTime.Now
            ' One formatted timestamp fills both the created and modified columns, so a new row
            ' starts with equal values.
            itemCreatedOn = dtToday.ToString(DateFormat)

            ' 1) Get the next available SortOrder
            Using getSortOrderCommand As New SQLiteCommand("SELECT IFNULL(MAX(ItemSortOrder), 0) + 1 FROM Data WHERE ItemFolderID = @ParentFolderId", connection)
                getSortOrderCommand.Parameters.AddWithValue("@ParentFolderId", folderId)
                ' IFNULL makes an empty folder yield 1. If the folder's rows have sort orders 1, 2
                ' and 5, the result is 6. Every Data row in the folder is counted, whatever its
                ' type.
                maxSortOrder = CInt(getSortOrderCommand.ExecuteScalar())
            End Using

            ' 2) Insert the new gallery item with the correct SortOrder
            commandMakeData = "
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

            ' The command text holds two statements, and the code takes the scalar it returns as
            ' the new ItemID produced by the trailing SELECT last_insert_rowid().
            Using createItemCommand As New SQLiteCommand(commandMakeData, connection)
                createItemCommand.Parameters.AddWithValue("@app", app)
                ' New items are never favourites, and their note and tags start as empty strings
                ' rather than NULL.
                createItemCommand.Parameters.AddWithValue("@fav", 0)
                createItemCommand.Parameters.AddWithValue("@name", itemName)
                createItemCommand.Parameters.AddWithValue("@type", itemType)
                createItemCommand.Parameters.AddWithValue("@parent", folderId)
                createItemCommand.Parameters.AddWithValue("@sort", maxSortOrder)
                ' The same user value goes into both the created-by and modified-by columns,
                ' because the method takes only one user argument.
                createItemCommand.Parameters.AddWithValue("@createdBy", modifiedBy)
                createItemCommand.Parameters.AddWithValue("@createdOn", itemCreatedOn)
                createItemCommand.Parameters.AddWithValue("@modifiedBy", modifiedBy)
                createItemCommand.Parameters.AddWithValue("@modifiedOn", itemCreatedOn)
                createItemCommand.Parameters.AddWithValue("@note", "")
                createItemCommand.Parameters.AddWithValue("@tags", "")
                ' The image and file columns start as NULL, and the ItemNode built below sets no
                ' fields for them.
                createItemCommand.Parameters.AddWithValue("@image", DBNull.Value)

                createItemCommand.Parameters.AddWithValue("@file", DBNull.Value)
                itemId = CInt(createItemCommand.ExecuteScalar())
            End Using

            ' Create the item in its library
            Select Case itemType
                ' The type strings are matched exactly. A type outside these five still gets its
                ' Data row and tree node, but no library call and no icon.
                Case "PRESENTATION"
                    PowerPointLibrary.AddPresentation(itemId, connection)
                Case "SLIDE"
                    PowerPointLibrary.AddSlide(itemId, connection)
                Case "SHAPE"
                    PowerPointLibrary.AddShape(itemId, connection)
                Case "IMAGE"
                    PowerPointLibrary.AddImage(itemId, connection)
                Case "IMAGE_FILE"
                    ' Only this branch uses importPath. Its default of an empty string reaches no
                    ' library call for the other types.
                    PowerPointLibrary.FromFileImportImage(itemId, connection, importPath)
            End Select

            ' The ItemNode repeats the inserted values, so the node's Tag matches the database
            ' without reloading the tree.
            newItem = New ItemNode With {.ID = itemId, .App = app, .Favorite = 0, .Name = itemName, .Type = itemType, .FolderID = folderId, .SortOrder = maxSortOrder, .CreatedBy = modifiedBy, .CreatedOn = itemCreatedOn, .ModifiedBy = modifiedBy, .ModifiedOn = itemCreatedOn, .Note = "", .Tags = ""}
            newNode = New TreeNode(newItem.Name) With {.Tag = newItem}
            ' If no folder node with this id is found, the row and library data are still created
            ' and the success message still shows, but the node is never attached to the tree.
            parentNode = FindNodeByFolderId(TV.Nodes, folderId)
            If parentNode IsNot Nothing Then
                parentNode.Nodes.Add(newNode)
                parentNode.Expand()
                ' Expanding the parent and selecting the new node makes the added item visible at
                ' once.
                TV.SelectedNode = newNode
            End If

            ' ImageIndex points into the TreeView's image list. IMAGE and IMAGE_FILE share the
            ' same icon, and it is set after the node is attached.
            Select Case itemType
                Case "PRESENTATION"
                    newNode.ImageIndex = 2
                Case "SLIDE"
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
            ' Any exception from the queries or the library calls ends here. The user sees a
            ' generic error and nothing is rethrown.
            Log.Error(ex, "Error in AddItemPowerPoint procedure")
            MsgBox(VELBENO_Language.LibMsgItemAddedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first pre-order search: each node is tested before its children, and a node's whole
    ''' subtree is searched before its next sibling. Only Tags of type FolderNode can match, but the
    ''' children of item nodes are still searched. Returns Nothing for an empty collection, for no
    ''' match, or after a logged exception.
    ''' </summary>
    Public Shared Function FindNodeByFolderId(nodes As TreeNodeCollection, folderId As Integer) As TreeNode
        Try
            For Each node As TreeNode In nodes
                If TypeOf node.Tag Is FolderNode AndAlso DirectCast(node.Tag, FolderNode).ID = folderId Then
                    Return node
                End If

                'recursive
                Dim foundNode As TreeNode = FindNodeByFolderId(node.Nodes, folderId)
                If foundNode IsNot Nothing Then
                    Return foundNode
                End If
            Next
        Catch ex As Exception
            ' A logged exception returns Nothing, the same result callers get for "not found".
            Log.Error(ex, "Error in FindNodeByFolderId function")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Deleting an item
    ''' </summary>
    Public Shared Sub DeleteItem(node As TreeNode, ByVal itemId As Integer, ByVal TV As TreeView, ByVal connection As SQLiteConnection)
        ' The row is deleted first, and the node is removed only if that succeeds. The id comes
        ' from the itemId argument, not from the node's Tag. A delete that matches no row still
        ' removes the node and reports success.
        Try

            ' Delete the item from the database
            Using command As New SQLiteCommand("DELETE FROM Data WHERE ItemID = @Id", connection)
                command.Parameters.AddWithValue("@Id", itemId)
                command.ExecuteNonQuery()
            End Using

            ' Delete a node from the TreeView    
            node.Remove()
            ' The success message is shown only after both the database delete and the node
            ' removal have finished.
            MsgBox(VELBENO_Language.LibMsgItemRemovedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in DeleteItem procedure")
            MsgBox(VELBENO_Language.LibMsgItemRemovedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

    ''' <summary>
    ''' Moving both the nodes (TreeView) and the items (database)
    ''' </summary>
    Public Shared Sub MoveNode(selectedNode As TreeNode, moveUp As Boolean, ByVal TV As TreeView, ByVal connection As SQLiteConnection, ByVal modifiedBy As String)
        ' Swaps the selected node with the nearest sibling in the chosen direction whose Tag has
        ' the same runtime type, skipping other kinds in between. The swap is shown in the tree
        ' and the two SortOrder values are exchanged in memory and in the database.
        Try
            ' Security for selectedNode null or without parent
            If selectedNode Is Nothing OrElse selectedNode.Parent Is Nothing Then
                ' Root nodes have no Parent and cannot be moved. Nothing happens for them and
                ' nothing is logged.
                Exit Sub
            End If

            Dim parentNode As TreeNode = selectedNode.Parent
            ' Get list of child nodes
            Dim siblings As List(Of TreeNode) = parentNode.Nodes.Cast(Of TreeNode)().ToList()
            ' Get index of selected node
            Dim selectedIndex As Integer = siblings.IndexOf(selectedNode)

            ' Find first available node on the specified path that has the same type           
            Dim targetIndex As Integer = -1
            Dim nextIndex As Integer = If(moveUp, selectedIndex - 1, selectedIndex + 1)
            ' At either edge, nextIndex lies past the limit (for example -1 against 0 when moving
            ' up from the top), so the loop body never runs and targetIndex stays -1.
            Dim limit As Integer = If(moveUp, 0, siblings.Count - 1)

            For i As Integer = nextIndex To limit Step If(moveUp, -1, 1)
                ' GetType is called on both Tags, so a sibling with no Tag raises an exception,
                ' which the outer catch logs.
                If selectedNode.Tag.GetType() = siblings(i).Tag.GetType() Then
                    targetIndex = i
                    Exit For
                End If
            Next

            ' If there isn't compatible node on the specified path, exit
            If targetIndex = -1 Then
                ' With no same-type neighbour in that direction, neither the tree nor the database
                ' changes.
                Exit Sub
            End If

            ' Replace nodes
            Dim targetNode As TreeNode = siblings(targetIndex)
            ' Both nodes are removed before reinsertion, and in both branches the lower index is
            ' inserted first, so the second insert lands correctly. Moving I2 up to target 0 in
            ' [I0, F1, I2]: removing both leaves [F1], Insert(0, I2) gives [I2, F1], and Insert(2,
            ' I0) gives [I2, F1, I0].
            parentNode.Nodes.Remove(selectedNode)
            parentNode.Nodes.Remove(targetNode)

            If moveUp Then
                parentNode.Nodes.Insert(targetIndex, selectedNode)
                parentNode.Nodes.Insert(selectedIndex, targetNode)
            Else
                ' Moving down, selectedIndex is the smaller index, so the target node goes back in
                ' first.
                parentNode.Nodes.Insert(selectedIndex, targetNode)
                parentNode.Nodes.Insert(targetIndex, selectedNode)
            End If

            ' Replace sort order values
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)

            ' Only FolderNode and ItemNode Tags are saved to the database. The target's Tag has
            ' the same type, so the casts that follow succeed.
            If TypeOf selectedNode.Tag Is FolderNode Then
                Dim selectedFolder As FolderNode = CType(selectedNode.Tag, FolderNode)
                Dim targetFolder As FolderNode = CType(targetNode.Tag, FolderNode)

                ' The two nodes swap their numbers, so sort orders 3 and 7 become 7 and 3. Skipped
                ' siblings of the other type keep their values.
                Dim tempSortOrder As Integer = selectedFolder.SortOrder
                selectedFolder.SortOrder = targetFolder.SortOrder
                targetFolder.SortOrder = tempSortOrder

                selectedFolder.ModifiedOn = itemCreatedOn
                targetFolder.ModifiedOn = itemCreatedOn

                selectedFolder.ModifiedBy = modifiedBy
                targetFolder.ModifiedBy = modifiedBy

                ' Update database
                Using command As SQLiteCommand = connection.CreateCommand()
                    ' One command is reused: the parameters are added once for the selected row,
                    ' then only their values are changed for the target row.
                    command.CommandText = "UPDATE Folders SET FolderSortOrder = @sort, FolderModifiedOn = @modifiedOn, FolderModifiedBy = @modifiedBy WHERE FolderID = @id"
                    command.Parameters.AddWithValue("@sort", selectedFolder.SortOrder)
                    command.Parameters.AddWithValue("@modifiedOn", selectedFolder.ModifiedOn)
                    command.Parameters.AddWithValue("@modifiedBy", selectedFolder.ModifiedBy)
                    command.Parameters.AddWithValue("@id", selectedFolder.ID)
                    command.ExecuteNonQuery()

                    ' Rebinding the values sends the target's swapped sort order and audit fields
                    ' through the same UPDATE.
                    command.Parameters("@sort").Value = targetFolder.SortOrder
                    command.Parameters("@modifiedOn").Value = targetFolder.ModifiedOn
                    command.Parameters("@modifiedBy").Value = targetFolder.ModifiedBy
                    command.Parameters("@id").Value = targetFolder.ID
                    command.ExecuteNonQuery()
                End Using

            ElseIf TypeOf selectedNode.Tag Is ItemNode Then
                ' Same swap as the folder branch, but applied to Data rows keyed by ItemID.
                Dim selectedItem As ItemNode = CType(selectedNode.Tag, ItemNode)
                Dim targetItem As ItemNode = CType(targetNode.Tag, ItemNode)

                Dim tempSortOrder As Integer = selectedItem.SortOrder
                selectedItem.SortOrder = targetItem.SortOrder
                targetItem.SortOrder = tempSortOrder

                selectedItem.ModifiedOn = itemCreatedOn
                targetItem.ModifiedOn = itemCreatedOn

                selectedItem.ModifiedBy = modifiedBy
                targetItem.ModifiedBy = modifiedBy

                ' Update database for both items
                Using command As SQLiteCommand = connection.CreateCommand()
                    ' Two separate UPDATE statements run, one for each item, through the same
                    ' command.
                    command.CommandText = "UPDATE Data SET ItemSortOrder = @sort, ItemModifiedOn = @modifiedOn, ItemModifiedBy = @modifiedBy WHERE ItemID = @id"

                    command.Parameters.AddWithValue("@sort", selectedItem.SortOrder)
                    command.Parameters.AddWithValue("@modifiedOn", selectedItem.ModifiedOn)
                    command.Parameters.AddWithValue("@modifiedBy", selectedItem.ModifiedBy)
                    command.Parameters.AddWithValue("@id", selectedItem.ID)
                    command.ExecuteNonQuery()

                    command.Parameters("@sort").Value = targetItem.SortOrder
                    command.Parameters("@modifiedOn").Value = targetItem.ModifiedOn
                    command.Parameters("@modifiedBy").Value = targetItem.ModifiedBy
                    command.Parameters("@id").Value = targetItem.ID
                    command.ExecuteNonQuery()
                End Using
            End If

            ' Reselecting after the remove and insert puts the focus back on the moved node.
            ' EnsureVisible expands and scrolls the tree as needed.
            TV.SelectedNode = selectedNode
            selectedNode.EnsureVisible()
        Catch ex As Exception
            ' Failed moves are only logged; no message box is shown.
            Log.Error(ex, "Error in MoveNode procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Update a folder's parent and sort order in the database
    ''' </summary>
    Public Shared Sub UpdateFolderInDatabase(folder As FolderNode, connection As SQLiteConnection, folderID As Integer, sortOrder As Integer, ByVal modifiedBy As String)
        ' The folderID argument becomes the folder's new parent, while the row is found by
        ' folder.ID. The FolderNode fields are assigned before the UPDATE, so they hold the new
        ' values even if the write throws and is logged. No tree node is moved here.
        Try
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)
            folder.ParentID = folderID
            folder.SortOrder = sortOrder
            folder.ModifiedOn = itemCreatedOn
            folder.ModifiedBy = modifiedBy

            ' The parameters are read back from the FolderNode just updated, so the object and the
            ' row receive the same values.
            Using updateCommand As New SQLiteCommand("UPDATE Folders SET FolderParentID = @ParentID, FolderSortOrder = @SortOrder, FolderModifiedOn = @modifiedOn, FolderModifiedBy = @modifiedBy WHERE FolderID = @ID", connection)
                updateCommand.Parameters.AddWithValue("@ParentID", folder.ParentID)
                updateCommand.Parameters.AddWithValue("@SortOrder", folder.SortOrder)
                updateCommand.Parameters.AddWithValue("@modifiedOn", folder.ModifiedOn)
                updateCommand.Parameters.AddWithValue("@modifiedBy", folder.ModifiedBy)
                updateCommand.Parameters.AddWithValue("@ID", folder.ID)
                updateCommand.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in UpdateFolderInDatabase procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Update an item's folder and sort order in the database
    ''' </summary>
    Public Shared Sub UpdateItemInDatabase(item As ItemNode, connection As SQLiteConnection, itemID As Integer, sortOrder As Integer, ByVal modifiedBy As String)
        ' The itemID argument is stored as the item's FolderID and written to ItemFolderID, while
        ' the row is located by item.ID. As in the folder version, the ItemNode is changed before
        ' the write.
        Try
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)
            item.FolderID = itemID
            item.SortOrder = sortOrder
            item.ModifiedOn = itemCreatedOn
            item.ModifiedBy = modifiedBy

            Using updateCommand As New SQLiteCommand("UPDATE Data SET ItemFolderID = @FolderID, ItemSortOrder = @SortOrder, ItemModifiedOn = @modifiedOn, ItemModifiedBy = @modifiedBy WHERE ItemID = @ID", connection)
                ' These bind the arguments directly, and they equal the ItemNode fields set just
                ' above.
                updateCommand.Parameters.AddWithValue("@FolderID", itemID)
                updateCommand.Parameters.AddWithValue("@SortOrder", sortOrder)
                updateCommand.Parameters.AddWithValue("@modifiedOn", item.ModifiedOn)
                updateCommand.Parameters.AddWithValue("@modifiedBy", item.ModifiedBy)
                updateCommand.Parameters.AddWithValue("@ID", item.ID)
                updateCommand.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in UpdateItemInDatabase procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Rename a node about a folder or item (SoftwareLibrary TreeView)
    ''' </summary>
    Public Shared Sub RenameNode(node As TreeNode, newName As String, ByVal modifiedBy As String, ByVal connection As SQLiteConnection)
        ' A null node or a blank or whitespace-only name exits quietly, with nothing logged.
        ' Folders and items each get their own inner Try: folder renames report by message box,
        ' while item renames report failure only through LibBoolSaveNameError and show no success
        ' message.
        Try
            If node Is Nothing OrElse String.IsNullOrWhiteSpace(newName) Then
                Exit Sub
            End If

            ' Get current date for audit
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)

            ' Rename the node
            If TypeOf node.Tag Is FolderNode Then
                ' Update the database
                Try
                    ' The database is written before the FolderNode and the node text change, so a
                    ' failed write leaves the old name shown.
                    Dim itemToRename As FolderNode = CType(node.Tag, FolderNode)
                    Using command As New SQLiteCommand("UPDATE Folders SET FolderName = @Name, FolderModifiedOn = @ModifiedOn, FolderModifiedBy = @ModifiedBy WHERE FolderID = @ID", connection)
                    command.Parameters.AddWithValue("@Name", newName)
                    command.Parameters.AddWithValue("@ModifiedOn", itemCreatedOn)
                    command.Parameters.AddWithValue("@ModifiedBy", modifiedBy)
                    command.Parameters.AddWithValue("@ID", itemToRename.ID)
                    command.ExecuteNonQuery()
                    End Using
                    ' Rename and reset the node
                    itemToRename.Name = newName
                    ' Setting node.Text keeps the visible label equal to the stored name.
                    node.Text = newName
                    itemToRename.ModifiedOn = itemCreatedOn
                    itemToRename.ModifiedBy = modifiedBy
                    MsgBox(VELBENO_Language.LibMsgFolderNameChangedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Catch ex As Exception
                    Log.Error(ex, "Error while renaming folder node")
                    MsgBox(VELBENO_Language.LibMsgFolderNameChangedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                End Try

            ElseIf TypeOf node.Tag Is ItemNode Then
                ' Update the database
                Try
                    ' Same order for items: the Data row first, then the ItemNode and the label.
                    Dim itemToRename As ItemNode = CType(node.Tag, ItemNode)
                    Using command As New SQLiteCommand("UPDATE Data SET ItemName = @Name, ItemModifiedOn = @ModifiedOn, ItemModifiedBy = @ModifiedBy WHERE ItemID = @ID", connection)
                    command.Parameters.AddWithValue("@Name", newName)
                    command.Parameters.AddWithValue("@ModifiedOn", itemCreatedOn)
                    command.Parameters.AddWithValue("@ModifiedBy", modifiedBy)
                    command.Parameters.AddWithValue("@ID", itemToRename.ID)
                    command.ExecuteNonQuery()
                    End Using
                    ' Rename and reset the node
                    itemToRename.Name = newName
                    node.Text = newName
                    itemToRename.ModifiedOn = itemCreatedOn
                    itemToRename.ModifiedBy = modifiedBy
                Catch ex As Exception
                    Log.Error(ex, "Error while renaming item node")
                    ' The flag is only ever set to True here. Clearing it is left to whoever reads
                    ' it.
                    VELBENO_Language.LibBoolSaveNameError = True
                End Try
            End If

        Catch ex As Exception
            ' The outer catch covers the steps outside the two inner blocks, such as building the
            ' timestamp.
            Log.Error(ex, "Error in RenameNode procedure")
        End Try
    End Sub

    ''' <summary>
    ''' To save the note linked to an item (SoftwareLibrary TreeView)
    ''' </summary>
    Public Shared Sub NoteChange(node As TreeNode, newNote As String, ByVal modifiedBy As String, ByVal connection As SQLiteConnection)
        ' Notes are saved only for nodes whose Tag is an ItemNode. Folder nodes are ignored
        ' without error. The node is not checked for Nothing, so a missing node ends in the catch
        ' and sets LibBoolSaveNoteError. The note is stored exactly as given.
        Try
            ' Get current date for audit
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)

            If TypeOf node.Tag Is ItemNode Then
                ' Update the database
                Dim item As ItemNode = CType(node.Tag, ItemNode)
                ' The row is written before the ItemNode is changed, so the in-memory note changes
                ' only after a successful UPDATE.
                Using updateCommand As New SQLiteCommand("UPDATE Data SET ItemNote = @Note, ItemModifiedOn = @ModifiedOn, ItemModifiedBy = @ModifiedBy WHERE ItemID = @ID", connection)
                    updateCommand.Parameters.AddWithValue("@Note", newNote)
                    updateCommand.Parameters.AddWithValue("@ModifiedOn", itemCreatedOn)
                    updateCommand.Parameters.AddWithValue("@ModifiedBy", modifiedBy)
                    updateCommand.Parameters.AddWithValue("@ID", item.ID)
                    updateCommand.ExecuteNonQuery()
                End Using

                ' Update the node data
                item.Note = newNote
                item.ModifiedOn = itemCreatedOn
                item.ModifiedBy = modifiedBy
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in NoteChange procedure")
            ' The failure is signalled through this shared flag instead of a message box.
            VELBENO_Language.LibBoolSaveNoteError = True
        End Try
    End Sub

    ''' <summary>
    ''' Save item tags to the database (SoftwareLibrary TreeView)
    ''' </summary>
    Public Shared Sub SaveTags(node As TreeNode, listBox As ListBox, ByVal modifiedBy As String, ByVal connection As SQLiteConnection)
        ' Tags are normalised from the ListBox: each entry is trimmed and lower-cased, blanks are
        ' dropped, duplicates are removed, and the rest are joined with a comma and a space.
        ' Entries " Blue", "blue ", "" and "Red" give the two tags blue and red.
        Try
            ' Creating an audit
            Dim itemCreatedOn As String
            Dim dtToday As Date = DateTime.Now
            itemCreatedOn = dtToday.ToString(DateFormat)

            ' Preparing tags
            Dim tags As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) ' Eliminates duplicates
            For Each item In listBox.Items
                ' Lower-casing happens before the set, so stored tags are always lower case,
                ' whatever the set's comparer.
                Dim tag As String = item.ToString().Trim().ToLower() ' Removing spaces and converting to lower case
                If Not String.IsNullOrWhiteSpace(tag) Then
                    tags.Add(tag) ' Adds only non-empty and unique tags
                End If
            Next
            Dim sanitizedTags As String = String.Join(", ", tags) ' Create a string with tags separated by commas

            ' Updating tags in the TreeView and database
            Dim itemToSave As ItemNode = Nothing
            ' Unlike rename and note, the ItemNode here is updated before the database write. A
            ' node that is not an ItemNode leaves both the node and the database untouched,
            ' without an error.
            If TypeOf node.Tag Is ItemNode Then
                itemToSave = CType(node.Tag, ItemNode)
                itemToSave.Tags = sanitizedTags ' Use cleaned up tags
                itemToSave.ModifiedOn = itemCreatedOn
                itemToSave.ModifiedBy = modifiedBy
            End If

            ' The UPDATE runs only when an ItemNode was found, and it uses the same joined string
            ' that was put on the node.
            If itemToSave IsNot Nothing Then
                Using updateCommand As New SQLiteCommand("UPDATE Data SET ItemTags = @Tags, ItemModifiedOn = @ModifiedOn, ItemModifiedBy = @ModifiedBy WHERE ItemID = @Id", connection)
                    updateCommand.Parameters.AddWithValue("@Tags", sanitizedTags) ' Store the cleaned tags in the database
                    updateCommand.Parameters.AddWithValue("@ModifiedOn", itemCreatedOn)
                    updateCommand.Parameters.AddWithValue("@ModifiedBy", modifiedBy)
                    updateCommand.Parameters.AddWithValue("@Id", itemToSave.ID)
                    updateCommand.ExecuteNonQuery()
                End Using
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in SaveTags procedure")
            ' Failure is signalled through this shared flag instead of a message box.
            VELBENO_Language.LibBoolSaveTagsError = True
        End Try
    End Sub

#End Region

#Region "SOFTWARE TREE VIEWS - USERS DATA"

    ''' <summary>
    ''' Loading user data into DataGridView binding with UserList BindingList
    ''' </summary>
    Public Shared Sub LoadUserData(ByVal dgv As DataGridView, ByVal connection As SQLiteConnection)
        ' Clears the shared UsersList and refills it with one UserData per Users row, then binds
        ' the grid to that list. Because the clear comes first, a read that fails part-way leaves
        ' the list holding only the rows read so far.
        Try
            ' Clear the user list
            UsersList.Clear()

            ' Read users from the database
            Using cmd As New SQLiteCommand("SELECT * FROM Users", connection)
                Using reader As SQLiteDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        ' UserID goes through CInt. The other columns use ToString, so a NULL
                        ' column, which arrives as DBNull, loads as an empty string.
                        Dim user As New UserData With {
                        .ID = CInt(reader("UserID")),
                        .Role = reader("UserRole").ToString(),
                        .Name = reader("UserName").ToString(),
                        .Login = reader("UserLogin").ToString(),
                        .Password = reader("UserPassword").ToString(),
                        .Salt = reader("UserSalt").ToString(),
                        .CreatedBy = reader("UserCreatedBy").ToString(),
                        .CreatedOn = reader("UserCreatedOn").ToString(),
                        .ModifiedBy = reader("UserModifiedBy").ToString(),
                        .ModifiedOn = reader("UserModifiedOn").ToString()
                    }
                        UsersList.Add(user)
                    End While
                End Using
            End Using

            ' Assign BindingList to DataGridView
            dgv.DataSource = UsersList
            ' Refresh redraws the grid after the data source has been set.
            dgv.Refresh()
        Catch ex As Exception
            Log.Error(ex, "Error in LoadUserData procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Save both new and updated users to the database
    ''' </summary>
    Public Shared Sub SaveUserData(ByVal connection As SQLiteConnection)
        ' Syncs the Users table to UsersList in two passes. First it deletes every row whose
        ' UserID is not in the list. Then, for each user, a COUNT check decides between an UPDATE
        ' of every column and an INSERT that includes the explicit ID. New list entries therefore
        ' need their ID set before this is called.
        Try
            ' Users removed from the list (UserRemove) are deleted from the database
            Using cmdDelete As New SQLiteCommand("DELETE FROM Users WHERE instr(',' || @IDs || ',', ',' || UserID || ',') = 0", connection)
                ' The ids are joined as "1,3", and the query wraps both sides in commas. Row 2 is
                ' deleted because ",2," is not in ",1,3,", while id 1 never matches 13. An empty
                ' list yields ",," and deletes every row.
                cmdDelete.Parameters.AddWithValue("@IDs", String.Join(",", UsersList.Select(Function(u) u.ID)))
                cmdDelete.ExecuteNonQuery()
            End Using
            ' Iterate through the list and save or update records in the database
            For Each user As UserData In UsersList
                ' The existence check runs once per user, inside the loop.
                Using cmdCheck As New SQLiteCommand("SELECT COUNT(1) FROM Users WHERE UserID = @ID", connection)
                    cmdCheck.Parameters.AddWithValue("@ID", user.ID)
                    Dim exists As Integer = Convert.ToInt32(cmdCheck.ExecuteScalar())

                    ' Any positive count means the row exists, so it is updated rather than
                    ' inserted.
                    If exists > 0 Then
                        ' UPDATE
                        Using cmdUpdate As New SQLiteCommand("
                    UPDATE Users 
                    SET 
                        UserRole = @Role,
                        UserName = @Name,
                        UserLogin = @Login,
                        UserPassword = @Password,
                        UserSalt = @Salt,
                        UserCreatedBy = @CreatedBy,
                        UserCreatedOn = @CreatedOn,
                        UserModifiedBy = @ModifiedBy,
                        UserModifiedOn = @ModifiedOn
                    WHERE UserID = @ID", connection)
                            ' The UPDATE overwrites every column, including the created-by and
                            ' created-on values, with whatever the list holds.
                            cmdUpdate.Parameters.AddWithValue("@Role", user.Role)
                            cmdUpdate.Parameters.AddWithValue("@Name", user.Name)
                            cmdUpdate.Parameters.AddWithValue("@Login", user.Login)
                            cmdUpdate.Parameters.AddWithValue("@Password", user.Password)
                            cmdUpdate.Parameters.AddWithValue("@Salt", user.Salt)
                            cmdUpdate.Parameters.AddWithValue("@CreatedBy", user.CreatedBy)
                            cmdUpdate.Parameters.AddWithValue("@CreatedOn", user.CreatedOn)
                            cmdUpdate.Parameters.AddWithValue("@ModifiedBy", user.ModifiedBy)
                            cmdUpdate.Parameters.AddWithValue("@ModifiedOn", user.ModifiedOn)
                            cmdUpdate.Parameters.AddWithValue("@ID", user.ID)
                            cmdUpdate.ExecuteNonQuery()
                        End Using
                    Else
                        ' INSERT
                        Using cmdInsert As New SQLiteCommand("
                    INSERT INTO Users (
                        UserID, UserRole, UserName, UserLogin, UserPassword, UserSalt, 
                        UserCreatedBy, UserCreatedOn, UserModifiedBy, UserModifiedOn
                    ) VALUES (
                        @ID, @Role, @Name, @Login, @Password, @Salt,
                        @CreatedBy, @CreatedOn, @ModifiedBy, @ModifiedOn
                    )", connection)
                            ' The ID comes from the list rather than being generated by the
                            ' database.
                            cmdInsert.Parameters.AddWithValue("@ID", user.ID)
                            cmdInsert.Parameters.AddWithValue("@Role", user.Role)
                            cmdInsert.Parameters.AddWithValue("@Name", user.Name)
                            cmdInsert.Parameters.AddWithValue("@Login", user.Login)
                            cmdInsert.Parameters.AddWithValue("@Password", user.Password)
                            cmdInsert.Parameters.AddWithValue("@Salt", user.Salt)
                            cmdInsert.Parameters.AddWithValue("@CreatedBy", user.CreatedBy)
                            cmdInsert.Parameters.AddWithValue("@CreatedOn", user.CreatedOn)
                            cmdInsert.Parameters.AddWithValue("@ModifiedBy", user.ModifiedBy)
                            cmdInsert.Parameters.AddWithValue("@ModifiedOn", user.ModifiedOn)
                            cmdInsert.ExecuteNonQuery()
                        End Using
                    End If
                End Using
            Next
            ' A single success message follows the whole loop. An exception midway stops the loop,
            ' so rows that were already deleted or written stay as they are, and an error message
            ' is shown.
            MsgBox(VELBENO_Language.LibMsgUserDataSaved, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in SaveUserData procedure")
            MsgBox(VELBENO_Language.LibMsgUserDataSavedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
    End Sub

#End Region

#End Region

End Class
