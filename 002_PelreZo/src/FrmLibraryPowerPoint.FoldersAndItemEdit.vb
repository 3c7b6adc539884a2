' Edits folders and items of the PowerPoint library and drives the search panel: tree clicks,
' folder add, delete and rename from context menus, saving item name, note and tags, and loading
' search filters. The form field clickedNode is the node that the later menu and button handlers
' act on; the search tree's click handler sets it here. The name of its TreeView decides whether
' the personal or shared path and name from settings are used. Each write handler checks the
' connection, opens its own SQLite connection, checks the library on it, writes, saves the
' database signature and then refreshes the node counts.
Imports System.Data.SQLite
Imports System.Text
Imports System.Text.RegularExpressions
Imports VELBENO_LibrarySQL

Partial Public Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the clicked node in the shared clickedNode field and selects it, so the item menu and
    ''' the edit handlers work on this node. A right click shows the item menu only for item nodes.
    ''' A left click on an item fills the tooltip panel with its preview and details.
    ''' </summary>
    Private Sub TVSearch_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TVSearch.NodeMouseClick
        Try
            clickedNode = e.Node
            TVSearch.SelectedNode = clickedNode

            ' A right click on a folder or any other non-item node hides both menus, so no menu is
            ' shown for it.
            If e.Button = MouseButtons.Right Then
                If TypeOf clickedNode.Tag Is ItemNode Then
                    Me.CMSItem.Show(Me.TVSearch, e.Location)
                    Me.CMSFolderPowerPoint.Hide()
                Else
                    Me.CMSItem.Hide()
                    Me.CMSFolderPowerPoint.Hide()
                End If
            ElseIf e.Button = MouseButtons.Left Then
                Me.CMSItem.Hide()
                Me.CMSFolderPowerPoint.Hide()
                clickedNode.ImageIndex = clickedNode.ImageIndex
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex
                Dim selectedItem As ItemNode = Nothing
                If TypeOf clickedNode.Tag Is ItemNode Then
                    selectedItem = CType(clickedNode.Tag, ItemNode)
                    Dim itemId As Integer = selectedItem.ID

                    ' Only one of the three panels is visible at a time: the other two are hidden
                    ' and undocked, and the tooltip panel fills the area and is brought to the
                    ' front.
                    Me.PanelSearch.Visible = False : Me.PanelSearch.Dock = DockStyle.None
                    Me.PanelItemEdit.Visible = False : Me.PanelItemEdit.Dock = DockStyle.None
                    Me.PanelTooltip.Visible = True : Me.PanelTooltip.Dock = DockStyle.Fill : Me.PanelTooltip.BringToFront()

                    Dim LibraryPath As String
                    Dim isPersonal As Boolean
                    ' Index 0 of the library combo is always "Personal", because
                    ' btnSearchOpen_Click adds that entry first. Any other index means the shared
                    ' library.
                    If Me.cbxSearchLibrary.SelectedIndex = 0 Then
                        LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                        isPersonal = True
                    Else
                        LibraryPath = My.Settings.LibraryPowerPointSharedPath
                        isPersonal = False
                    End If

                    ' If the connection or library check fails, the handler returns early, and the
                    ' tooltip panel stays shown without new content.
                    Dim result As Boolean = LibraryConnector.isConnectionOK(isPersonal, LibraryPath, True, False, "POWERPOINT", False)
                    If result = False Then Exit Sub

                    Using connectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                        connectionMetaData.Open()
                        result = LibraryConnector.isLibraryOK(connectionMetaData, "POWERPOINT")
                        If result = False Then Exit Sub

                        If Not selectedItem Is Nothing Then
                            ' The preview image is read from the open metadata connection by item
                            ' ID. The text labels come straight from the ItemNode held in the
                            ' node's Tag.
                            ExcelLibrary.LoadImageIntoPictureBox(itemId, Me.PboxImage, connectionMetaData)
                            Me.lblItemName.Text = selectedItem.Name
                            Me.lblItemCreatedByOn.Text = selectedItem.CreatedBy & " / " & selectedItem.CreatedOn
                            Me.lblItemModifiedByOn.Text = selectedItem.ModifiedBy & " / " & selectedItem.ModifiedOn
                            Me.lblItemNote.Text = selectedItem.Note
                        End If

                    End Using
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TVSearch_NodeMouseClick event")
        End Try
    End Sub

    Private Sub TreeViewMenuPersonal_AfterCollapse(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuPersonal.AfterCollapse
        FolderImageCheck(e.Node)
    End Sub

    Private Sub TreeViewMenuPersonal_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuPersonal.AfterExpand
        FolderImageCheck(e.Node)
    End Sub

    Private Sub TreeViewMenuShared_AfterCollapse(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuShared.AfterCollapse
        FolderImageCheck(e.Node)
    End Sub

    Private Sub TreeViewMenuShared_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuShared.AfterExpand
        FolderImageCheck(e.Node)
    End Sub

    ''' <summary>
    ''' Keeps folder icons in step with the expanded state. A folder with at least one child shows
    ''' image 1 when expanded and image 0 when collapsed. Leaf folders and non-folder nodes keep
    ''' their current image.
    ''' </summary>
    Private Sub FolderImageCheck(selectedNode As TreeNode)
        Try
            selectedNode.TreeView.SelectedNode = selectedNode 'Prevents the autocollapse at top-level when expanding nested
            If selectedNode.Nodes.Count >= 1 And selectedNode.IsExpanded = True And TypeOf selectedNode.Tag Is FolderNode Then
                selectedNode.ImageIndex = 1
                selectedNode.SelectedImageIndex = 1
            ElseIf selectedNode.Nodes.Count >= 1 And selectedNode.IsExpanded = False And TypeOf selectedNode.Tag Is FolderNode Then
                selectedNode.ImageIndex = 0
                selectedNode.SelectedImageIndex = 0
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FolderImageCheck wrap")
        End Try
    End Sub


    '********************************** Click Event - Add Folder **************************************
    Private Sub TSPersonalAddFolder_Click(sender As Object, e As EventArgs) Handles TSPersonalAddFolder.Click
        ' Adds a subfolder under the clicked folder node after asking for a name. Which library is
        ' used depends on the tree the node belongs to: the personal tree or otherwise the shared
        ' one.
        Log.InfoExtended("BEG")

        Try

            Dim LibraryPath As String
            Dim LibraryName As String
            Dim personal As Boolean
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                LibraryName = My.Settings.LibraryPowerPointPersonalName
                personal = True
            Else
                LibraryPath = My.Settings.LibraryPowerPointSharedPath
                LibraryName = My.Settings.LibraryPowerPointSharedName
                personal = False
            End If

            Dim result As Boolean = LibraryConnector.isConnectionOK(personal, LibraryPath, False, False, "POWERPOINT", False)
            ' Exit Try skips the rest of the handler, including the count refresh and the focus
            ' call, but the closing "END" log line still runs.
            If result = False Then Exit Try

            Using newconnectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                newconnectionMetaData.Open()
                result = LibraryConnector.isLibraryOK(newconnectionMetaData, "POWERPOINT")
                If result = False Then Exit Try

                ' A new folder can be created only under a FolderNode, because the parent ID is
                ' taken from its Tag. For other node types nothing is written, but the counts are
                ' still refreshed.
                If TypeOf clickedNode.Tag Is FolderNode Then
                    Dim clickedfolderNode As FolderNode
                    clickedfolderNode = CType(clickedNode.Tag, FolderNode)
                    Dim inputboxFolderName As String = InputBox(LibInputBoxAddFolder, MsgBoxTITLE)
                    ' InputBox returns an empty string on Cancel, so cancelling and entering only
                    ' whitespace both end the handler without any change.
                    If inputboxFolderName.Trim = "" Then
                        Exit Try
                    End If

                    If inputboxFolderName Like "*[<>:""/\\|?*]*" OrElse Regex.IsMatch(inputboxFolderName, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
                    OrElse Regex.IsMatch(inputboxFolderName, "^[a-zA-Z]:\\") OrElse inputboxFolderName.StartsWith("\\") Then
                        MsgBox(InputboxWrongCharacter, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                        Exit Try
                    Else
                        AddFolder(clickedNode, LibraryName, clickedfolderNode.ID, inputboxFolderName, clickedNode.TreeView, newconnectionMetaData)
                        LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)
                    End If
                End If
            End Using

            ' Runs after the connection is disposed and covers every node of the tree, so the
            ' count suffixes reflect the new folder.
            UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAddFolder_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    '********************************** Click Event - Delete Folder **************************************
    Private Sub TSPersonalDeleteFolder_Click(sender As Object, e As EventArgs) Handles TSPersonalDeleteFolder.Click
        ' Deletes the clicked folder through DeleteFolder and then saves the signature. Node types
        ' other than FolderNode are left alone.
        Log.InfoExtended("BEG")
        Try

            Dim LibraryPath As String
            ' The tree is captured before the deletion, so the count refresh below does not need
            ' the node that may have just been removed.
            Dim treeViewMenu As TreeView = clickedNode.TreeView
            Dim personal As Boolean
            If treeViewMenu.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                personal = True
            Else
                LibraryPath = My.Settings.LibraryPowerPointSharedPath
                personal = False
            End If

            Dim result As Boolean = LibraryConnector.isConnectionOK(personal, LibraryPath, False, False, "POWERPOINT", False)
            If result = False Then Exit Try

            Using newconnectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                newconnectionMetaData.Open()
                result = LibraryConnector.isLibraryOK(newconnectionMetaData, "POWERPOINT")
                If result = False Then Exit Try

                If TypeOf clickedNode.Tag Is FolderNode Then
                    Dim clickedfolderNode As FolderNode
                    clickedfolderNode = CType(clickedNode.Tag, FolderNode)
                    DeleteFolder(clickedNode, treeViewMenu, newconnectionMetaData)
                    LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)
                End If
            End Using

            UpdateNodeTextWithCountRecursive(treeViewMenu.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalDeleteFolder_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    '********************************** Click Event - Change Folder Name **************************************
    Private Sub TSPersonalChangeFolderName_Click(sender As Object, e As EventArgs) Handles TSPersonalChangeFolderName.Click
        ' Renames the clicked folder. The connection is checked before the user is prompted, while
        ' the library check runs only after a valid name has been entered.
        Log.InfoExtended("BEG")

        Try
            Dim LibraryPath As String
            Dim LibraryName As String
            Dim treeViewMenu As TreeView = clickedNode.TreeView
            Dim personal As Boolean
            If treeViewMenu.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                LibraryName = My.Settings.LibraryPowerPointPersonalName
                personal = True
            Else
                LibraryPath = My.Settings.LibraryPowerPointSharedPath
                LibraryName = My.Settings.LibraryPowerPointSharedName
                personal = False
            End If

            Dim result As Boolean = LibraryConnector.isConnectionOK(personal, LibraryPath, False, False, "POWERPOINT", False)
            If result = False Then Exit Try

            Dim folderName As String = clickedNode.Text
            ' Node text can carry a trailing count such as "Reports (12)". The regex strips "
            ' (12)" so the input box is prefilled with "Reports" only.
            Dim oldFolderName As String = Regex.Replace(folderName, "\s\(\d+\)$", "")
            Dim inputboxFolderName As String = InputBox(LibInputBoxChangeFolder, MsgBoxTITLE, oldFolderName)
            If inputboxFolderName.Trim = "" Then
                Exit Try
            End If

            If inputboxFolderName Like "*[<>:""/\\|?*]*" OrElse Regex.IsMatch(inputboxFolderName, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
            OrElse Regex.IsMatch(inputboxFolderName, "^[a-zA-Z]:\\") OrElse inputboxFolderName.StartsWith("\\") Then
                MsgBox(InputboxWrongCharacter, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                Exit Try
            Else

                Using newconnectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                    newconnectionMetaData.Open()
                    result = LibraryConnector.isLibraryOK(newconnectionMetaData, "POWERPOINT")
                    If result = False Then Exit Try

                    ' RenameNode gets the raw input and not the text with the count suffix; the
                    ' count refresh below puts the suffix back.
                    RenameNode(clickedNode, inputboxFolderName, LibraryName, newconnectionMetaData)
                    LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)
                End Using

            End If

            UpdateNodeTextWithCountRecursive(treeViewMenu.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalChangeFolderName_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    '********************************** Save item edits **************************************
    Private Sub BtnItemEditSave_Click(sender As Object, e As EventArgs) Handles BtnItemEditSave.Click
        ' Saves the edit panel back to the clicked item in three steps, name, note and tags, on
        ' one connection, saving the database signature after each step. It then reports success
        ' or lists each step whose error flag is set.
        Log.InfoExtended("BEG")
        Dim LibraryPath As String
        Dim isPersonal As Boolean
        Dim LibraryName As String

        Try

            Dim objectName As String = clickedNode.TreeView.Name
            ' Items can be edited from either library tree or from the search tree. For the search
            ' tree, the library combo decides the library, as in the click handler above.
            If objectName = ("TreeViewMenuPersonal") Then
                LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                LibraryName = My.Settings.LibraryPowerPointPersonalName
                isPersonal = True
            ElseIf objectName = ("TreeViewMenuShared") Then
                LibraryPath = My.Settings.LibraryPowerPointSharedPath
                LibraryName = My.Settings.LibraryPowerPointSharedName
                isPersonal = False
            ElseIf objectName = ("TVSearch") Then
                If cbxSearchLibrary.SelectedIndex = 0 Then
                    LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                    LibraryName = My.Settings.LibraryPowerPointPersonalName
                    isPersonal = True
                Else
                    LibraryPath = My.Settings.LibraryPowerPointSharedPath
                    LibraryName = My.Settings.LibraryPowerPointSharedName
                    isPersonal = False
                End If
            End If

            Dim result As Boolean = LibraryConnector.isConnectionOK(isPersonal, LibraryPath, False, False, "POWERPOINT", False)
            If result = False Then Exit Try

            Using newconnectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                newconnectionMetaData.Open()
                result = LibraryConnector.isLibraryOK(newconnectionMetaData, "POWERPOINT")
                If result = False Then Exit Try

                ' The values come from the edit controls (txtItemName, txtItemNote, lboxTags) that
                ' RetrieveItemData filled. Any unsaved edits in these controls are what gets
                ' written.
                RenameNode(clickedNode, txtItemName.Text, LibraryName, newconnectionMetaData)
                LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)
                NoteChange(clickedNode, txtItemNote.Text, LibraryName, newconnectionMetaData)
                LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)
                SaveTags(clickedNode, lboxTags, LibraryName, newconnectionMetaData)
                LibraryConnector.SaveDatabaseSignature(newconnectionMetaData)

            End Using

            MakeFormFocus()

            ' The three LibBoolSave flags are read only after all the writes. Any flag that is set
            ' switches the message from success to a combined error message that names each failed
            ' part.
            If LibBoolSaveNameError Or LibBoolSaveNoteError Or LibBoolSaveTagsError Then
                Dim errorMsg As New StringBuilder()
                errorMsg.AppendLine(LibMsgChangesSavedBegMsgError)
                If LibBoolSaveNameError = True Then errorMsg.AppendLine(LibMsgChangesSavedNameError)
                If LibBoolSaveNoteError = True Then errorMsg.AppendLine(LibMsgChangesSavedNoteError)
                If LibBoolSaveTagsError = True Then errorMsg.AppendLine(LibMsgChangesSavedTagsError)
                errorMsg.AppendLine(LibMsgChangesSavedEndMsgError)
                MsgBox(errorMsg.ToString(), MsgBoxStyle.Exclamation, MsgBoxTITLE)
            Else
                MsgBox(LibMsgChangesSavedSuccessfully, MsgBoxStyle.Information, MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in BtnItemEditSave_Click event")
            MsgBox(LibMsgChangesSavedError, MsgBoxStyle.Exclamation, MsgBoxTITLE)
        Finally
            ' Do this well in the end of the main Sub
            LibBoolSaveNameError = False
            LibBoolSaveNoteError = False
            LibBoolSaveTagsError = False
        End Try
        Log.InfoExtended("END")
    End Sub

    '********************************** Undo button **************************************
    Private Sub BtnItemEditUndo_Click(sender As Object, e As EventArgs) Handles BtnItemEditUndo.Click
        Log.InfoExtended("BEG")
        Try

            ' Reloads the controls from the ItemNode in clickedNode's Tag. The edit controls never
            ' change that object, so this throws away edits that have not been saved.
            RetrieveItemData()
            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnItemEditUndo_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    '********************************** Open the search menu **************************************
    Private Sub btnSearchOpen_Click(sender As Object, e As EventArgs) Handles btnSearchOpen.Click
        ' Shows the search panel and rebuilds the library choices. "Shared" is offered only when a
        ' shared path is set, so index 0 is always the personal library.
        Log.InfoExtended("BEG")
        Try
            Me.PanelItemEdit.Visible = False : Me.PanelItemEdit.Dock = DockStyle.None
            Me.PanelTooltip.Visible = False : Me.PanelTooltip.Dock = DockStyle.None
            Me.PanelSearch.Visible = True : Me.PanelSearch.Dock = DockStyle.Fill
            Me.PanelSearch.BringToFront()

            Me.cbxSearchLibrary.Items.Clear()
            If Not My.Settings.LibraryPowerPointSharedPath = "" Then
                Me.cbxSearchLibrary.Items.Add("Personal")
                Me.cbxSearchLibrary.Items.Add("Shared")
            Else
                Me.cbxSearchLibrary.Items.Add("Personal")
            End If

            ' The filters are always loaded from the personal library here, to match SelectedIndex
            ' 0 chosen for the library combo below.
            PopulateSearch(False)

            ' These assignments need each combo to hold at least one entry. On an empty list the
            ' assignment throws, and the catch logs it.
            Me.cbxSearchCreatedBy.SelectedIndex = 0
            Me.cbxSearchItemType.SelectedIndex = 0
            Me.cbxSearchLibrary.SelectedIndex = 0

        Catch ex As Exception
            Log.Error(ex, "Error in btnSearchOpen_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Fills the created-by combo and the tag checklist from the chosen library. User permissions
    ''' are applied for that library before the connection is checked, so they change even if the
    ''' connection later fails.
    ''' </summary>
    Private Sub PopulateSearch(isShared As Boolean)
        Try

            Dim LibraryPath As String
            Dim isPersonal As Boolean
            If isShared Then
                LibraryPath = My.Settings.LibraryPowerPointSharedPath
                isPersonal = False
                ApplyUserPermissions(False)
            Else
                LibraryPath = My.Settings.LibraryPowerPointPersonalPath
                isPersonal = True
                ApplyUserPermissions(True)
            End If

            Dim result As Boolean = LibraryConnector.isConnectionOK(isPersonal, LibraryPath, True, False, "POWERPOINT", False)
            If result = False Then Exit Sub

            Using connectionMetaData As SQLiteConnection = New SQLiteConnection(LibraryConnectionString)
                connectionMetaData.Open()
                result = LibraryConnector.isLibraryOK(connectionMetaData, "POWERPOINT")
                If result = False Then Exit Sub

                LoadSearchFilters(connectionMetaData, cbxSearchCreatedBy, checklbSearchTags)

            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PopulateSearch")
        End Try
    End Sub

    '********************************** Open the edit menu **************************************
    Private Sub TSPersonalEdit_Click(sender As Object, e As EventArgs) Handles TSPersonalEdit.Click
        ' Switches to the item edit panel and fills it from the clicked node.
        Log.InfoExtended("BEG")
        Try
            Me.PanelSearch.Visible = False : Me.PanelSearch.Dock = DockStyle.None
            Me.PanelTooltip.Visible = False : Me.PanelTooltip.Dock = DockStyle.None
            Me.PanelItemEdit.Visible = True : Me.PanelItemEdit.Dock = DockStyle.Fill
            Me.PanelItemEdit.BringToFront()

            RetrieveItemData()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalEdit_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub RetrieveItemData()
        Try
            ' The controls are cleared first, so a node whose Tag is not an ItemNode leaves an
            ' empty form.
            Me.txtItemName.Clear()
            Me.txtItemNote.Clear()
            Me.lboxTags.Items.Clear()

            If TypeOf clickedNode.Tag Is ItemNode Then
                Dim selectedItem As ItemNode = CType(clickedNode.Tag, ItemNode)

                Me.txtItemName.Text = selectedItem.Name
                Me.txtItemNote.Text = selectedItem.Note

                ' Tags are stored as one comma-separated string. For example, "a, b,,c " becomes
                ' the list entries a, b and c, since each part is trimmed and empty parts are
                ' dropped.
                Dim tags() As String = selectedItem.Tags.Split(","c)
                Dim tagsArr() As String = tags.Select(Function(tag) tag.Trim()).Where(Function(tag) Not String.IsNullOrEmpty(tag)).ToArray()

                Me.lboxTags.Items.AddRange(tagsArr)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in RetrieveItemData")
        End Try
    End Sub

    Private Sub btnTagAdd_Click(sender As Object, e As EventArgs) Handles btnTagAdd.Click
        Log.InfoExtended("BEG")

        Try

            ' Validation runs before the empty-input check. An empty result from Cancel passes the
            ' validation and is then ignored by the Trim check below.
            Dim inputboxTagName As String = InputBox(LibInputBoxAddTag, MsgBoxTITLE)
            If inputboxTagName Like "*[<>:""/\\|?*]*" OrElse Regex.IsMatch(inputboxTagName, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
                    OrElse Regex.IsMatch(inputboxTagName, "^[a-zA-Z]:\\") OrElse inputboxTagName.StartsWith("\\") Then
                MsgBox(InputboxWrongCharacter, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                Exit Try
            End If

            MakeFormFocus()

            If inputboxTagName.Trim <> "" Then
                ' Tags are stored in lower case, and the duplicate check compares lower-cased
                ' text. So "Sales" is refused when "sales" is already in the list.
                Dim tagName As String = inputboxTagName.ToLower()
                For Each tag As Object In Me.lboxTags.Items
                    If CStr(tag).ToLower = tagName Then
                        MsgBox(LibMsgTagDuplicateError, MsgBoxStyle.Exclamation, MsgBoxTITLE)
                        Exit Try
                    End If
                Next
                Me.lboxTags.Items.Add(tagName)
                ' After each addition the list is rebuilt in natural order using
                ' LogicalStringCompare, so the list box always stays sorted.
                Dim sortedListBoxItems() As String = Me.lboxTags.Items.Cast(Of String)().OrderBy(Function(s) s, Comparer(Of String).Create(Function(first, second) LogicalStringCompare(first, second))).ToArray()
                Me.lboxTags.Items.Clear()
                Me.lboxTags.Items.AddRange(sortedListBoxItems)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in btnTagAdd_Click event")
            MsgBox(LibMsgTagAddError, MsgBoxStyle.Exclamation, MsgBoxTITLE)
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Natural-order comparer: each string is split into runs of digits and runs of non-digits, and
    ''' runs at the same position are compared in turn. For "tag2" vs "tag10", the runs are
    ''' ["tag","2"] and ["tag","10"]; "tag" ties, then 2 &lt; 10, so "tag2" sorts first. Plain
    ''' ordinal order would put it second.
    ''' </summary>
    Private Function LogicalStringCompare(first As String, second As String) As Integer
        Try
            Dim regexPattern As New System.Text.RegularExpressions.Regex("(\d+)|(\D+)")
            Dim aMatches As System.Text.RegularExpressions.MatchCollection = regexPattern.Matches(first)
            Dim bMatches As System.Text.RegularExpressions.MatchCollection = regexPattern.Matches(second)
            For i As Integer = 0 To Math.Min(aMatches.Count, bMatches.Count) - 1
                Dim aPart As String = aMatches(i).Value
                Dim bPart As String = bMatches(i).Value
                Dim aNumericValue, bNumericValue As Integer
                ' Numbers are compared by value only when both runs parse as Integer. A digit run
                ' beyond the Integer range, or a digit run facing a text run, falls back to
                ' ordinal case-insensitive text comparison.
                If Integer.TryParse(aPart, aNumericValue) AndAlso Integer.TryParse(bPart, bNumericValue) Then
                    Dim numericCompareResult As Integer = aNumericValue.CompareTo(bNumericValue)
                    If numericCompareResult <> 0 Then
                        Return numericCompareResult
                    End If
                Else
                    Dim textCompareResult As Integer = String.Compare(aPart, bPart, StringComparison.OrdinalIgnoreCase)
                    If textCompareResult <> 0 Then
                        Return textCompareResult
                    End If
                End If
            Next
            ' When all shared runs tie, the string with fewer runs sorts first, so "a" comes
            ' before "a1".
            Return aMatches.Count.CompareTo(bMatches.Count)
        Catch ex As Exception
            Log.Error(ex, "Error in LogicalStringCompare")
        End Try
        ' Reached only after an exception, and treats the pair as equal so that sorting can go on.
        Return 0
    End Function

End Class
