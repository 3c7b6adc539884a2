' Code behind the Excel library form's trees and side panels. Clicking a search result shows its
' preview; expanding or collapsing a folder swaps its icon; context-menu actions add, delete and
' rename folders; the edit panel saves an item's name, note and tags. Every handler works on the
' form-level clickedNode and picks the personal or shared library from that node's tree or from
' cbxSearchLibrary. Each database action follows one order: isConnectionOK, then open a SQLite
' connection from VELBENO_Language.LibraryConnectionString, then isLibraryOK, then the write, then
' SaveDatabaseSignature, then a node-count refresh of the tree.
Imports ObroVik.MSO
Imports NLog
Imports PelreZo.VELBENO_LibrarySQL
Imports System.Data.SQLite
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Partial Public Class FrmLibraryExcel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the clicked node in the form-level clickedNode, which the edit, save and undo
    ''' handlers below read. Right-click opens the item menu only for item nodes. Left-click on an
    ''' item swaps the right-hand area to the tooltip panel and fills it with that item's preview
    ''' and metadata.
    ''' </summary>
    Private Sub TVSearch_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TVSearch.NodeMouseClick
        Try
            clickedNode = e.Node
            ' Selects the node explicitly, so the highlight follows a right-click as well as a
            ' left-click.
            TVSearch.SelectedNode = clickedNode

            If e.Button = System.Windows.Forms.MouseButtons.Right Then

                ' Folder nodes get no menu here, so both menus are hidden for them.
                If TypeOf clickedNode.Tag Is ItemNode Then
                    CMSItem.Show(TVSearch, e.Location)
                    CMSFolderExcel.Hide()
                Else
                    CMSItem.Hide()
                    CMSFolderExcel.Hide()
                End If

            ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then
                CMSItem.Hide()
                CMSFolderExcel.Hide()

                clickedNode.ImageIndex = clickedNode.ImageIndex
                clickedNode.SelectedImageIndex = clickedNode.ImageIndex

                Dim selectedItem As ItemNode = Nothing

                If TypeOf clickedNode.Tag Is ItemNode Then
                    selectedItem = CType(clickedNode.Tag, ItemNode)
                    Dim selectedItemID As Integer = selectedItem.ID

                    ' Only one of the three right-hand panels is visible and docked at a time; the
                    ' other two are undocked so they do not share the fill area.
                    PanelSearch.Visible = False
                    PanelSearch.Dock = DockStyle.None
                    PanelItemEdit.Visible = False
                    PanelItemEdit.Dock = DockStyle.None

                    PanelTooltip.Visible = True
                    PanelTooltip.Dock = DockStyle.Fill
                    PanelTooltip.BringToFront()

                    Dim LibraryPath As String
                    Dim isPersonal As Boolean

                    ' Index 0 is always "Personal", because btnSearchOpen_Click adds that entry
                    ' first; any other index means the shared library.
                    If cbxSearchLibrary.SelectedIndex = 0 Then
                        LibraryPath = My.Settings.LibraryExcelPersonalPath
                        isPersonal = True
                    Else
                        LibraryPath = My.Settings.LibraryExcelSharedPath
                        isPersonal = False
                    End If

                    ' Exit Sub inside Try still leaves through the normal path; the Using below
                    ' disposes the connection on every exit, including the isLibraryOK early exit.
                    If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, True, False, "EXCEL", False) Then Exit Sub

                    Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                        sqliteConnection.Open()

                        If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Sub

                        If selectedItem IsNot Nothing Then
                            ' The preview image is read from the database by the item's ID. The
                            ' text labels come from the ItemNode already held in the node's Tag,
                            ' without a query.
                            ExcelLibrary.LoadImageIntoPictureBox(selectedItemID, PboxImage, sqliteConnection)

                            lblItemName.Text = selectedItem.Name

                            lblItemCreatedByOn.Text = selectedItem.CreatedBy & " / " & selectedItem.CreatedOn

                            lblItemModifiedByOn.Text = selectedItem.ModifiedBy & " / " & selectedItem.ModifiedOn

                            lblItemNote.Text = selectedItem.Note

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
    ''' Shared by all four expand/collapse handlers. It also selects the node, so expanding or
    ''' collapsing a folder makes it the current selection.
    ''' </summary>
    Private Sub FolderImageCheck(selectedNode As TreeNode)
        Try
            selectedNode.TreeView.SelectedNode = selectedNode
            ' Image 1 marks an expanded folder with children and image 0 a collapsed one; folders
            ' without children and item nodes keep their current images.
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

    ''' <summary>
    ''' Adds a subfolder under the right-clicked folder in the tree that was clicked. The tree's
    ''' name decides which library's path and name are used.
    ''' </summary>
    Private Sub TSPersonalAddFolder_Click(sender As Object, e As EventArgs) Handles TSPersonalAddFolder.Click

        Log.InfoExtended("BEG")

        Try
            Dim LibraryPath As String
            Dim LibraryName As String
            Dim isPersonal As Boolean

            'check if LibraryPath comes from Personal or Shared TreeView
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                LibraryName = My.Settings.LibraryExcelPersonalName
                isPersonal = True
            Else
                LibraryPath = My.Settings.LibraryExcelSharedPath
                LibraryName = My.Settings.LibraryExcelSharedName
                isPersonal = False
            End If

            If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, False, False, "EXCEL", False) Then Exit Try

            Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                sqliteConnection.Open()

                If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Try

                If TypeOf clickedNode.Tag Is FolderNode Then

                    Dim selectedFolder As FolderNode = CType(clickedNode.Tag, FolderNode)

                    ' InputBox returns an empty string on Cancel, so the Trim check below treats
                    ' Cancel the same as a blank name.
                    Dim strInput As String = InputBox(VELBENO_Language.LibInputBoxAddFolder, VELBENO_Language.MsgBoxTITLE)

                    If strInput.Trim = "" Then Exit Try

                    If strInput Like "*[<>:""/\\|?*]*" _
                        OrElse Regex.IsMatch(strInput, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
                        OrElse Regex.IsMatch(strInput, "^[a-zA-Z]:\\") _
                        OrElse strInput.StartsWith("\\") Then
                        MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                        Exit Try
                    End If

                    ' The new folder's parent ID comes from the clicked FolderNode. The node is
                    ' passed so AddFolder can attach the child in the tree as well as in the
                    ' database.
                    AddFolder(clickedNode, LibraryName, selectedFolder.ID, strInput, clickedNode.TreeView, sqliteConnection)
                    ' The signature is saved only after a write has happened and while the same
                    ' connection is still open.
                    LibraryConnector.SaveDatabaseSignature(sqliteConnection)

                End If
            End Using

            ' Runs after the Using block has closed the connection. It walks the whole tree so
            ' counts on every ancestor are refreshed, not only on the clicked folder.
            UpdateNodeTextWithCountRecursive(clickedNode.TreeView.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalAddFolder_Click event")
        End Try

        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Deletes the right-clicked folder. The tree is captured into selectedTreeView before any
    ''' work, because the later count refresh needs the tree even once the node has been removed
    ''' from it.
    ''' </summary>
    Private Sub TSPersonalDeleteFolder_Click(sender As Object, e As EventArgs) Handles TSPersonalDeleteFolder.Click

        Log.InfoExtended("BEG")

        Try
            Dim LibraryPath As String
            Dim isPersonal As Boolean
            Dim selectedTreeView As TreeView = clickedNode.TreeView

            'check if LibraryPath comes from Personal or Shared TreeView
            If selectedTreeView.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                isPersonal = True
            Else
                LibraryPath = My.Settings.LibraryExcelSharedPath
                isPersonal = False
            End If

            If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, False, False, "EXCEL", False) Then Exit Try

            Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                sqliteConnection.Open()

                If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Try

                ' A non-folder node skips the delete and the signature save, but the count refresh
                ' and focus below still run.
                If TypeOf clickedNode.Tag Is FolderNode Then

                    Dim selectedFolder As FolderNode = CType(clickedNode.Tag, FolderNode)

                    DeleteFolder(clickedNode, selectedTreeView, sqliteConnection)
                    LibraryConnector.SaveDatabaseSignature(sqliteConnection)

                End If
            End Using

            UpdateNodeTextWithCountRecursive(selectedTreeView.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalDeleteFolder_Click event")
        End Try

        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Renames the right-clicked node. The input is validated before any connection is opened, so a
    ''' refused or cancelled name never touches the database.
    ''' </summary>
    Private Sub TSPersonalChangeFolderName_Click(sender As Object, e As EventArgs) Handles TSPersonalChangeFolderName.Click

        Log.InfoExtended("BEG")

        Try
            Dim LibraryPath As String
            Dim LibraryName As String
            Dim isPersonal As Boolean

            Dim selectedTreeView As TreeView = clickedNode.TreeView

            'check if LibraryPath comes from Personal or Shared TreeView
            If selectedTreeView.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                LibraryName = My.Settings.LibraryExcelPersonalName
                isPersonal = True
            Else
                LibraryPath = My.Settings.LibraryExcelSharedPath
                LibraryName = My.Settings.LibraryExcelSharedName
                isPersonal = False
            End If

            If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, False, False, "EXCEL", False) Then Exit Try

            ' The prompt is pre-filled with the node text minus a trailing space-and-parenthesised
            ' number. For example, "Reports (12)" is offered as "Reports".
            Dim strInput As String = InputBox(VELBENO_Language.LibInputBoxChangeFolder, VELBENO_Language.MsgBoxTITLE, Regex.Replace(clickedNode.Text, "\s\(\d+\)$", ""))

            If strInput.Trim = "" Then Exit Try

            ' Same rejection rules as when adding a folder.
            If strInput Like "*[<>:""/\\|?*]*" _
                OrElse Regex.IsMatch(strInput, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
                OrElse Regex.IsMatch(strInput, "^[a-zA-Z]:\\") _
                OrElse strInput.StartsWith("\\") Then
                MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                sqliteConnection.Open()

                If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Try

                RenameNode(clickedNode, strInput, LibraryName, sqliteConnection)
                LibraryConnector.SaveDatabaseSignature(sqliteConnection)

            End Using

            UpdateNodeTextWithCountRecursive(selectedTreeView.Nodes)

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalChangeFolderName_Click event")
        End Try

        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Saves the edit panel's name, note and tags for clickedNode. For a node in TVSearch, the
    ''' library follows cbxSearchLibrary, as in the search click handler.
    ''' </summary>
    Private Sub BtnItemEditSave_Click(sender As Object, e As EventArgs) Handles BtnItemEditSave.Click
        Log.InfoExtended("BEG")

        Try
            Dim LibraryPath As String
            Dim LibraryName As String
            Dim isPersonal As Boolean

            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                LibraryName = My.Settings.LibraryExcelPersonalName
                isPersonal = True
            ElseIf clickedNode.TreeView.Name = "TreeViewMenuShared" Then
                LibraryPath = My.Settings.LibraryExcelSharedPath
                LibraryName = My.Settings.LibraryExcelSharedName
                isPersonal = False
            ElseIf clickedNode.TreeView.Name = "TVSearch" Then
                If cbxSearchLibrary.SelectedIndex = 0 Then
                    LibraryPath = My.Settings.LibraryExcelPersonalPath
                    LibraryName = My.Settings.LibraryExcelPersonalName
                    isPersonal = True
                Else
                    LibraryPath = My.Settings.LibraryExcelSharedPath
                    LibraryName = My.Settings.LibraryExcelSharedName
                    isPersonal = False
                End If
            End If

            If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, False, False, "EXCEL", False) Then Exit Try

            Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                sqliteConnection.Open()

                If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Try

                ' The three saves run in sequence on one connection, with a signature save after
                ' each. If one throws, the later steps are skipped and the Catch shows the general
                ' save-error message.
                RenameNode(clickedNode, txtItemName.Text, LibraryName, sqliteConnection)
                LibraryConnector.SaveDatabaseSignature(sqliteConnection)

                NoteChange(clickedNode, txtItemNote.Text, LibraryName, sqliteConnection)
                LibraryConnector.SaveDatabaseSignature(sqliteConnection)

                SaveTags(clickedNode, lboxTags, LibraryName, sqliteConnection)
                LibraryConnector.SaveDatabaseSignature(sqliteConnection)

            End Using

            MakeFormFocus()

            ' Any raised save flag turns the summary into a warning listing each failed part
            ' between a fixed opening and closing line. For example, if only the tags flag is set,
            ' the message has three lines: the opening line, the tags line and the closing line.
            If VELBENO_Language.LibBoolSaveNameError = True Or
                VELBENO_Language.LibBoolSaveNoteError = True Or
                VELBENO_Language.LibBoolSaveTagsError = True Then

                Dim errorMessage As New StringBuilder

                errorMessage.AppendLine(VELBENO_Language.LibMsgChangesSavedBegMsgError)

                If VELBENO_Language.LibBoolSaveNameError = True Then
                    errorMessage.AppendLine(VELBENO_Language.LibMsgChangesSavedNameError)
                End If

                If VELBENO_Language.LibBoolSaveNoteError = True Then
                    errorMessage.AppendLine(VELBENO_Language.LibMsgChangesSavedNoteError)
                End If

                If VELBENO_Language.LibBoolSaveTagsError = True Then
                    errorMessage.AppendLine(VELBENO_Language.LibMsgChangesSavedTagsError)
                End If

                errorMessage.AppendLine(VELBENO_Language.LibMsgChangesSavedEndMsgError)

                MsgBox(errorMessage.ToString(), MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Else
                MsgBox(VELBENO_Language.LibMsgChangesSavedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If


        Catch ex As Exception
            Log.Error(ex, "Error in BtnItemEditSave_Click event")

            MsgBox(VELBENO_Language.LibMsgChangesSavedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' The flags live on VELBENO_Language rather than on this form. Resetting them in
            ' Finally means the next save does not report errors left over from this one, even
            ' after an exception.
            VELBENO_Language.LibBoolSaveNameError = False
            VELBENO_Language.LibBoolSaveNoteError = False
            VELBENO_Language.LibBoolSaveTagsError = False
        End Try

        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Undo reloads the edit fields from the ItemNode held in the node's Tag, so it restores
    ''' whatever that object holds, not a fresh database read.
    ''' </summary>
    Private Sub BtnItemEditUndo_Click(sender As Object, e As EventArgs) Handles BtnItemEditUndo.Click
        Log.InfoExtended("BEG")

        Try
            RetrieveItemData()

            MakeFormFocus()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnItemEditUndo_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Shows the search panel and rebuilds the library list. "Shared" is offered only when a shared
    ''' library path is configured, so index 0 is always the personal library.
    ''' </summary>
    Private Sub btnSearchOpen_Click(sender As Object, e As EventArgs) Handles btnSearchOpen.Click
        Log.InfoExtended("BEG")

        Try
            PanelItemEdit.Visible = False
            PanelItemEdit.Dock = DockStyle.None
            PanelTooltip.Visible = False
            PanelTooltip.Dock = DockStyle.None

            PanelSearch.Visible = True
            PanelSearch.Dock = DockStyle.Fill
            PanelSearch.BringToFront()


            cbxSearchLibrary.Items.Clear()

            If My.Settings.LibraryExcelSharedPath <> "" Then
                cbxSearchLibrary.Items.Add("Personal")
                cbxSearchLibrary.Items.Add("Shared")
            Else
                cbxSearchLibrary.Items.Add("Personal")
            End If

            ' The filters are first loaded from the personal library, matching the library
            ' selected at index 0 below.
            PopulateSearch(False)

            ' Setting SelectedIndex to 0 needs at least one item in each combo; on an empty
            ' ComboBox it throws ArgumentOutOfRangeException, which the Catch logs.
            cbxSearchCreatedBy.SelectedIndex = 0
            cbxSearchItemType.SelectedIndex = 0
            cbxSearchLibrary.SelectedIndex = 0


        Catch ex As Exception
            Log.Error(ex, "Error in btnSearchOpen_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Applies the user permissions for the chosen library before the connection check, so they
    ''' change even when the library cannot be reached. It then fills the created-by and tag filters
    ''' from that library.
    ''' </summary>
    Private Sub PopulateSearch(isShared As Boolean)
        Try
            Dim LibraryPath As String
            Dim isPersonal As Boolean

            If isShared Then
                LibraryPath = My.Settings.LibraryExcelSharedPath
                isPersonal = False
                ApplyUserPermissions(isPersonal)
            Else
                LibraryPath = My.Settings.LibraryExcelPersonalPath
                isPersonal = True
                ApplyUserPermissions(isPersonal)
            End If

            If Not LibraryConnector.isConnectionOK(isPersonal, LibraryPath, True, False, "EXCEL", False) Then Exit Sub

            Using sqliteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)

                sqliteConnection.Open()

                If Not LibraryConnector.isLibraryOK(sqliteConnection, "EXCEL") Then Exit Sub

                LoadSearchFilters(sqliteConnection, cbxSearchCreatedBy, checklbSearchTags)

            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PopulateSearch")
        End Try
    End Sub

    ''' <summary>
    ''' Brings up the edit panel alone and fills it from clickedNode.
    ''' </summary>
    Private Sub TSPersonalEdit_Click(sender As Object, e As EventArgs) Handles TSPersonalEdit.Click
        Log.InfoExtended("BEG")

        Try

            PanelSearch.Visible = False
            PanelSearch.Dock = DockStyle.None
            PanelTooltip.Visible = False
            PanelTooltip.Dock = DockStyle.None

            PanelItemEdit.Visible = True
            PanelItemEdit.Dock = DockStyle.Fill
            PanelItemEdit.BringToFront()

            RetrieveItemData()

        Catch ex As Exception
            Log.Error(ex, "Error in TSPersonalEdit_Click event")
        End Try

        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Clears the edit fields first, so a non-item node leaves them blank instead of showing the
    ''' previous item.
    ''' </summary>
    Private Sub RetrieveItemData()

        Try

            txtItemName.Clear()
            txtItemNote.Clear()
            lboxTags.Items.Clear()

            If TypeOf clickedNode.Tag Is ItemNode Then
                Dim selectedItem As ItemNode = CType(clickedNode.Tag, ItemNode)

                txtItemName.Text = selectedItem.Name
                txtItemNote.Text = selectedItem.Note

                ' Tags are stored as one comma-separated string; each piece is trimmed and empty
                ' pieces dropped. For example, " budget, ,q1 " becomes ["budget", "q1"].
                Dim trimmedTags = selectedItem.Tags.Split(","c).Select(Function(tag) tag.Trim()).Where(Function(tag) Not String.IsNullOrEmpty(tag)).ToArray

                lboxTags.Items.AddRange(trimmedTags)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in RetrieveItemData")
        End Try
    End Sub

    ''' <summary>
    ''' Adds a tag to the list box only; nothing reaches the database until BtnItemEditSave_Click
    ''' calls SaveTags.
    ''' </summary>
    Private Sub btnTagAdd_Click(sender As Object, e As EventArgs) Handles btnTagAdd.Click

        Log.InfoExtended("BEG")

        Try

            Dim strInput As String = InputBox(VELBENO_Language.LibInputBoxAddTag, VELBENO_Language.MsgBoxTITLE)

            ' Cancel gives an empty string, which passes these checks and is then ignored by the
            ' Trim test below.
            If strInput Like "*[<>:""/\\|?*]*" _
            OrElse Regex.IsMatch(strInput, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) _
            OrElse Regex.IsMatch(strInput, "^[a-zA-Z]:\\") _
            OrElse strInput.StartsWith("\\") Then
                MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            MakeFormFocus()

            If strInput.Trim <> "" Then
                ' Tags are lowercased before both the duplicate check and storage, so "Budget" and
                ' "budget" count as the same tag. Surrounding spaces are kept at this point.
                Dim newTag = strInput.ToLower
                ' Check for duplicates
                For Each existingTag In lboxTags.Items
                    If CStr(existingTag).ToLower = newTag Then
                        MsgBox(VELBENO_Language.LibMsgTagDuplicateError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                        Exit Try ' Exit if duplicate is found
                    End If
                Next

                lboxTags.Items.Add(newTag)

                ' Re-sorts the whole list after each add using LogicalStringCompare, so numbered
                ' tags stay in numeric order. Clearing and re-adding the items is how the list box
                ' takes the new order.
                Dim sortedItems = lboxTags.Items.Cast(Of String).OrderBy(Function(s) s, Comparer(Of String).Create(Function(a, b) LogicalStringCompare(a, b))).ToArray()

                lboxTags.Items.Clear()
                lboxTags.Items.AddRange(sortedItems)

            End If

        Catch ex As Exception
            Log.Error(ex, "Error in btnTagAdd_Click event")
            MsgBox(VELBENO_Language.LibMsgTagAddError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)

        End Try
        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Natural-order comparison: each string is split into runs of digits and non-digits, and runs
    ''' are compared pairwise. Digit runs compare as numbers and other runs compare ordinally,
    ''' ignoring case. For example, "tag2" and "tag10" split into "tag","2" and "tag","10"; the
    ''' "tag" runs match, and 2 &lt; 10 gives a negative result, whereas a plain string compare
    ''' would put "tag10" first.
    ''' </summary>
    Private Function LogicalStringCompare(a As String, b As String) As Integer
        Dim result As Integer = 0
        Try
            Dim re As New Regex("(\d+)|(\D+)")
            Dim partsA As MatchCollection = re.Matches(a)
            Dim partsB As MatchCollection = re.Matches(b)

            For i As Integer = 0 To Math.Min(partsA.Count, partsB.Count) - 1
                Dim partA As String = partsA(i).Value
                Dim partB As String = partsB(i).Value

                Dim numA As Integer
                Dim numB As Integer

                ' A digit run too long for Integer fails TryParse and falls back to the ordinal
                ' text comparison. The same happens when only one of the two runs is numeric.
                If Integer.TryParse(partA, numA) AndAlso Integer.TryParse(partB, numB) Then
                    Dim comparison = numA.CompareTo(numB)
                    ' Return comparison if numbers are different, otherwise continue with the loop
                    If comparison <> 0 Then Return comparison
                Else
                    Dim comparison = String.Compare(partA, partB, StringComparison.OrdinalIgnoreCase)
                    If comparison <> 0 Then Return comparison
                End If
            Next

            ' Length comparison if Not returned yet In the loop
            result = partsA.Count.CompareTo(partsB.Count)
        Catch ex As Exception
            Log.Error(ex, "Error in LogicalStringCompare")
        End Try

        ' An exception leaves the result at 0, so the two strings are treated as equal instead of
        ' stopping the sort.
        Return result
    End Function

End Class
