' Handles tag editing in a list box and the reordering of the personal and shared library trees on
' the PowerPoint library form. Tag edits and removals change only the list box. The up/down
' buttons and drag-and-drop move nodes in a TreeView and then write the new order to the SQLite
' library through the VELBENO_LibrarySQL helpers. Each database write here follows the same order:
' isConnectionOK, then a connection opened from the language module's connection string, then
' isLibraryOK, then the updates with SaveDatabaseSignature. Drag-and-drop runs through ItemDrag,
' DragEnter, DragOver and DragDrop, and the shared tree is gated by UserRole being ADMIN or
' EDITOR.
Imports System.Data.SQLite

Partial Public Class FrmLibraryPowerPoint
    Inherits System.Windows.Forms.Form

    'CONTEXTMENUSTRIP

    'USER ROLE

    'DIVERSI

    Private Sub btnTagEdit_Click(sender As Object, e As EventArgs) Handles btnTagEdit.Click
        ' BEG/END log lines bracket each handler; the END line is still written after an Exit Try
        ' because it sits after the Try block.
        Log.InfoExtended("BEG", "btnTagEdit_Click")
        Try
            If lboxTags.SelectedIndex >= 0 Then
                Dim SelectedTag = lboxTags.SelectedItem.ToString()
                ' InputBox returns an empty string when the user cancels; that value passes the
                ' character checks below and then stops at the Trim test, so a cancel leaves the
                ' list untouched.
                Dim NewTagName As String = InputBox(VELBENO_Language.LibInputBoxEditTag, VELBENO_Language.MsgBoxTITLE, SelectedTag)

                ' Char checking for illegal characters
                If NewTagName Like "*[<>:""/\\|?*]*" OrElse System.Text.RegularExpressions.Regex.IsMatch(NewTagName, "(https?:\/\/|www\.)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) OrElse System.Text.RegularExpressions.Regex.IsMatch(NewTagName, "^[a-zA-Z]:\\") OrElse NewTagName.StartsWith("\\") Then
                    MsgBox(VELBENO_Language.InputboxWrongCharacter, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                ' Only an empty or all-whitespace name counts as empty; a name with leading or
                ' trailing spaces is kept untrimmed.
                If NewTagName.Trim() = "" Then Exit Try
                ' Tags are stored lowercase, so a rename to "Budget" is saved as "budget". Because
                ' the next comparison ignores case, a rename that only changes capitals exits
                ' without storing anything.
                Dim NewTagLower = NewTagName.ToLower()
                ' Alleen verder als de naam écht gewijzigd is (ongeacht hoofdletters)
                If String.Equals(SelectedTag, NewTagLower, StringComparison.OrdinalIgnoreCase) Then Exit Try

                ' Controleer op dubbele tag, ongeacht hoofdletters
                For i = 0 To lboxTags.Items.Count - 1
                    ' The selected item is skipped so the tag is not its own duplicate; both sides
                    ' are lowercased, so "Q1" clashes with an existing "q1".
                    If i <> lboxTags.SelectedIndex AndAlso lboxTags.Items(i).ToString().ToLower() = NewTagLower Then
                        MsgBox(VELBENO_Language.LibMsgTagDuplicateError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                        Exit Try
                    End If
                Next

                ' sla op en sorteer
                lboxTags.Items(lboxTags.SelectedIndex) = NewTagLower
                ' After the replacement the whole list is re-sorted with LogicalStringCompare and
                ' rebuilt; Items.Clear drops the selection, so no tag is selected afterwards.
                Dim tagArray As String() = lboxTags.Items.Cast(Of String)().OrderBy(Function(s) s, Comparer(Of String).Create(Function(a, b) LogicalStringCompare(a, b))).ToArray()
                lboxTags.Items.Clear()
                lboxTags.Items.AddRange(tagArray)
            End If
        Catch ex As Exception
            ' An exception after the replacement but before the rebuild leaves the renamed entry
            ' in place, unsorted; only the generic edit-error message is shown.
            Log.Error(ex, "Error in btnTagEdit_Click event")
            MsgBox(VELBENO_Language.LibMsgTagEditError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
        Log.InfoExtended("END", "btnTagEdit_Click")
    End Sub

    ''' <summary>
    ''' Removes the selected tag from the list box only; nothing is written to a database here, and
    ''' with no selection the click does nothing.
    ''' </summary>
    Private Sub btnTagRemove_Click(sender As Object, e As EventArgs) Handles btnTagRemove.Click
        Log.InfoExtended("BEG", "btnTagRemove_Click")
        Try
            If lboxTags.SelectedIndex >= 0 Then
                ' Remove item from listbox
                lboxTags.Items.RemoveAt(lboxTags.SelectedIndex)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in btnTagRemove_Click event")
            MsgBox(VELBENO_Language.LibMsgTagRemoveError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
        Log.InfoExtended("END", "btnTagRemove_Click")
    End Sub

#Region "TREEVIEW PERSONAL"
    ''' <summary>
    ''' Acts on clickedNode and calls MoveNode with True; the down button is identical except that
    ''' it passes False. With no clicked node the click does nothing.
    ''' </summary>
    Private Sub BtnUpPersonal_Click(sender As Object, e As EventArgs) Handles BtnUpPersonal.Click
        Log.InfoExtended("BEG", "BtnUpPersonal_Click")
        Try
            If clickedNode IsNot Nothing Then
                Dim yourPath As String
                Dim yourMDB As String
                Dim yourIsPersonal As Boolean

                ' The library follows the tree the node belongs to: TreeViewMenuPersonal uses the
                ' personal settings, any other tree name uses the shared ones.
                If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                    yourPath = My.Settings.LibraryPowerPointPersonalPath
                    yourMDB = My.Settings.LibraryPowerPointPersonalName
                    yourIsPersonal = True
                Else
                    yourPath = My.Settings.LibraryPowerPointSharedPath
                    yourMDB = My.Settings.LibraryPowerPointSharedName
                    yourIsPersonal = False
                End If

                ' Reconnect and check if connection is ok
                If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(yourIsPersonal, yourPath, False, False, "POWERPOINT", False) = False Then Exit Try

                ' The connection is built only after isConnectionOK succeeded; Using closes it
                ' even when Exit Try leaves early from inside it.
                Using Connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    Connection.Open()
                    ' If there is no TblSettings, give error message and exit, else check version
                    If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(Connection, "POWERPOINT") = False Then Exit Try
                    ' We hebben een gemarkeerde node!

                    VELBENO_LibrarySQL.MoveNode(clickedNode, True, clickedNode.TreeView, Connection, yourMDB)
                    ' The signature is saved only after MoveNode returns; if MoveNode throws, the
                    ' Catch logs the error and no signature is written.
                    VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                End Using
            End If
        Catch ex As Exception
            ' Unlike the tag handlers, a failed move shows no message; the error goes to the log
            ' only.
            Log.Error(ex, "Error in BtnUpPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnUpPersonal_Click")
    End Sub

    ''' <summary>
    ''' Same selection of library and same check order as BtnUpPersonal_Click, passing False to
    ''' MoveNode.
    ''' </summary>
    Private Sub BtnDownPersonal_Click(sender As Object, e As EventArgs) Handles BtnDownPersonal.Click
        Log.InfoExtended("BEG", "BtnDownPersonal_Click")
        Try
            If clickedNode IsNot Nothing Then
                Dim yourPath As String
                Dim yourMDB As String
                Dim yourIsPersonal As Boolean

                If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
                    yourPath = My.Settings.LibraryPowerPointPersonalPath
                    yourMDB = My.Settings.LibraryPowerPointPersonalName
                    yourIsPersonal = True
                Else
                    yourPath = My.Settings.LibraryPowerPointSharedPath
                    yourMDB = My.Settings.LibraryPowerPointSharedName
                    yourIsPersonal = False
                End If

                ' Reconnect and check if connection is ok
                If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(yourIsPersonal, yourPath, False, False, "POWERPOINT", False) = False Then Exit Try

                ' The Using block disposes the connection on every exit path, including the Exit
                ' Try after a failed isLibraryOK.
                Using Connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    Connection.Open()
                    ' If there is no TblSettings, give error message and exit, else check version
                    If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(Connection, "POWERPOINT") = False Then Exit Try
                    ' We hebben een gemarkeerde node!

                    VELBENO_LibrarySQL.MoveNode(clickedNode, False, clickedNode.TreeView, Connection, yourMDB)
                    VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                End Using
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDownPersonal_Click event")
        End Try
        Log.InfoExtended("END", "BtnDownPersonal_Click")
    End Sub

    ''' <summary>
    ''' Starts a move drag with the TreeNode itself as the data object, which is what DragEnter and
    ''' DragDrop look for; root nodes have no Parent and so can never be dragged.
    ''' </summary>
    Private Sub TreeViewMenuPersonal_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeViewMenuPersonal.ItemDrag
        Try
            ' Do not allow drag of root node
            If CType(e.Item, TreeNode).Parent IsNot Nothing Then
                Me.DoDragDrop(e.Item, DragDropEffects.Move)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuPersonal_ItemDrag event")
        End Try
    End Sub

    Private Sub TreeViewMenuShared_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeViewMenuShared.ItemDrag
        Try
            ' Do not allow drag of root node or when user is not Editor or Admin
            If CType(e.Item, TreeNode).Parent IsNot Nothing Then
                ' Or evaluates both comparisons; users with any other role can still select nodes,
                ' but no drag starts.
                If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
                    Me.DoDragDrop(e.Item, DragDropEffects.Move)
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_ItemDrag event")
        End Try
    End Sub

    Private Sub TreeViewMenuPersonal_DragEnter(sender As Object, e As DragEventArgs) Handles TreeViewMenuPersonal.DragEnter
        Try
            ' Only data carrying a TreeNode is accepted, so files or text dragged in from outside
            ' get no drop effect.
            If e.Data.GetDataPresent(GetType(TreeNode)) Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuPersonal_DragEnter event")
        End Try
    End Sub

    Private Sub TreeViewMenuShared_DragEnter(sender As Object, e As DragEventArgs) Handles TreeViewMenuShared.DragEnter
        Try
            ' For other roles Effect is not assigned here, and nothing else in this handler sets
            ' it.
            If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
                If e.Data.GetDataPresent(GetType(TreeNode)) Then
                    e.Effect = DragDropEffects.Move
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_DragEnter event")
        End Try
    End Sub

    Private Sub TreeViewMenuPersonal_DragOver(sender As Object, e As DragEventArgs) Handles TreeViewMenuPersonal.DragOver
        Try
            ' sender is the TreeView under the mouse; e.X and e.Y are screen coordinates and must
            ' be converted to client coordinates before GetNodeAt can find a node.
            Dim myTreeView As TreeView = CType(sender, TreeView)
            Dim clientPoint As Point = myTreeView.PointToClient(New Point(e.X, e.Y))
            Dim targetNode As TreeNode = myTreeView.GetNodeAt(clientPoint)

            If targetNode IsNot Nothing Then
                e.Effect = DragDropEffects.Move
                ' Selecting the hovered node shows the user the drop target; in the personal tree
                ' this also raises TreeViewMenuPersonal_AfterSelect for each node passed over.
                myTreeView.SelectedNode = targetNode
            Else
                ' Over empty space, such as below the last node, GetNodeAt returns Nothing and the
                ' drop is refused.
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuPersonal_DragOver event")
        End Try
    End Sub

    Private Sub TreeViewMenuShared_DragOver(sender As Object, e As DragEventArgs) Handles TreeViewMenuShared.DragOver
        Try
            ' The same role gate as ItemDrag and DragEnter; for other roles no target is
            ' highlighted.
            If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
                Dim myTreeView As TreeView = CType(sender, TreeView)
                Dim clientPoint As Point = myTreeView.PointToClient(New Point(e.X, e.Y))
                Dim targetNode As TreeNode = myTreeView.GetNodeAt(clientPoint)

                If targetNode IsNot Nothing Then
                    e.Effect = DragDropEffects.Move
                    myTreeView.SelectedNode = targetNode
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_DragOver event")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the drop, moves the node in the tree, then writes the positions of its new
    ''' siblings to the personal library.
    ''' </summary>
    Private Sub TreeViewMenuPersonal_DragDrop(sender As Object, e As DragEventArgs) Handles TreeViewMenuPersonal.DragDrop
        Try
            ' === CONTEXT ===
            ' Source TreeView = sender
            Dim myTreeView As TreeView = CType(sender, TreeView)

            ' Target node = React on mouse position
            Dim clientPoint As Point = myTreeView.PointToClient(New Point(e.X, e.Y))
            ' targetNode comes from the drop point, draggedNode from the data object set in
            ' ItemDrag.
            Dim targetNode As TreeNode = myTreeView.GetNodeAt(clientPoint)

            ' Source Node = Get dragged node
            Dim draggedNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

            ' Refuses drops on empty space, on the dragged node itself, and nodes from another
            ' TreeView, so a node dragged from the shared tree cannot land in the personal one.
            If draggedNode Is Nothing OrElse targetNode Is Nothing OrElse draggedNode Is targetNode OrElse draggedNode.TreeView IsNot myTreeView Then
                Return
            End If

            ' === BLOCK DROP IF TARGET IS CHILD OF DRAGGED ===
            Dim checkNode = targetNode
            ' Walking up from the target to the root finds the dragged node if the target lies
            ' inside it; without this a folder could be dropped into its own subtree and placed
            ' inside itself.
            While checkNode IsNot Nothing
                If checkNode Is draggedNode Then
                    Return
                End If
                checkNode = checkNode.Parent
            End While

            ' === REMOVE DRAG NODE ===
            Dim originalParent As TreeNode = draggedNode.Parent
            ' Parent and index are recorded before Remove so RestoreDraggedNode can put the node
            ' back.
            Dim originalIndex As Integer = draggedNode.Index
            ' Removing first means the indexes computed below refer to the list without the
            ' dragged node; children A, B, C with B dragged become A, C before GetInsertIndex
            ' runs.
            draggedNode.Remove()

            ' === DETERMINE PARENT & INSERT INDEX ===
            Dim newParentNode As TreeNode = Nothing
            Dim insertAt As Integer = 0

            ' A folder target takes the node as a child at the height-based index; a file target
            ' puts it among the file's siblings, or, at the top level, at the file's own index,
            ' which pushes that file down by one.
            If TypeOf targetNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                ' Target = Folder: insert inside it
                newParentNode = targetNode
                ' GetInsertIndex measures against the folder's own children, so the drop height
                ' picks a slot inside the folder.
                insertAt = GetInsertIndex(newParentNode, clientPoint.Y)
            Else
                ' Target = File: insert before or after it
                newParentNode = targetNode.Parent
                If newParentNode Is Nothing Then
                    insertAt = myTreeView.Nodes.IndexOf(targetNode)
                Else
                    insertAt = GetInsertIndex(newParentNode, clientPoint.Y)
                End If
            End If

            ' === MIXEDFOLDERS IN TREEVIEW IN DB ===
            Dim folderCount As Integer

            If newParentNode Is Nothing Then
                ' folderCount is the number of folder nodes among the destination's children,
                ' counted after the dragged node was removed.
                folderCount = myTreeView.Nodes.OfType(Of TreeNode)().Count(Function(n) TypeOf n.Tag Is VELBENO_LibrarySQL.FolderNode)
            Else
                folderCount = newParentNode.Nodes.OfType(Of TreeNode)().Count(Function(n) TypeOf n.Tag Is VELBENO_LibrarySQL.FolderNode)
            End If

            ' Folders stay ahead of items in every list: a folder is capped at folderCount and an
            ' item raised to it. With siblings F1, F2, I1, I2 (folderCount 2), an item aimed at
            ' index 0 lands at 2 and a folder aimed at 3 lands at 2.
            If TypeOf draggedNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                insertAt = Math.Min(insertAt, folderCount)
            Else
                insertAt = Math.Max(insertAt, folderCount)
            End If

            ' === INSERT NODE ===
            If newParentNode Is Nothing Then
                myTreeView.Nodes.Insert(insertAt, draggedNode)
            Else
                newParentNode.Nodes.Insert(insertAt, draggedNode)
                ' Expanding the new parent keeps the moved node visible.
                newParentNode.Expand()
            End If

            ' === UPDATE DATABASE: POSITIONS OF PARENT ===
            Dim parentID As Integer = If(TypeOf newParentNode?.Tag Is VELBENO_LibrarySQL.FolderNode, DirectCast(newParentNode.Tag, VELBENO_LibrarySQL.FolderNode).ID, 0)
            ' siblingNodes is the live collection, so it already contains the inserted node at its
            ' final index.
            Dim siblingNodes = If(newParentNode Is Nothing, myTreeView.Nodes, newParentNode.Nodes)

            ' This drop always saves to the personal library. The tree is already rearranged at
            ' this point. If the connection or library check fails, the node is put back where
            ' it was and the sub exits.
            Dim yourPath As String = My.Settings.LibraryPowerPointPersonalPath
            Dim yourIsPersonal As Boolean = True
            Dim yourMDB As String = My.Settings.LibraryPowerPointPersonalName


            ' Reconnect and check if connection is ok
            If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(yourIsPersonal, yourPath, False, False, "POWERPOINT", False) = False Then
                RestoreDraggedNode(draggedNode, originalParent, originalIndex, myTreeView)
                Exit Sub
            End If

            ' Reached only after isConnectionOK succeeded; the Using block closes the connection
            ' on the Exit Sub below as well.
            Using Connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                Connection.Open()
                ' If there is no TblSettings, give error message and exit, else check version
                If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(Connection, "POWERPOINT") = False Then
                    RestoreDraggedNode(draggedNode, originalParent, originalIndex, myTreeView)
                    Exit Sub
                End If
                ' Each sibling's loop index becomes its stored position under parentID, so
                ' positions are rewritten as 0, 1, 2 and so on. Only the destination list is
                ' renumbered; the list the node left keeps its stored values. Nodes whose Tag is
                ' neither FolderNode nor ItemNode are skipped but still use up an index.
                For i As Integer = 0 To siblingNodes.Count - 1
                    Dim node = siblingNodes(i)
                    If TypeOf node.Tag Is VELBENO_LibrarySQL.FolderNode Then
                        VELBENO_LibrarySQL.UpdateFolderInDatabase(DirectCast(node.Tag, VELBENO_LibrarySQL.FolderNode), Connection, parentID, i, yourMDB)
                        ' SaveDatabaseSignature runs after every single update, not once per drop.
                        VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                    ElseIf TypeOf node.Tag Is VELBENO_LibrarySQL.ItemNode Then
                        VELBENO_LibrarySQL.UpdateItemInDatabase(DirectCast(node.Tag, VELBENO_LibrarySQL.ItemNode), Connection, parentID, i, yourMDB)
                        VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                    End If
                Next
            End Using

            ' === SELECT NODE AGAIN ===
            myTreeView.SelectedNode = draggedNode

            ' === UPDATE COUNTERS ===
            VELBENO_LibrarySQL.UpdateNodeTextWithCountRecursive(myTreeView.Nodes)
        Catch ex As Exception
            ' RestoreDraggedNode is called only on the two check failures; an exception after
            ' draggedNode.Remove leaves the tree as it is at that moment.
            Log.Error(ex, "Error in TreeViewMenuPersonal_DragDrop event")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as TreeViewMenuPersonal_DragDrop, gated by ADMIN or EDITOR and writing to the
    ''' shared library settings instead.
    ''' </summary>
    Private Sub TreeViewMenuShared_DragDrop(sender As Object, e As DragEventArgs) Handles TreeViewMenuShared.DragDrop
        Try
            If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
                ' === CONTEXT ===
                ' Source TreeView = sender
                Dim myTreeView As TreeView = CType(sender, TreeView)

                ' Target node = React on mouse position
                Dim clientPoint As Point = myTreeView.PointToClient(New Point(e.X, e.Y))
                Dim targetNode As TreeNode = myTreeView.GetNodeAt(clientPoint)

                ' Source Node = Get dragged node
                Dim draggedNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

                ' Same guards as the personal drop; a node from the personal tree cannot land
                ' here.
                If draggedNode Is Nothing OrElse targetNode Is Nothing OrElse draggedNode Is targetNode OrElse draggedNode.TreeView IsNot myTreeView Then
                    Return
                End If

                ' === BLOCK DROP IF TARGET IS CHILD OF DRAGGED ===
                Dim checkNode = targetNode
                While checkNode IsNot Nothing
                    If checkNode Is draggedNode Then
                        Return
                    End If
                    checkNode = checkNode.Parent
                End While

                ' === REMOVE DRAG NODE ===
                Dim originalParent As TreeNode = draggedNode.Parent
                Dim originalIndex As Integer = draggedNode.Index
                draggedNode.Remove()

                ' === DETERMINE PARENT & INSERT INDEX ===
                Dim newParentNode As TreeNode = Nothing
                Dim insertAt As Integer = 0

                If TypeOf targetNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                    ' Target = Folder: insert inside it
                    newParentNode = targetNode
                    ' The index is chosen among the target folder's children after the dragged
                    ' node was removed.
                    insertAt = GetInsertIndex(newParentNode, clientPoint.Y)
                Else
                    ' Target = File: insert before or after it
                    newParentNode = targetNode.Parent
                    If newParentNode Is Nothing Then
                        insertAt = myTreeView.Nodes.IndexOf(targetNode)
                    Else
                        insertAt = GetInsertIndex(newParentNode, clientPoint.Y)
                    End If
                End If

                ' === MIXEDFOLDERS IN TREEVIEW IN DB ===
                Dim folderCount As Integer

                If newParentNode Is Nothing Then
                    folderCount = myTreeView.Nodes.OfType(Of TreeNode)().Count(Function(n) TypeOf n.Tag Is VELBENO_LibrarySQL.FolderNode)
                Else
                    folderCount = newParentNode.Nodes.OfType(Of TreeNode)().Count(Function(n) TypeOf n.Tag Is VELBENO_LibrarySQL.FolderNode)
                End If

                If TypeOf draggedNode.Tag Is VELBENO_LibrarySQL.FolderNode Then
                    ' The same folders-first rule as the personal drop, using the folder count of
                    ' the shared destination.
                    insertAt = Math.Min(insertAt, folderCount)
                Else
                    insertAt = Math.Max(insertAt, folderCount)
                End If

                ' === INSERT NODE ===
                If newParentNode Is Nothing Then
                    myTreeView.Nodes.Insert(insertAt, draggedNode)
                Else
                    newParentNode.Nodes.Insert(insertAt, draggedNode)
                    newParentNode.Expand()
                End If

                ' === UPDATE DATABASE: POSITIONS OF PARENT ===
                Dim parentID As Integer = If(TypeOf newParentNode?.Tag Is VELBENO_LibrarySQL.FolderNode, DirectCast(newParentNode.Tag, VELBENO_LibrarySQL.FolderNode).ID, 0)
                Dim siblingNodes = If(newParentNode Is Nothing, myTreeView.Nodes, newParentNode.Nodes)

                ' This drop always saves to the shared library. If a check below fails, the
                ' node is put back where it was and the sub exits.
                Dim yourPath As String = My.Settings.LibraryPowerPointSharedPath
                Dim yourIsPersonal As Boolean = False
                Dim yourMDB As String = My.Settings.LibraryPowerPointSharedName

                ' Reconnect and check if connection is ok
                If VELBENO_LibrarySQL.LibraryConnector.isConnectionOK(yourIsPersonal, yourPath, False, False, "POWERPOINT", False) = False Then
                    RestoreDraggedNode(draggedNode, originalParent, originalIndex, myTreeView)
                    Exit Sub
                End If

                Using Connection As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    Connection.Open()
                    ' If there is no TblSettings, give error message and exit, else check version
                    If VELBENO_LibrarySQL.LibraryConnector.isLibraryOK(Connection, "POWERPOINT") = False Then
                        RestoreDraggedNode(draggedNode, originalParent, originalIndex, myTreeView)
                        Exit Sub
                    End If
                    ' Same renumbering as the personal drop, here against the shared library: loop
                    ' index i is stored as the position under parentID.
                    For i As Integer = 0 To siblingNodes.Count - 1
                        Dim node = siblingNodes(i)
                        If TypeOf node.Tag Is VELBENO_LibrarySQL.FolderNode Then
                            VELBENO_LibrarySQL.UpdateFolderInDatabase(DirectCast(node.Tag, VELBENO_LibrarySQL.FolderNode), Connection, parentID, i, yourMDB)
                            VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                        ElseIf TypeOf node.Tag Is VELBENO_LibrarySQL.ItemNode Then
                            VELBENO_LibrarySQL.UpdateItemInDatabase(DirectCast(node.Tag, VELBENO_LibrarySQL.ItemNode), Connection, parentID, i, yourMDB)
                            VELBENO_LibrarySQL.LibraryConnector.SaveDatabaseSignature(Connection)
                        End If
                    Next
                End Using

                ' === SELECT NODE AGAIN ===
                myTreeView.SelectedNode = draggedNode

                ' === UPDATE COUNTERS ===
                VELBENO_LibrarySQL.UpdateNodeTextWithCountRecursive(myTreeView.Nodes)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TreeViewMenuShared_DragDrop event")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the index of the first child whose vertical midpoint lies below y, or the child
    ''' count when y is below all of them. With a child at Top 40 and Height 18 the midpoint is 49:
    ''' y 45 returns that child's index, and y 50 moves on to the next child. An empty parent gives
    ''' 0.
    ''' </summary>
    Private Function GetInsertIndex(parentNode As TreeNode, y As Integer) As Integer
        Dim insertIndex As Integer = 0
        Try
            Dim nodes = parentNode.Nodes

            For i As Integer = 0 To nodes.Count - 1
                Dim nodeBounds = nodes(i).Bounds
                ' / is floating-point division in Visual Basic, so an odd height of 17 gives a
                ' midpoint of Top + 8.5.
                If y < nodeBounds.Top + nodeBounds.Height / 2 Then
                    Return i
                End If
            Next
            insertIndex = nodes.Count
        Catch ex As Exception
            ' On an exception insertIndex is still 0, so the caller inserts first, subject to the
            ' folders-first adjustment.
            Log.Error(ex, "Error in GetInsertIndex function 1")
        End Try
        Return insertIndex
    End Function

    ''' <summary>
    ''' The same midpoint search over a bare collection, which fits top-level nodes; calls that pass
    ''' a TreeNode resolve to the other overload.
    ''' </summary>
    Private Function GetInsertIndex(nodes As TreeNodeCollection, y As Integer) As Integer
        Dim insertIndex As Integer = 0
        Try
            For i As Integer = 0 To nodes.Count - 1
                Dim nodeBounds = nodes(i).Bounds
                If y < nodeBounds.Top + nodeBounds.Height / 2 Then
                    Return i
                End If
            Next
            insertIndex = nodes.Count
        Catch ex As Exception
            Log.Error(ex, "Error in GetInsertIndex function 2")
        End Try
        Return insertIndex
    End Function

    ''' <summary>
    ''' Sets both image indexes of the personal tree's selected node from its ItemNode Type:
    ''' PRESENTATION 2, SLIDE 3, SHAPE 4, and 5 for IMAGE and IMAGE_FILE. Folder nodes and other
    ''' types keep their images.
    ''' </summary>
    Private Sub TreeViewMenuPersonal_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuPersonal.AfterSelect
        Try
            Dim myNode As TreeNode = e.Node
            If TypeOf myNode.Tag Is VELBENO_LibrarySQL.ItemNode Then
                Select Case CType(myNode.Tag, VELBENO_LibrarySQL.ItemNode).Type
                    Case "PRESENTATION"
                        ' Each index is written only when it differs, so reselecting a node does
                        ' not reassign an unchanged image.
                        If myNode.ImageIndex <> 2 Then myNode.ImageIndex = 2
                        If myNode.SelectedImageIndex <> 2 Then myNode.SelectedImageIndex = 2
                    Case "SLIDE"
                        If myNode.ImageIndex <> 3 Then myNode.ImageIndex = 3
                        If myNode.SelectedImageIndex <> 3 Then myNode.SelectedImageIndex = 3
                    Case "SHAPE"
                        If myNode.ImageIndex <> 4 Then myNode.ImageIndex = 4
                        If myNode.SelectedImageIndex <> 4 Then myNode.SelectedImageIndex = 4
                    Case "IMAGE"
                        If myNode.ImageIndex <> 5 Then myNode.ImageIndex = 5
                        If myNode.SelectedImageIndex <> 5 Then myNode.SelectedImageIndex = 5
                    Case "IMAGE_FILE"
                        If myNode.ImageIndex <> 5 Then myNode.ImageIndex = 5
                        If myNode.SelectedImageIndex <> 5 Then myNode.SelectedImageIndex = 5
                End Select
            End If
        Catch ex As Exception
            ' Errors are only logged; the selection itself has already happened.
            Log.Error(ex, "Error in TreeViewMenuPersonal_AfterSelect event")
        End Try
    End Sub
#End Region

End Class
