' Handles the Excel library form's item actions: adding items named by the user or imported from
' an image file, removing them, inserting them into Excel, searching, filling the search filter
' lists, and painting the image preview. Each database action follows the same order: pick the
' personal or shared library from the tree that holds the clicked node (or from the search library
' combo), gate on LibraryConnector.isConnectionOK, open a SQLite connection, confirm it with
' isLibraryOK, do the work, and for adds and removes call SaveDatabaseSignature before the
' connection closes. The handlers share the form field clickedNode and read it before anything
' else, so it must hold the node to act on. After a change, UpdateNodeTextWithCountRecursive
' refreshes the counts shown in node text. SearchItems and LoadSearchFilters are Shared, take an
' open connection from the caller and dispose it when they finish.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FrmLibraryExcel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets a selected node's icon in the shared tree from its ItemNode type, so every node shows
    ''' the right picture at least once it has been selected. Folder nodes and unknown types are
    ''' left unchanged.
    ''' </summary>
    Private Sub TreeViewMenuShared_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuShared.AfterSelect
        Try
            Dim selectedNode As TreeNode = e.Node
            If TypeOf selectedNode.Tag Is ItemNode Then
                Dim itemNode As ItemNode = DirectCast(selectedNode.Tag, ItemNode)
                Select Case itemNode.Type
                    Case "WORKBOOK"
                        ' Each index is compared before it is assigned, so a node that already has
                        ' the right icon is not assigned again.
                        If selectedNode.ImageIndex <> 2 Then
                            selectedNode.ImageIndex = 2
                        End If
                        If selectedNode.SelectedImageIndex <> 2 Then
                            selectedNode.SelectedImageIndex = 2
                        End If
                    Case "RANGE"
                        If selectedNode.ImageIndex <> 3 Then
                            selectedNode.ImageIndex = 3
                        End If
                        If selectedNode.SelectedImageIndex <> 3 Then
                            selectedNode.SelectedImageIndex = 3
                        End If
                    Case "SHAPE"
                        If selectedNode.ImageIndex <> 4 Then
                            selectedNode.ImageIndex = 4
                        End If
                        If selectedNode.SelectedImageIndex <> 4 Then
                            selectedNode.SelectedImageIndex = 4
                        End If
                    Case "IMAGE"
                        If selectedNode.ImageIndex <> 5 Then
                            selectedNode.ImageIndex = 5
                        End If
                        If selectedNode.SelectedImageIndex <> 5 Then
                            selectedNode.SelectedImageIndex = 5
                        End If
                    ' Imported image files use the same icon, index 5, as images taken from Excel.
                    Case "IMAGE_FILE"
                        If selectedNode.ImageIndex <> 5 Then
                            selectedNode.ImageIndex = 5
                        End If
                        If selectedNode.SelectedImageIndex <> 5 Then
                            selectedNode.SelectedImageIndex = 5
                        End If
                End Select
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_AfterSelect event")
        End Try
    End Sub

    ''' <summary>
    ''' Prompts for a name, validates it, and stores a new item of the given type under the clicked
    ''' folder in the library of the clicked node's tree. Any exception is logged and the add is
    ''' dropped.
    ''' </summary>
    Private Sub AddExcelItem(itemType As String)
        Try
            ' Stays 0 when the clicked node is not a folder, so the item is then stored with
            ' folder ID 0.
            Dim directoryId As Integer

            'Get the directory ID of the parent if any
            If TypeOf clickedNode.Tag Is FolderNode Then
                Dim parentFolder As FolderNode = DirectCast(clickedNode.Tag, FolderNode)
                directoryId = parentFolder.ID
            End If

            Dim databaseExcelName As String
            Dim itemName As String

            'Ask user for the name
            itemName = InputBox(VELBENO_Language.LibInputBoxAddItem, VELBENO_Language.MsgBoxTITLE)
            ' InputBox returns an empty string when cancelled, so a cancel and a blank or
            ' all-space name both end here with nothing written.
            If itemName.Trim = "" Then
                Exit Sub
            End If

            'Protect from prohibited characters
            Dim pattern As String = "(https?:\/\/|www\.)"
            If itemName Like "*[<>:""/\\|?*]*" _
                OrElse Regex.IsMatch(itemName, pattern, RegexOptions.IgnoreCase) _
                OrElse Regex.IsMatch(itemName, "^[a-zA-Z]:\\") _
                OrElse itemName.StartsWith("\\") Then
                MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            'Get Excel Library path
            'Personal or Shared Exccel Library
            Dim databaseExcelPath As String
            Dim isPersonal As Boolean
            ' Only the tree named TreeViewMenuPersonal selects the personal library; a node in any
            ' other tree writes to the shared library.
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                databaseExcelPath = My.Settings.LibraryExcelPersonalPath
                databaseExcelName = My.Settings.LibraryExcelPersonalName
                isPersonal = True
            Else
                databaseExcelPath = My.Settings.LibraryExcelSharedPath
                databaseExcelName = My.Settings.LibraryExcelSharedName
                isPersonal = False
            End If

            'Check if connection to Excel Library is possible
            Dim isConnectionOk As Boolean = LibraryConnector.isConnectionOK(isPersonal, databaseExcelPath, False, False, "EXCEL", False)
            If Not isConnectionOk Then
                Exit Sub
            End If

            'Open DB Connection 
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                'Check if connected Library is a Excel Library
                Dim isLibraryOK As Boolean = LibraryConnector.isLibraryOK(connection, "EXCEL")
                If Not isLibraryOK Then
                    Exit Sub
                End If

                ' The empty last argument marks that there is no file to import; the external
                ' image handler passes a path there instead.
                AddItemExcel("EXCEL", databaseExcelName, directoryId, itemName, itemType, clickedNode.TreeView, connection, "")

                'Save and Close DB Connection 
                LibraryConnector.SaveDatabaseSignature(connection)
            End Using
            ' Counts are refreshed after the connection is closed so they include the new item.
            UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)
            MakeFormFocus()
        Catch ex As Exception
            Log.Error(ex, "Error in AddExcelItem")
        End Try
    End Sub

    ''' <summary>
    ''' Each add handler logs BEG and END around AddExcelItem and passes the type string that is
    ''' stored with the item; that string later picks the node icon and the insert branch in
    ''' TSPersonalAdd_Click.
    ''' </summary>
    Private Sub TSPersonalAddWorkbook_Click(sender As Object, e As EventArgs) Handles TSPersonalAddWorkbook.Click
        Log.InfoExtended("BEG", "TSPersonalAddWorkbook_Click")
        AddExcelItem("WORKBOOK")
        Log.InfoExtended("END", "TSPersonalAddWorkbook_Click")
    End Sub

    Private Sub TSPersonalAddRange_Click(sender As Object, e As EventArgs) Handles TSPersonalAddRange.Click
        Log.InfoExtended("BEG", "TSPersonalAddRange_Click")
        AddExcelItem("RANGE")
        Log.InfoExtended("END", "TSPersonalAddRange_Click")
    End Sub
    Private Sub TSPersonalAddShape_Click(sender As Object, e As EventArgs) Handles TSPersonalAddShape.Click
        Log.InfoExtended("BEG", "TSPersonalAddShape_Click")
        AddExcelItem("SHAPE")
        Log.InfoExtended("END", "TSPersonalAddShape_Click")
    End Sub

    Private Sub TSPersonalAddImageSelected_Click(sender As Object, e As EventArgs) Handles TSPersonalAddImageSelected.Click
        Log.InfoExtended("BEG", "TSPersonalAddImageSelected_Click")
        AddExcelItem("IMAGE")
        Log.InfoExtended("END", "TSPersonalAddImageSelected_Click")
    End Sub

    ''' <summary>
    ''' Both image menu entries store the same "IMAGE" type.
    ''' </summary>
    Private Sub TSPersonalAddImageRange_Click(sender As Object, e As EventArgs) Handles TSPersonalAddImageRange.Click
        Log.InfoExtended("BEG", "TSPersonalAddImageRange_Click")
        AddExcelItem("IMAGE")
        Log.InfoExtended("END", "TSPersonalAddImageRange_Click")
    End Sub

    ''' <summary>
    ''' Adds a PNG or JPEG file from disk as an IMAGE_FILE item, named after the file without its
    ''' extension, under the clicked folder.
    ''' </summary>
    Private Sub TSPersonalAddImageExternal_Click(sender As Object, e As EventArgs) Handles TSPersonalAddImageExternal.Click
        Log.InfoExtended("BEG", "TSPersonalAddImageExternal_Click")
        ' Get the directory ID of the parent if any
        Dim directoryId As Integer

        Try
            If TypeOf clickedNode.Tag Is FolderNode Then
                Dim parentFolder As FolderNode = DirectCast(clickedNode.Tag, FolderNode)
                directoryId = parentFolder.ID
            End If

            Dim dialog As New OpenFileDialog() With {
                .Title = VELBENO_Language.LibMsgImageImportDialog,
                .Filter = "Image Files (*.png;*.jpg;*.jpeg)|*.png;*.jpg;*.jpeg"
            }

            ' When the dialog is cancelled nothing is stored, but MakeFormFocus and the END log
            ' still run.
            If dialog.ShowDialog() = DialogResult.OK Then
                Dim imagePath As String = dialog.FileName
                If Not File.Exists(imagePath) Then
                    ' Exit Try leaves the outer Try here, so MakeFormFocus is skipped and only the
                    ' END log runs.
                    Exit Try
                End If

                'Image name without extension
                Dim imageName As String = Path.GetFileNameWithoutExtension(imagePath)

                'Allowed Images Extensions
                Dim allowedImageExtensions As String() = {".png", ".jpg", ".jpeg"}
                ' The extension is lowercased before the check, so "Photo.JPG" gives ".jpg" and is
                ' accepted, whatever the dialog filter allowed.
                Dim extension As String = Path.GetExtension(imagePath).ToLowerInvariant()
                If Not allowedImageExtensions.Contains(extension) Then
                    MsgBox(VELBENO_Language.LibraryExtensionWrongImage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                'Check if file is an image
                Try
                    ' Image.FromFile decodes the whole file and throws when it is not a readable
                    ' image; the Using disposes it at once so the file is not held open.
                    Using img As Image = Image.FromFile(imagePath)
                    End Using
                Catch
                    MsgBox(VELBENO_Language.LibMsgImageImportFileNotImage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End Try

                'Get Excel Library path
                'Personal or Shared Exccel Library
                Dim databaseExcelName As String
                Dim databaseExcelPath As String
                Dim isPersonal As Boolean
                ' Same library choice as in AddExcelItem: only TreeViewMenuPersonal maps to the
                ' personal library.
                If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                    databaseExcelPath = My.Settings.LibraryExcelPersonalPath
                    databaseExcelName = My.Settings.LibraryExcelPersonalName
                    isPersonal = True
                Else
                    databaseExcelPath = My.Settings.LibraryExcelSharedPath
                    databaseExcelName = My.Settings.LibraryExcelSharedName
                    isPersonal = False
                End If

                'Check if connection to Excel Library is possible
                Dim isConnectionOk As Boolean = LibraryConnector.isConnectionOK(isPersonal, databaseExcelPath, False, False, "EXCEL", False)
                If Not isConnectionOk Then
                    Exit Try
                End If

                'Open DB Connection 
                Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()
                    'Check if connected Library is a Excel Library
                    Dim isLibraryOK As Boolean = LibraryConnector.isLibraryOK(connection, "EXCEL")
                    If Not isLibraryOK Then
                        Exit Try
                    End If

                    ' Unlike AddExcelItem, the type is fixed to IMAGE_FILE and the path of the
                    ' chosen file is passed so the image can be stored with the item.
                    AddItemExcel("EXCEL", databaseExcelName, directoryId, imageName, "IMAGE_FILE", clickedNode.TreeView, connection, imagePath)

                    'Save and Close DB Connection 
                    LibraryConnector.SaveDatabaseSignature(connection)
                End Using
                UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)
            End If
            MakeFormFocus()
        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAddImageExternal_Click event")
        End Try
        Log.InfoExtended("END", "TSPersonalAddImageExternal_Click")
    End Sub

    ''' <summary>
    ''' Deletes the clicked item from the library it came from, then refreshes the affected trees.
    ''' </summary>
    Private Sub TSPersonalRemove_Click(sender As Object, e As EventArgs) Handles TSPersonalRemove.Click
        Log.InfoExtended("BEG", "TSPersonalRemove_Click")
        Try
            Dim currentTreeView As TreeView = clickedNode.TreeView
            ' Stays 0 when the clicked node is not an item.
            Dim itemID As Integer
            If TypeOf clickedNode.Tag Is ItemNode Then
                Dim itemNode As ItemNode = DirectCast(clickedNode.Tag, ItemNode)
                itemID = itemNode.ID
            End If

            Dim databaseName As String
            Dim isPersonal As Boolean
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                databaseName = My.Settings.LibraryExcelPersonalPath
                isPersonal = True
            ElseIf clickedNode.TreeView.Name = "TreeViewMenuShared" Then
                databaseName = My.Settings.LibraryExcelSharedPath
                isPersonal = False
            ElseIf clickedNode.TreeView.Name = "TVSearch" Then
                If cbxSearchLibrary.SelectedIndex = 0 Then
                    databaseName = My.Settings.LibraryExcelPersonalPath
                    isPersonal = True
                Else
                    databaseName = My.Settings.LibraryExcelSharedPath
                    isPersonal = False
                End If
            End If

            'Check if connection to Excel Library is possible
            Dim isConnectionOk As Boolean = LibraryConnector.isConnectionOK(isPersonal, databaseName, False, False, "EXCEL", False)
            If Not isConnectionOk Then
                Exit Try
            End If

            'Open DB Connection 
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                'Check if connected Library is a Excel Library
                Dim isLibraryOK As Boolean = LibraryConnector.isLibraryOK(connection, "EXCEL")
                If Not isLibraryOK Then
                    Exit Try
                End If

                ' The delete and the signature save run on the same open connection, the signature
                ' last.
                DeleteItem(clickedNode, itemID, clickedNode.TreeView, connection)
                LibraryConnector.SaveDatabaseSignature(connection)
                ' The tree captured before the delete is used, since the deleted node is no longer attached to a tree.
                If currentTreeView IsNot Nothing Then
                    ' A delete made from the search results also reloads the matching main tree
                    ' from the same connection, so the removed item vanishes there too.
                    If currentTreeView.Name = "TVSearch" Then
                        If isPersonal Then
                            LoadTreeView(TreeViewMenuPersonal, connection)
                            UpdateNodeTextWithCountRecursive(TreeViewMenuPersonal.Nodes)
                        Else
                            LoadTreeView(TreeViewMenuShared, connection)
                            UpdateNodeTextWithCountRecursive(TreeViewMenuShared.Nodes)
                        End If
                    End If
                End If
            End Using
            ' Counts of the tree where the delete was made are refreshed after the connection has
            ' closed.
            UpdateNodeTextWithCountRecursive(currentTreeView.Nodes)
            MakeFormFocus()
        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalRemove_Click event")
        End Try
        Log.InfoExtended("END", "TSPersonalRemove_Click")
    End Sub

    ''' <summary>
    ''' Inserts the clicked library item into Excel through ExcelLibrary, choosing the insert method
    ''' from the stored item type.
    ''' </summary>
    Private Sub TSPersonalAdd_Click(sender As Object, e As EventArgs) Handles TSPersonalAdd.Click
        Log.InfoExtended("BEG", "TSPersonalAdd_Click")
        Try
            Dim itemNode As ItemNode = Nothing
            Dim itemID As Integer
            If TypeOf clickedNode.Tag Is ItemNode Then
                itemNode = DirectCast(clickedNode.Tag, ItemNode)
                itemID = itemNode.ID
            End If

            Dim databaseName As String
            Dim isPersonal As Boolean
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                databaseName = My.Settings.LibraryExcelPersonalPath
                isPersonal = True
            ElseIf clickedNode.TreeView.Name = "TreeViewMenuShared" Then
                databaseName = My.Settings.LibraryExcelSharedPath
                isPersonal = False
            ElseIf clickedNode.TreeView.Name = "TVSearch" Then
                If cbxSearchLibrary.SelectedIndex = 0 Then
                    databaseName = My.Settings.LibraryExcelPersonalPath
                    isPersonal = True
                Else
                    databaseName = My.Settings.LibraryExcelSharedPath
                    isPersonal = False
                End If
            End If

            'Check if connection to Excel Library is possible
            Dim isConnectionOk As Boolean = LibraryConnector.isConnectionOK(isPersonal, databaseName, True, False, "EXCEL", False)
            If Not isConnectionOk Then
                Exit Try
            End If

            'Open DB Connection 
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                'Check if connected Library is a Excel Library
                Dim isLibraryOK As Boolean = LibraryConnector.isLibraryOK(connection, "EXCEL")
                If Not isLibraryOK Then
                    Exit Try
                End If

                ' A folder node leaves itemNode as Nothing, so nothing is inserted.
                If itemNode IsNot Nothing Then
                    Select Case itemNode.Type
                        Case "WORKBOOK"
                            ' Only workbooks pass their stored name along with the ID.
                            Dim workbookName As String = itemNode.Name
                            ExcelLibrary.InsertWorkbook(itemID, connection, workbookName)
                        Case "RANGE"
                            ExcelLibrary.InsertRange(itemID, connection)
                        Case "SHAPE"
                            ExcelLibrary.InsertShapeOrImage(itemID, connection, "SHAPE")
                        Case "IMAGE"
                            ExcelLibrary.InsertShapeOrImage(itemID, connection, "IMAGE")
                        ' Shapes, images and imported image files share InsertShapeOrImage and
                        ' differ only by the type string.
                        Case "IMAGE_FILE"
                            ExcelLibrary.InsertShapeOrImage(itemID, connection, "IMAGE_FILE")
                    End Select
                End If
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAdd_Click event")
        End Try
        Log.InfoExtended("END", "TSPersonalAdd_Click")
    End Sub

    ''' <summary>
    ''' Clears the old results whenever the search library changes, then calls PopulateSearch.
    ''' </summary>
    Private Sub cbxSearchLibrary_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSearchLibrary.SelectedIndexChanged
        Try
            TVSearch.Nodes.Clear()
            ' Index 0 here passes False and any other index passes True.
            If cbxSearchLibrary.SelectedIndex = 0 Then
                PopulateSearch(False)
            Else
                PopulateSearch(True)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in cbxSearchLibrary_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Search items based on criteria and populate the treeview
    ''' </summary>
    Public Shared Sub SearchItems(txtName As TextBox, txtNote As TextBox, cbCreatedBy As ComboBox, cbItemType As ComboBox, clbTags As CheckedListBox, treeViewSearch As TreeView, connection As SQLiteConnection)
        ' Builds a SELECT on the Data table from the filled-in filters and lists each matching
        ' item as a flat list of nodes in the search tree. The search tree is cleared first, so an
        ' error leaves only the nodes added before it.
        Try
            treeViewSearch.Nodes.Clear()
            ' The Using disposes the connection passed in, so the caller cannot use it after this
            ' call.
            Using connection
                ' Build WHERE conditions and parameters
                Dim conditions As New List(Of String)
                Dim params As New List(Of SQLiteParameter)

                ' Name and note match as substrings on lowercased text, and the text goes in as a
                ' parameter rather than into the SQL itself.
                If Not String.IsNullOrWhiteSpace(txtName.Text) Then
                    conditions.Add("LOWER(ItemName) LIKE @Name")
                    params.Add(New SQLiteParameter("@Name", "%" & txtName.Text.Trim.ToLower & "%"))
                End If

                If Not String.IsNullOrWhiteSpace(txtNote.Text) Then
                    conditions.Add("LOWER(ItemNote) LIKE @Note")
                    params.Add(New SQLiteParameter("@Note", "%" & txtNote.Text.Trim.ToLower & "%"))
                End If

                ' Any selected creator adds an exact match on ItemCreatedBy.
                If cbCreatedBy.SelectedIndex >= 0 Then
                    conditions.Add("ItemCreatedBy = @CreatedBy")
                    params.Add(New SQLiteParameter("@CreatedBy", cbCreatedBy.SelectedItem.ToString))
                End If

                ' Index 0 of the type combo adds no condition; other entries are uppercased to
                ' compare with stored types such as "RANGE".
                If cbItemType.SelectedIndex >= 1 Then
                    conditions.Add("ItemType = @Type")
                    params.Add(New SQLiteParameter("@Type", cbItemType.SelectedItem.ToString.ToUpper))
                End If

                ' Tags condition
                Dim selectedTags As New List(Of String)
                For Each item In clbTags.CheckedItems
                    selectedTags.Add(item.ToString.ToLower)
                Next

                ' Each checked tag adds its own AND condition with a numbered parameter, so an
                ' item must contain every checked tag. Matching is by substring, so the tag "fin"
                ' also matches an item tagged "finance".
                If selectedTags.Any Then
                    For t As Integer = 0 To selectedTags.Count - 1
                        conditions.Add("LOWER(ItemTags) LIKE @Tag" & t)
                        params.Add(New SQLiteParameter("@Tag" & t, "%" & selectedTags(t) & "%"))
                    Next
                End If

                ' Build final query
                Dim whereClause As String = If(conditions.Any, "WHERE " & String.Join(" AND ", conditions), "")
                Dim query As String = "SELECT * FROM Data " & whereClause & " ORDER BY ItemName"

                Using cmd As New SQLiteCommand(query, connection)
                    For Each p In params
                        cmd.Parameters.Add(p)
                    Next

                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        ' Process results and add nodes to TreeView
                        While reader.Read()
                            ' The ordinals 0 to 14 follow the column order of the Data table
                            ' because the query uses SELECT *, so adding or reordering columns
                            ' shifts every field. GetString and GetInt32 throw on NULL, so one
                            ' NULL in columns 0 to 10 ends the loop in the catch and keeps only
                            ' the nodes added so far. A NULL note or tags reads as an empty
                            ' string. Columns 13 and 14 use GetValue and may hold DBNull.
                            Dim itemNode As New ItemNode() With {
                                .ID = reader.GetInt32(0),
                                .App = reader.GetString(1),
                                .Favorite = reader.GetInt32(2),
                                .Name = reader.GetString(3),
                                .Type = reader.GetString(4),
                                .FolderID = reader.GetInt32(5),
                                .SortOrder = reader.GetInt32(6),
                                .CreatedBy = reader.GetString(7),
                                .CreatedOn = reader.GetString(8),
                                .ModifiedBy = reader.GetString(9),
                                .ModifiedOn = reader.GetString(10),
                                .Note = If(reader.IsDBNull(11), "", reader.GetString(11)),
                                .Tags = If(reader.IsDBNull(12), "", reader.GetString(12)),
                                .FileImage = reader.GetValue(13),
                                .FileName = reader.GetValue(14)
                            }

                            ' Same icon mapping as the shared tree's AfterSelect handler; an
                            ' unknown type keeps index 0.
                            Dim imageIndex As Integer
                            Select Case itemNode.Type
                                Case "WORKBOOK"
                                    imageIndex = 2
                                Case "RANGE"
                                    imageIndex = 3
                                Case "SHAPE"
                                    imageIndex = 4
                                Case "IMAGE"
                                    imageIndex = 5
                                Case "IMAGE_FILE"
                                    imageIndex = 5
                            End Select
                            Dim itemTreeNode As New TreeNode(itemNode.Name) With {
                                .Tag = itemNode,
                                .ImageIndex = imageIndex,
                                .SelectedImageIndex = imageIndex
                            }
                            ' Results are added at root level, so folders are not shown and the
                            ' order comes from ORDER BY ItemName.
                            treeViewSearch.Nodes.Add(itemTreeNode)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in SearchItems")
        End Try
    End Sub

    ''' <summary>
    ''' Runs a search on the library chosen in the search combo and switches to the search tab.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Log.InfoExtended("BEG", "btnSearch_Click")
        Try
            isSearching = True
            Dim isPersonal As Boolean
            Dim databaseName As String
            ' Index 0 is the personal library, any other index the shared one.
            If cbxSearchLibrary.SelectedIndex = 0 Then
                databaseName = My.Settings.LibraryExcelPersonalPath
                isPersonal = True
            Else
                databaseName = My.Settings.LibraryExcelSharedPath
                isPersonal = False
            End If

            'Check if connection to Excel Library is possible
            Dim isConnectionOk As Boolean = LibraryConnector.isConnectionOK(isPersonal, databaseName, True, False, "EXCEL", False)
            If Not isConnectionOk Then
                Exit Try
            End If

            'Open DB Connection 
            Using connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connection.Open()
                'Check if connected Library is a Excel Library
                Dim isLibraryOK As Boolean = LibraryConnector.isLibraryOK(connection, "EXCEL")
                If Not isLibraryOK Then
                    Exit Try
                End If

                ' SearchItems disposes this connection; the outer Using disposing it again does no
                ' harm.
                SearchItems(txtSearchName, txtSearchNote, cbxSearchCreatedBy, cbxSearchItemType, checklbSearchTags, TVSearch, connection)
            End Using
            ' The tab changes only when the connection and library checks pass; an Exit Try above
            ' skips it.
            TabControlLibrary.SelectedTab = TabSearch
        Catch ex As Exception
            Log.Error(ex, "Error in btnSearch_Click event")
        End Try
        Log.InfoExtended("END", "btnSearch_Click")
    End Sub

    ''' <summary>
    ''' Load CreatedBy and Tags in the search filters 
    ''' </summary>
    Public Shared Sub LoadSearchFilters(connection As SQLiteConnection, cbxSearchCreatedBy As ComboBox, checklbSearchTags As CheckedListBox)
        ' Reads every item's creator and tag list and loads the distinct, sorted values into the
        ' creator combo and the tag list. Both controls are filled only after the read completes,
        ' so an error leaves their earlier contents in place.
        Try
            ' Both sets ignore case, so "Anna" and "ANNA" count once and the first spelling read
            ' is the one kept.
            Dim allUsersList As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim allTagsList As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

            ' The Using disposes the connection passed in by the caller.
            Using connection
                Using cmd As New SQLiteCommand("SELECT ItemCreatedBy, ItemTags FROM Data", connection)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            ' ItemCreatedBy
                            If Not reader.IsDBNull(0) Then
                                Dim createdBy As String = reader.GetString(0).Trim
                                If Not String.IsNullOrWhiteSpace(createdBy) Then
                                    allUsersList.Add(createdBy)
                                End If
                            End If

                            ' ItemTags
                            If Not reader.IsDBNull(1) Then
                                Dim tagsString As String = reader.GetString(1)
                                ' Tags are stored as one comma-separated string; "Sales, q1
                                ' ,,SALES" yields "sales" and "q1", with the blank part dropped
                                ' and the duplicate merged.
                                Dim tagParts = tagsString.Split(","c)
                                For Each tag As String In tagParts
                                    Dim cleanTag = tag.Trim.ToLowerInvariant
                                    If Not String.IsNullOrWhiteSpace(cleanTag) Then
                                        allTagsList.Add(cleanTag)
                                    End If
                                Next
                            End If
                        End While
                    End Using
                End Using
            End Using

            ' The text is reset along with the items, so no earlier creator stays visible in the
            ' combo.
            cbxSearchCreatedBy.Items.Clear()
            cbxSearchCreatedBy.Text = ""
            ' Values are sorted with the default string comparer before being added.
            cbxSearchCreatedBy.Items.AddRange(allUsersList.OrderBy(Function(s) s).ToArray)

            checklbSearchTags.Items.Clear()
            checklbSearchTags.Items.AddRange(allTagsList.OrderBy(Function(s) s).ToArray)
        Catch ex As Exception
            Log.Error(ex, "Error in LoadSearchFilters event")
        End Try
    End Sub


    ''' <summary>
    ''' Draws the preview image at its own size when it fits the box, otherwise scaled down by one
    ''' factor for both sides so its proportions stay close to the original.
    ''' </summary>
    Private Sub PboxImage_Paint(sender As Object, e As PaintEventArgs) Handles PboxImage.Paint
        Try
            Dim img As Image = PboxImage.Image
            If img Is Nothing Then Exit Sub

            Dim maxWidth As Integer = PboxImage.Width
            Dim maxHeight As Integer = PboxImage.Height

            ' An image that fits is drawn at (5, 5) on top of what the PictureBox has already
            ' painted.
            If img.Width <= maxWidth AndAlso img.Height <= maxHeight Then
                e.Graphics.DrawImage(img, New Point(5, 5))
            Else
                ' The smaller ratio decides, so neither side overflows: an 800x400 image in a
                ' 200x200 box gives min(0.25, 0.5) = 0.25, so 200x100.
                Dim resizeFactor As Double = Math.Min(maxWidth / img.Width, maxHeight / img.Height)
                Dim newWidth As Integer = CInt(img.Width * resizeFactor)
                Dim newHeight As Integer = CInt(img.Height * resizeFactor)

                ' The background is cleared to white before the scaled image is drawn.
                e.Graphics.Clear(Color.White)

                ' The rectangle starts at (5, 5) and is 5 pixels smaller per side, so the 200x100
                ' example is drawn as 195x95.
                e.Graphics.DrawImage(img, New Rectangle(5, 5, newWidth - 5, newHeight - 5))
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in PboxImage_Paint event")
        End Try
    End Sub

End Class
