' Handles the PowerPoint library form's item actions: adding items to a folder of the personal or
' shared tree, importing a picture file, removing an item, inserting a selected item into
' PowerPoint, and searching. The add, remove and insert handlers all read the form-level
' clickedNode and pick a library from the tree it sits in, or from cbxSearchLibrary when it sits
' in TVSearch. They then follow one order: isConnectionOK, a SQLiteConnection opened from
' VELBENO_Language.LibraryConnectionString, isLibraryOK, the database work, and
' SaveDatabaseSignature when rows changed. Search runs from btnSearch_Click into the shared
' SearchItems, which fills TVSearch with ItemNode-tagged nodes, while LoadSearchFilters fills the
' created-by and tag filters from the same Data table; both shared methods dispose the connection
' they receive.
Imports Microsoft.Office.Interop
Imports System.Data.SQLite
Imports System.IO
Imports System.Windows.Forms
Imports NLog
Imports ObroVik.MSO
Imports System.Text.RegularExpressions
Imports System.Drawing.Imaging
Imports PelreZo.VELBENO_LibrarySQL
Imports PelreZo.VELBENO_LibrarySQL.LibraryConnector
Imports PelreZo.VELBENO_SettingsSQL
Imports PelreZo.VELBENO_Functions_MsgBox
Imports System.Drawing

Partial Public Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only for the shared tree. For a node tagged with an ItemNode it sets both the normal
    ''' and the selected icon to the index SearchItems uses for the same type: PRESENTATION 2, SLIDE
    ''' 3, SHAPE 4, and IMAGE and IMAGE_FILE sharing 5. Folder nodes and unlisted types are left
    ''' unchanged.
    ''' </summary>
    Private Sub TreeViewMenuShared_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuShared.AfterSelect
        Try
            Dim selectedNode As TreeNode = e.Node

            If TypeOf selectedNode.Tag Is ItemNode Then
                Select Case CType(selectedNode.Tag, ItemNode).Type
                    Case "PRESENTATION"
                        If selectedNode.ImageIndex <> 2 Then
                            selectedNode.ImageIndex = 2
                        End If
                        If selectedNode.SelectedImageIndex <> 2 Then
                            selectedNode.SelectedImageIndex = 2
                        End If
                    Case "SLIDE"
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
    ''' Shared by the four add-item menu handlers; itemType is stored as the new item's type. The
    ''' target folder comes from clickedNode, so that field must be set before this runs, and when
    ''' clickedNode is not a folder, folderID keeps its default of 0.
    ''' </summary>
    Private Sub AddPowerPointItem(itemType As String)
        Try
            Dim folderID As Integer
            If TypeOf clickedNode.Tag Is FolderNode Then
                Dim folder As FolderNode = DirectCast(clickedNode.Tag, FolderNode)
                folderID = folder.ID
            End If

            ' InputBox returns an empty string when the user cancels, so cancelling and a blank
            ' entry both end at the check below without touching the database.
            Dim name As String = InputBox(VELBENO_Language.LibInputBoxAddItem, VELBENO_Language.MsgBoxTITLE)
            Dim sharedDB As Boolean
            Dim libraryPath As String
            Dim libraryName As String

            'check if an empty string was given.
            If name.Trim() = "" Then
                Exit Sub
            End If

            ' if name contains invalid file characters / path characters or 
            ' starts with backslashes "\\", or contains a URL address, raise a msgbox
            If name Like "*[<>:""/\\|?*]*" OrElse
                Regex.IsMatch(name, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) OrElse
                Regex.IsMatch(name, "^[a-zA-Z]:\\") OrElse
                name.StartsWith("\\") Then
                Call MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            ' The personal tree gets the personal path and name with True as the flag for
            ' isConnectionOK; any other tree, not only the shared one, gets the shared settings
            ' with False.
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                libraryPath = My.Settings.LibraryPowerPointPersonalPath
                libraryName = My.Settings.LibraryPowerPointPersonalName
                sharedDB = True

            Else
                libraryPath = My.Settings.LibraryPowerPointSharedPath
                libraryName = My.Settings.LibraryPowerPointSharedName
                sharedDB = False
            End If


            ' The chosen path only reaches isConnectionOK; the connection below is opened from
            ' VELBENO_Language.LibraryConnectionString, so this call runs first. A False result
            ' ends the add with no message from this method.
            If isConnectionOK(sharedDB, libraryPath, False, False, "POWERPOINT", False) = False Then
                Exit Sub
            End If

            ' An Exit Sub inside this Using still disposes the connection. Inside it, the column
            ' check comes first, then the insert, then SaveDatabaseSignature on the same open
            ' connection once the row is written.
            Using connectionLibrary As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connectionLibrary.Open()

                ' Check how many columns the library table has
                If isLibraryOK(connectionLibrary, "POWERPOINT") = False Then
                    Exit Sub
                End If

                ' Add the item to the library DB
                AddItemPowerPoint("POWERPOINT", libraryName, folderID, name, itemType, clickedNode.TreeView, connectionLibrary, "")

                ' Save the database after inserting
                SaveDatabaseSignature(connectionLibrary)
            End Using

            ' Runs after the connection is disposed and touches only the tree, recounting item
            ' totals for every node of the tree the item went into.
            UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)

            Call MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in AddExcelItem")
        End Try
    End Sub


    ''' <summary>
    ''' Each of these four add handlers only logs and passes its type string; the external image
    ''' handler below adds IMAGE_FILE items with a file path instead.
    ''' </summary>
    Private Sub TSPersonalAddPresentation_Click(sender As Object, e As EventArgs) Handles TSPersonalAddPresentation.Click
        Log.InfoExtended("BEG", "TSPersonalAddPresentation_Click")

        AddPowerPointItem("PRESENTATION")

        Log.InfoExtended("END", "TSPersonalAddPresentation_Click")
    End Sub

    Private Sub TSPersonalAddSlide_Click(sender As Object, e As EventArgs) Handles TSPersonalAddSlide.Click
        Log.InfoExtended("BEG", "TSPersonalAddSlide_Click")

        AddPowerPointItem("SLIDE")

        Log.InfoExtended("END", "TSPersonalAddSlide_Click")
    End Sub

    Private Sub TSPersonalAddShape_Click(sender As Object, e As EventArgs) Handles TSPersonalAddShape.Click
        Log.InfoExtended("BEG", "TSPersonalAddShape_Click")

        AddPowerPointItem("SHAPE")

        Log.InfoExtended("END", "TSPersonalAddShape_Click")
    End Sub

    Private Sub TSPersonalAddImageSelected_Click(sender As Object, e As EventArgs) Handles TSPersonalAddImageSelected.Click
        Log.InfoExtended("BEG", "TSPersonalAddImageSelected_Click")

        AddPowerPointItem("IMAGE")

        Log.InfoExtended("END", "TSPersonalAddImageSelected_Click")
    End Sub

    ''' <summary>
    ''' Imports a picture file as an IMAGE_FILE item in the clicked folder. Each failed check uses
    ''' Exit Try, which disposes the dialog and any open connection but skips MakeFormFocus, while
    ''' the END log line after the Try still runs.
    ''' </summary>
    Private Sub TSPersonalAddImageExternal_Click(sender As Object, e As EventArgs) Handles TSPersonalAddImageExternal.Click
        Log.InfoExtended("BEG", "TSPersonalAddImageExternal_Click")

        Try
            ' Get folder ID
            Dim folderID As Integer
            If TypeOf clickedNode.Tag Is FolderNode Then
                Dim folder As FolderNode = DirectCast(clickedNode.Tag, FolderNode)
                folderID = folder.ID
            End If

            ' === Open OpenFileDialog ===
            Using ofd As New OpenFileDialog()
            ofd.Title = VELBENO_Language.LibMsgImageImportDialog
            ofd.Filter = "Image Files (*.png;*.jpg;*.jpeg)|*.png;*.jpg;*.jpeg"

            If ofd.ShowDialog() = DialogResult.OK Then

                Dim filePath As String = ofd.FileName

                ' === Check file existence ===
                If Not File.Exists(filePath) Then Exit Try

                ' === Extract name and extension ===
                Dim itemName As String = IO.Path.GetFileNameWithoutExtension(filePath)
                ' The dialog filter only limits what is listed, so the extension is checked again.
                ' Lower-casing lets "Logo.PNG" pass as ".png", and itemName becomes "Logo", the
                ' name the item gets in the library.
                Dim ext As String = IO.Path.GetExtension(filePath).ToLowerInvariant()

                If Not {".png", ".jpg", ".jpeg"}.Contains(ext) Then
                    MsgBox(VELBENO_Language.LibraryExtensionWrongImage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                ' === Test image validity ===
                Dim isValidImage As Boolean = True
                Try
                    ' The image is opened only to prove GDI+ can decode it and is disposed at
                    ' once, releasing the lock Image.FromFile holds on the file before filePath
                    ' goes to AddItemPowerPoint. The bare Catch treats any exception, including
                    ' the OutOfMemoryException GDI+ raises for unrecognized data, as not an image.
                    Using img As Image = Image.FromFile(filePath)
                        ' success if no exception thrown
                    End Using
                Catch
                    MsgBox(VELBENO_Language.LibMsgImageImportFileNotImage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    isValidImage = False
                End Try
                If Not isValidImage Then Exit Try


                ' Set library path and library name
                Dim libraryPath As String
                Dim libraryName As String
                Dim sharedDB As Boolean
                ' Same library choice as AddPowerPointItem: the personal tree gives the personal
                ' settings and True, every other tree the shared settings and False.
                If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                    libraryPath = My.Settings.LibraryPowerPointPersonalPath
                    libraryName = My.Settings.LibraryPowerPointPersonalName
                    sharedDB = True
                Else
                    libraryPath = My.Settings.LibraryPowerPointSharedPath
                    libraryName = My.Settings.LibraryPowerPointSharedName
                    sharedDB = False
                End If

                ' Check if the connection with the library can be opened
                If isConnectionOK(sharedDB, libraryPath, False, False, "POWERPOINT", False) = False Then Exit Try

                ' === Connect with the library DB and insert item ===
                Using connectionLibrary As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connectionLibrary.Open()

                    ' Check how many columns the library table has
                    If isLibraryOK(connectionLibrary, "POWERPOINT") = False Then
                        Exit Try
                    End If

                    ' Add the item to the library DB
                    AddItemPowerPoint("POWERPOINT", libraryName, folderID, itemName, "IMAGE_FILE", clickedNode.TreeView, connectionLibrary, filePath)

                    ' Save the database after inserting
                    SaveDatabaseSignature(connectionLibrary)
                End Using

                ' Refresh item count in nodes
                UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)
            End If
            End Using

            Call MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAddImageExternal_Click event")
        End Try

        Log.InfoExtended("END", "TSPersonalAddImageExternal_Click")
    End Sub

    ''' <summary>
    ''' Deletes the ItemNode behind clickedNode from the library it belongs to; a TVSearch node
    ''' belongs to the library cbxSearchLibrary shows, index 0 being personal. If clickedNode is not
    ''' an item, itemID stays 0 and is still passed to DeleteItem.
    ''' </summary>
    Private Sub TSPersonalRemove_Click(sender As Object, e As EventArgs) Handles TSPersonalRemove.Click
        Log.InfoExtended("BEG", "TSPersonalRemove_Click")

        Try
            ' Captured before the delete, because DeleteItem may detach clickedNode. After that,
            ' clickedNode.TreeView can be Nothing, which is why the captured tree is tested below.
            Dim treeview As TreeView = clickedNode.TreeView
            Dim itemID As Integer
            If TypeOf clickedNode.Tag Is ItemNode Then
                Dim item As ItemNode = DirectCast(clickedNode.Tag, ItemNode)
                itemID = item.ID
            End If

            Dim libraryPath As String
            Dim sharedDB As Boolean

            ' A tree with none of the three names leaves libraryPath as Nothing and sharedDB
            ' False, and those values go to isConnectionOK.
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                libraryPath = My.Settings.LibraryPowerPointPersonalPath
                sharedDB = True
            ElseIf clickedNode.TreeView.Name = "TreeViewMenuShared" Then
                libraryPath = My.Settings.LibraryPowerPointSharedPath
                sharedDB = False
            ElseIf clickedNode.TreeView.Name = "TVSearch" Then

                If cbxSearchLibrary.SelectedIndex = 0 Then
                    libraryPath = My.Settings.LibraryPowerPointPersonalPath
                    sharedDB = True
                Else
                    libraryPath = My.Settings.LibraryPowerPointSharedPath
                    sharedDB = False
                End If

            End If


            ' check if the connection with the library can be opened
            If isConnectionOK(sharedDB, libraryPath, False, False, "POWERPOINT", False) = False Then Exit Try


            Using connectionLibrary As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connectionLibrary.Open()

                ' check how many columns the library table have
                If isLibraryOK(connectionLibrary, "POWERPOINT") = False Then Exit Try


                ' delete the item
                Call VELBENO_LibrarySQL.DeleteItem(clickedNode, itemID, clickedNode.TreeView, connectionLibrary)

                ' save the database after inserting
                SaveDatabaseSignature(connectionLibrary)


                'refresh item count in nodes for TV search use
                If treeview IsNot Nothing AndAlso treeview.Name = "TVSearch" Then
                    ' Deleting from search results changes the same library's menu tree too, so
                    ' that tree is reloaded from the still-open connection and recounted; sharedDB
                    ' True means the personal tree here.
                    If sharedDB = True Then
                        LoadTreeView(TreeViewMenuPersonal, connectionLibrary)
                        UpdateNodeTextWithCountRecursive(TreeViewMenuPersonal.Nodes)
                    Else
                        LoadTreeView(TreeViewMenuShared, connectionLibrary)
                        UpdateNodeTextWithCountRecursive(TreeViewMenuShared.Nodes)
                    End If
                End If

            End Using

            ' Refresh nodes
            UpdateNodeTextWithCountRecursive(treeview.Nodes)

            Call MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalRemove_Click event")
        End Try

        Log.InfoExtended("END", "TSPersonalRemove_Click")

    End Sub

    ''' <summary>
    ''' Inserts the selected library item into PowerPoint through PowerPointLibrary, choosing the
    ''' call by item type. The library is only read, so SaveDatabaseSignature is not called and no
    ''' counts are refreshed. A folder node leaves selectedItem as Nothing, so the connection is
    ''' still checked and opened but nothing is inserted.
    ''' </summary>
    Private Sub TSPersonalAdd_Click(sender As Object, e As EventArgs) Handles TSPersonalAdd.Click
        Log.InfoExtended("BEG", "TSPersonalAdd_Click")

        Try
            ' Get item ID
            Dim itemID As Integer
            Dim selectedItem As ItemNode = Nothing
            If TypeOf clickedNode.Tag Is ItemNode Then
                selectedItem = DirectCast(clickedNode.Tag, ItemNode)
                itemID = selectedItem.ID
            End If

            ' Set library path
            Dim libraryPath As String
            Dim sharedDB As Boolean

            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                libraryPath = My.Settings.LibraryPowerPointPersonalPath
                sharedDB = True

            ElseIf clickedNode.TreeView.Name = "TreeViewMenuShared" Then
                libraryPath = My.Settings.LibraryPowerPointSharedPath
                sharedDB = False

            ElseIf clickedNode.TreeView.Name = "TVSearch" Then

                If cbxSearchLibrary.SelectedIndex = 0 Then
                    libraryPath = My.Settings.LibraryPowerPointPersonalPath
                    sharedDB = True
                Else
                    libraryPath = My.Settings.LibraryPowerPointSharedPath
                    sharedDB = False
                End If

            End If

            ' check if the connection with the library can be opened
            If isConnectionOK(sharedDB, libraryPath, True, False, "POWERPOINT", False) = False Then Exit Try


            ' The connection check just above passes True as its third argument, as
            ' btnSearch_Click does, where the add and remove handlers pass False.
            Using connectionLibrary As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connectionLibrary.Open()

                ' check how many columns the library table have
                If isLibraryOK(connectionLibrary, "POWERPOINT") = False Then Exit Try


                ' check if an item is selected
                If selectedItem IsNot Nothing Then

                    Select Case selectedItem.Type

                        Case "PRESENTATION"

                            ' For a presentation, the item's Name goes to InsertPresentation as
                            ' its third argument.
                            Dim ppType As String = selectedItem.Name
                            PowerPointLibrary.InsertPresentation(itemID, connectionLibrary, ppType)

                        Case "SLIDE"

                            PowerPointLibrary.InsertSlide(itemID, connectionLibrary)

                        Case "SHAPE"

                            ' Shapes and both image kinds use one method, told apart only by the
                            ' type string passed.
                            PowerPointLibrary.InsertShapeOrImage(itemID, connectionLibrary, "SHAPE")

                        Case "IMAGE"

                            PowerPointLibrary.InsertShapeOrImage(itemID, connectionLibrary, "IMAGE")

                        Case "IMAGE_FILE"

                            PowerPointLibrary.InsertShapeOrImage(itemID, connectionLibrary, "IMAGE_FILE")

                    End Select

                End If

            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAdd_Click event")
        End Try

        Log.InfoExtended("END", "TSPersonalAdd_Click")
    End Sub

    ''' <summary>
    ''' Switching library empties the results first, so nodes read from one library are not left
    ''' listed while the remove and insert handlers resolve TVSearch nodes against the other. Index
    ''' 0 calls PopulateSearch with False and any other index with True.
    ''' </summary>
    Private Sub cbxSearchLibrary_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSearchLibrary.SelectedIndexChanged
        Try
            TVSearch.Nodes.Clear()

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
    ''' Reads only the current values of the controls passed in. The Using below takes ownership of
    ''' connection, so it is disposed when the search ends and the caller must not use it
    ''' afterwards. Each filter that is set adds one condition, all joined with AND; with none set
    ''' the query has no WHERE clause and returns every row of Data ordered by ItemName.
    ''' </summary>
    Public Shared Sub SearchItems(txtName As TextBox,
                 txtNote As TextBox,
                 cbCreatedBy As ComboBox,
                 cbItemType As ComboBox,
                 clbTags As CheckedListBox,
                 treeViewSearch As TreeView,
                 connection As SQLiteConnection)

        Try
            ' Results are cleared before the query runs, so a failed search leaves the tree empty
            ' or holding only the rows read before the error.
            treeViewSearch.Nodes.Clear()

            Using connection

                ' Define the conditions and parameters dynamically
                Dim conditions As New List(Of String)
                Dim parameters As New List(Of SQLiteParameter)

                ' Add conditions based on user input
                If Not String.IsNullOrWhiteSpace(txtName.Text) Then
                    conditions.Add("LOWER(ItemName) LIKE @Name")
                    parameters.Add(New SQLiteParameter("@Name", "%" & txtName.Text.Trim().ToLower() & "%"))
                End If

                If Not String.IsNullOrWhiteSpace(txtNote.Text) Then
                    conditions.Add("LOWER(ItemNote) LIKE @Note")
                    parameters.Add(New SQLiteParameter("@Note", "%" & txtNote.Text.Trim().ToLower() & "%"))
                End If

                ' Created-by counts from index 0 and is compared exactly, while item type skips
                ' index 0, so the first entry of cbItemType means any type. The type text is
                ' upper-cased to match stored values such as SLIDE.
                If cbCreatedBy.SelectedIndex >= 0 Then
                    conditions.Add("ItemCreatedBy = @CreatedBy")
                    parameters.Add(New SQLiteParameter("@CreatedBy", cbCreatedBy.SelectedItem.ToString()))
                End If

                If cbItemType.SelectedIndex >= 1 Then
                    conditions.Add("ItemType = @Type")
                    parameters.Add(New SQLiteParameter("@Type", cbItemType.SelectedItem.ToString().ToUpper()))
                End If


                ' Handle multiple tag selections if using CheckedListBox
                Dim selectedTags As New List(Of String)
                For Each checkedItem In clbTags.CheckedItems
                    selectedTags.Add(checkedItem.ToString().ToLower())
                Next

                ' If at least one tag is selected, add the tag condition to the SQL query
                If selectedTags.Any Then
                    ' Add each selected tag as a condition
                    For i As Integer = 0 To selectedTags.Count - 1
                        ' Each checked tag adds its own condition, so an item must contain every
                        ' checked tag: with "finance" and "q1" checked, the clause gains
                        ' LOWER(ItemTags) LIKE @Tag0 AND LOWER(ItemTags) LIKE @Tag1, bound to
                        ' "%finance%" and "%q1%". Matching is by substring, so the tag "art" also
                        ' matches a stored "chart".
                        conditions.Add("LOWER(ItemTags) LIKE @Tag" & i)
                        ' Add the parameter for each tag
                        parameters.Add(New SQLiteParameter("@Tag" & i, "%" & selectedTags(i) & "%"))
                    Next
                End If


                ' Build the WHERE clause dynamically
                Dim whereClause As String = If(conditions.Any(), "WHERE " & String.Join(" AND ", conditions), "")

                ' Build the final SQL query
                Dim query As String = "SELECT * FROM Data " & whereClause & " ORDER BY ItemName"

                ' Execute the query with the parameters
                Using command As New SQLiteCommand(query, connection)
                    ' User text reaches the query only through these parameters; the strings
                    ' joined into the SQL are fixed column expressions and index numbers.
                    For Each param In parameters
                        command.Parameters.Add(param)
                    Next

                    Using reader As SQLiteDataReader = command.ExecuteReader()

                        ' Columns are read by position 0 to 14, so this depends on the column
                        ' order of Data, which isLibraryOK is expected to check first. GetString
                        ' on a NULL column throws, except for note and tags, which read as an
                        ' empty string. The outer Catch then stops the loop, and the nodes added
                        ' so far stay in the tree.
                        While reader.Read()
                            ' Create the ItemNode and populate it
                            Dim newItem As New ItemNode With {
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

                            ' Set the icon based on item type
                            Dim imageIndex As Integer
                            ' Same icon indexes as TreeViewMenuShared_AfterSelect; a type not
                            ' listed leaves imageIndex at 0.
                            Select Case newItem.Type
                                Case "PRESENTATION"
                                    imageIndex = 2
                                Case "SLIDE"
                                    imageIndex = 3
                                Case "SHAPE"
                                    imageIndex = 4
                                Case "IMAGE"
                                    imageIndex = 5
                                Case "IMAGE_FILE"
                                    imageIndex = 5
                            End Select

                            ' Create a new TreeNode representing this item
                            Dim newTreeNode As New TreeNode(newItem.Name) With {
                        .Tag = newItem,
                        .ImageIndex = imageIndex,
                        .SelectedImageIndex = imageIndex
                    }
                            ' Results are added flat at the root, one node per row, with no folder
                            ' nodes between them.
                            treeViewSearch.Nodes.Add(newTreeNode)
                        End While
                    End Using
                End Using
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in SearchItems")
        End Try
    End Sub

    ''' <summary>
    ''' isSearching is set True before any check, so it is True even when the handler leaves early.
    ''' Index 0 of cbxSearchLibrary picks the personal library, the same rule the remove and insert
    ''' handlers use for TVSearch nodes.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Log.InfoExtended("BEG", "btnSearch_Click")

        Try

            isSearching = True

            ' Determine the source path for the library
            Dim libraryPath As String
            Dim sharedDB As Boolean
            If cbxSearchLibrary.SelectedIndex = 0 Then ' Personal library selected
                libraryPath = My.Settings.LibraryPowerPointPersonalPath
                sharedDB = True

            Else ' Shared library selected
                libraryPath = My.Settings.LibraryPowerPointSharedPath
                sharedDB = False

            End If

            ' check if the connection with the library can be opened
            If isConnectionOK(sharedDB, libraryPath, True, False, "POWERPOINT", False) = False Then Exit Try

            Using connectionLibrary As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                connectionLibrary.Open()

                ' check how many columns the library table have
                If isLibraryOK(connectionLibrary, "POWERPOINT") = False Then Exit Try

                ' SearchItems disposes connectionLibrary itself; the Using here disposes it again
                ' when its block ends.
                SearchItems(txtSearchName, txtSearchNote, cbxSearchCreatedBy, cbxSearchItemType, checklbSearchTags, TVSearch, connectionLibrary)

            End Using

            ' The Search tab is shown only when the connection and column checks pass; an Exit Try
            ' above skips it.
            TabControlLibrary.SelectedTab = TabSearch

        Catch ex As Exception
            Log.Error(ex, "Error in btnSearch_Click event")
        End Try

        Log.InfoExtended("END", "btnSearch_Click")
    End Sub

    ''' <summary>
    ''' Fills the created-by drop-down and the tag list from every row of Data, removing duplicates
    ''' case-insensitively. Like SearchItems, it disposes the connection it is given.
    ''' </summary>
    Public Shared Sub LoadSearchFilters(connection As SQLiteConnection, cbxSearchCreatedBy As ComboBox, checklbSearchTags As CheckedListBox)
        Try
            ' With OrdinalIgnoreCase, "Admin" and "ADMIN" count once, and the spelling read first
            ' is the one kept.
            Dim createdBySet As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim tagSet As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

            Using connection
                Using cmd As New SQLiteCommand("SELECT ItemCreatedBy, ItemTags FROM Data", connection)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        While reader.Read()
                            ' Gather unique CreatedBy
                            If Not reader.IsDBNull(0) Then
                                Dim createdBy As String = reader.GetString(0).Trim()
                                If Not String.IsNullOrWhiteSpace(createdBy) Then
                                    createdBySet.Add(createdBy)
                                End If
                            End If

                            ' Gather unique Tags (split comma-separated values)
                            If Not reader.IsDBNull(1) Then
                                ' Tags are stored as one comma-separated string: "Finance,
                                ' Q1,,finance" yields "finance" and "q1", since each part is
                                ' trimmed and lower-cased and blanks are dropped. Lower-casing
                                ' here matches the LOWER(ItemTags) comparison in SearchItems.
                                Dim tags As String = reader.GetString(1)
                                For Each rawTag As String In tags.Split(","c)
                                    Dim tag As String = rawTag.Trim().ToLowerInvariant()
                                    If Not String.IsNullOrWhiteSpace(tag) Then
                                        tagSet.Add(tag)
                                    End If
                                Next
                            End If
                        End While
                    End Using
                End Using
            End Using

            ' Load CreatedBy dropdown
            cbxSearchCreatedBy.Items.Clear()
            ' Clearing Text as well removes any typed or earlier created-by value, so no stale
            ' filter survives a reload; both lists are then sorted with the default string
            ' ordering.
            cbxSearchCreatedBy.Text = ""
            cbxSearchCreatedBy.Items.AddRange(createdBySet.OrderBy(Function(s) s).ToArray())

            ' Load Tags CheckedListBox
            checklbSearchTags.Items.Clear()
            checklbSearchTags.Items.AddRange(tagSet.OrderBy(Function(s) s).ToArray())

        Catch ex As Exception
            Log.Error(ex, "Error in LoadSearchFilters event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the picture box image itself: at natural size from (5,5) when it fits, otherwise
    ''' scaled by one ratio so its proportions are kept, after clearing the surface to white.
    ''' </summary>
    Private Sub PboxImage_Paint(sender As Object, e As PaintEventArgs) Handles PboxImage.Paint
        Try
            Dim img As Image = PboxImage.Image
            If img Is Nothing Then Exit Sub

            ' Dimensions of the PictureBox
            Dim pboxWidth As Integer = PboxImage.Width
            Dim pboxHeight As Integer = PboxImage.Height

            ' If the image fits, just draw it normally
            If img.Width <= pboxWidth AndAlso img.Height <= pboxHeight Then
                e.Graphics.DrawImage(img, New Point(5, 5))
                Exit Sub
            End If

            ' Proportional scaling
            Dim ratio As Double = Math.Min(pboxWidth / img.Width, pboxHeight / img.Height)
            Dim newWidth As Integer = CInt(img.Width * ratio)
            Dim newHeight As Integer = CInt(img.Height * ratio)

            ' Clear and draw scaled image
            e.Graphics.Clear(Color.White)
            e.Graphics.DrawImage(img, New Rectangle(5, 5, newWidth - 5, newHeight - 5))

        Catch ex As Exception
            Log.Error(ex, "Error in PboxImage_Paint event")
        End Try
    End Sub

End Class
