' Handles tag editing and removal plus reordering of the personal and shared menu trees, in the
' list box and in the SQLite library. Up/Down buttons and drag-and-drop both rebuild positions,
' then write them back through LibraryConnector. Each database change follows the same order:
' isConnectionOK with the personal or shared path, open a connection from LibraryConnectionString,
' isLibraryOK, update, then SaveDatabaseSignature. The form fields clickedNode and UserRole are
' shared state. clickedNode picks the node and tree for the buttons, and UserRole gates every drag
' handler on the shared tree.
Imports System.Data.SQLite
Imports System.Text.RegularExpressions


Partial Public Class FrmLibraryExcel
   Inherits System.Windows.Forms.Form

#Region "FRMLIBRARYEXCEL TAG"

   ''' <summary>
   ''' Renames the selected tag in the list box only; no database call is made here. Cancelling the
   ''' InputBox returns an empty string, which fails the Trim check, so nothing changes.
   ''' </summary>
   Private Sub btnTagEdit_Click(sender As Object, e As EventArgs) Handles btnTagEdit.Click
      Log.InfoExtended("BEG", "btnTagEdit_Click")
      Try
         If lboxTags.SelectedIndex >= 0 Then
            Dim oldTag = lboxTags.SelectedItem.ToString
            Dim newTag As String = InputBox(VELBENO_Language.LibInputBoxEditTag, VELBENO_Language.MsgBoxTITLE, oldTag)

            If newTag Like "*[<>:""/\\|?*]*" OrElse Regex.IsMatch(newTag, "(https?:\/\/|www\.)", RegexOptions.IgnoreCase) OrElse Regex.IsMatch(newTag, "^[a-zA-Z]:\\") OrElse newTag.StartsWith("\\") Then
               MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            ElseIf newTag.Trim <> "" Then
               ' Tags are stored lowercase. If the new text differs from the old one only by case,
               ' e.g. "Sales" to "sales", the whole update is skipped.
               Dim finalTag = newTag.ToLower
               If Not String.Equals(oldTag, finalTag, StringComparison.OrdinalIgnoreCase) Then
                  Dim i As Integer
                  ' Duplicate check ignores case and skips the row being edited, so renaming a tag
                  ' to its own text is never reported as a duplicate.
                  For i = 0 To lboxTags.Items.Count - 1
                     If i <> lboxTags.SelectedIndex Then
                        If lboxTags.Items(i).ToString.ToLower = finalTag Then
                           MsgBox(VELBENO_Language.LibMsgTagDuplicateError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                           ' Exit Try leaves the list unchanged and goes straight to the END log
                           ' line.
                           Exit Try
                        End If
                     End If
                  Next
                  lboxTags.Items(lboxTags.SelectedIndex) = finalTag

                  ' Re-sorts the whole list after the rename with LogicalStringCompare, so the
                  ' edited tag moves to its ordered position. Clearing and refilling the list
                  ' drops the current selection.
                  Dim alphabeticalTags = lboxTags.Items.Cast(Of String).OrderBy(Function(s) s, Comparer(Of String).Create(Function(a, b) LogicalStringCompare(a, b))).ToArray()
                  lboxTags.Items.Clear()
                  lboxTags.Items.AddRange(alphabeticalTags)

               End If
            End If
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in btnTagEdit_Click event")
         MsgBox(VELBENO_Language.LibMsgTagEditError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
      End Try
      Log.InfoExtended("END", "btnTagEdit_Click")
   End Sub

   Private Sub btnTagRemove_Click(sender As Object, e As EventArgs) Handles btnTagRemove.Click
      Log.InfoExtended("BEG", "btnTagRemove_Click")
      Try
         If lboxTags.SelectedIndex >= 0 Then
            ' Removes from the list box only. With nothing selected, SelectedIndex is -1 and the
            ' click does nothing.
            lboxTags.Items.RemoveAt(lboxTags.SelectedIndex)
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in btnTagRemove_Click event")
         MsgBox(VELBENO_Language.LibMsgTagRemoveError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
      End Try
      Log.InfoExtended("END", "btnTagRemove_Click")
   End Sub

#End Region

#Region "FRMLIBRARYEXCEL MENU NAV"

#Region "PERSONAL"

   ''' <summary>
   ''' Moves clickedNode up one step. The tree that owns the node decides whether the personal or
   ''' the shared settings are used. Nothing happens when no node has been clicked yet.
   ''' </summary>
   Private Sub BtnUpPersonal_Click(sender As Object, e As EventArgs) Handles BtnUpPersonal.Click
      Log.InfoExtended("BEG", "BtnUpPersonal_Click")
      Try
         If clickedNode IsNot Nothing Then
            Dim LOC_DB_Path As String
            Dim LOC_DB_Name As String
            Dim LOC_isPersonnal As Boolean
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
               LOC_DB_Path = My.Settings.LibraryExcelPersonalPath
               LOC_DB_Name = My.Settings.LibraryExcelPersonalName
               LOC_isPersonnal = True
            Else
               LOC_DB_Path = My.Settings.LibraryExcelSharedPath
               LOC_DB_Name = My.Settings.LibraryExcelSharedName
               LOC_isPersonnal = False
            End If

            ' The connection string comes from LibraryConnectionString, not from LOC_DB_Path. The
            ' path only feeds isConnectionOK, which must succeed first.
            If LibraryConnector.isConnectionOK(LOC_isPersonnal, LOC_DB_Path, False, False, "EXCEL", False) Then

               Using V_cnDataState As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                  V_cnDataState.Open()
                  If LibraryConnector.isLibraryOK(V_cnDataState, "EXCEL") Then
                     ' True means up; the Down handler passes False. The database name is handed
                     ' to MoveNode, and the signature is saved only after the move returns without
                     ' throwing.
                     MoveNode(clickedNode, True, clickedNode.TreeView, V_cnDataState, LOC_DB_Name)
                     LibraryConnector.SaveDatabaseSignature(V_cnDataState)
                  End If
               End Using
            End If
         End If

      Catch ex As Exception
         Log.Error(ex, "Error in BtnUpPersonal_Click event")
      End Try
      Log.InfoExtended("END", "BtnUpPersonal_Click")
   End Sub

   ''' <summary>
   ''' Mirror of the Up handler, differing only in the False direction flag passed to MoveNode.
   ''' </summary>
   Private Sub BtnDownPersonal_Click(sender As Object, e As EventArgs) Handles BtnDownPersonal.Click
      Log.InfoExtended("BEG", "BtnDownPersonal_Click")
      Try
         If clickedNode IsNot Nothing Then
            Dim LOC_DB_Path As String
            Dim LOC_DB_Name As String
            Dim LOC_isPersonnal As Boolean
            If clickedNode.TreeView.Name = "TreeViewMenuPersonal" Then
               LOC_DB_Path = My.Settings.LibraryExcelPersonalPath
               LOC_DB_Name = My.Settings.LibraryExcelPersonalName
               LOC_isPersonnal = True
            Else
               LOC_DB_Path = My.Settings.LibraryExcelSharedPath
               LOC_DB_Name = My.Settings.LibraryExcelSharedName
               LOC_isPersonnal = False
            End If

            If LibraryConnector.isConnectionOK(LOC_isPersonnal, LOC_DB_Path, False, False, "EXCEL", False) Then

               Using V_cnDataState As New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                  V_cnDataState.Open()
                  If LibraryConnector.isLibraryOK(V_cnDataState, "EXCEL") Then
                     MoveNode(clickedNode, False, clickedNode.TreeView, V_cnDataState, LOC_DB_Name)
                     LibraryConnector.SaveDatabaseSignature(V_cnDataState)
                  End If
               End Using
            End If
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in BtnDownPersonal_Click event")
      End Try
      Log.InfoExtended("END", "BtnDownPersonal_Click")
   End Sub

   'Create menu drag and drop

   Private Sub TreeViewMenuPersonal_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeViewMenuPersonal.ItemDrag
      Try
         ' Root nodes (no Parent) cannot be dragged, so top-level entries keep their place in the
         ' personal tree.
         If CType(e.Item, TreeNode).Parent IsNot Nothing Then
            DoDragDrop(e.Item, DragDropEffects.Move)
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuPersonal_ItemDrag event")
      End Try
   End Sub

   Private Sub TreeViewMenuShared_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeViewMenuShared.ItemDrag
      Try
         If CType(e.Item, TreeNode).Parent IsNot Nothing Then
            ' The shared tree starts a drag only for the ADMIN or EDITOR roles; other roles get no
            ' drag at all.
            If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
               DoDragDrop(e.Item, DragDropEffects.Move)
            End If
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuShared_ItemDrag event")
      End Try
   End Sub

   Private Sub TreeViewMenuPersonal_DragEnter(sender As Object, e As DragEventArgs) Handles TreeViewMenuPersonal.DragEnter
      Try
         ' Only a TreeNode payload is accepted. Files or text dragged in from outside show the
         ' no-drop cursor.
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
         ' For other roles Effect is left untouched here. DragOver and DragDrop also check the
         ' role, so no move happens.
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
         Dim targetTreeView = CType(sender, TreeView)
         Dim targetPoint As Point = targetTreeView.PointToClient(New Point(e.X, e.Y))
         ' GetNodeAt needs client coordinates, while e.X and e.Y are screen coordinates, hence
         ' PointToClient.
         Dim targetNode As TreeNode = targetTreeView.GetNodeAt(targetPoint)

         If targetNode IsNot Nothing Then
            e.Effect = DragDropEffects.Move
            ' Selecting the node under the cursor highlights the drop target while dragging. Empty
            ' space below the last node gives None.
            targetTreeView.SelectedNode = targetNode
         Else
            e.Effect = DragDropEffects.None
         End If

      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuPersonal_DragOver event")
      End Try
   End Sub

   Private Sub TreeViewMenuShared_DragOver(sender As Object, e As DragEventArgs) Handles TreeViewMenuShared.DragOver
      Try
         If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
            Dim targetTreeView = CType(sender, TreeView)
            Dim targetPoint As Point = targetTreeView.PointToClient(New Point(e.X, e.Y))
            Dim targetNode As TreeNode = targetTreeView.GetNodeAt(targetPoint)

            If targetNode IsNot Nothing Then
               e.Effect = DragDropEffects.Move
               targetTreeView.SelectedNode = targetNode
            Else
               e.Effect = DragDropEffects.None
            End If
         End If

      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuShared_DragOver event")
      End Try
   End Sub

   ''' <summary>
   ''' Reorders the personal tree. The node is moved in the UI first, then every sibling at the
   ''' destination is rewritten to the database with its new position.
   ''' </summary>
   Private Sub TreeViewMenuPersonal_DragDrop(sender As Object, e As DragEventArgs) Handles TreeViewMenuPersonal.DragDrop
      Try
         Dim targetTreeView = CType(sender, TreeView)
         Dim targetPoint As Point = targetTreeView.PointToClient(New Point(e.X, e.Y))
         Dim targetNode As TreeNode = targetTreeView.GetNodeAt(targetPoint)
         Dim draggedNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

         ' Dropping onto empty space or onto the node itself is ignored.
         If draggedNode Is Nothing OrElse targetNode Is Nothing OrElse draggedNode Is targetNode Then Return
         ' Nodes from the other tree are not accepted.
         If draggedNode.TreeView IsNot targetTreeView Then Return

         ' Walks up from the target through its ancestors. If the dragged node is among them, the
         ' drop would put a folder inside its own subtree, so it is refused.
         Dim tempNode = targetNode
         While tempNode IsNot Nothing
            If tempNode Is draggedNode Then
               Return
            End If
            tempNode = tempNode.Parent
         End While

         ' Parent and index are captured before Remove so RestoreDraggedNode can put the node back
         ' if the database is unreachable. Removing first also keeps the dragged node out of the
         ' sibling counts below.
         Dim originalParent As TreeNode = draggedNode.Parent
         Dim originalIndex As Integer = draggedNode.Index
         draggedNode.Remove()

         Dim insertionParent As TreeNode = Nothing
         Dim insertionIndex As Integer = 0

         ' Dropping on a folder inserts inside it, placed by cursor height. Dropping on an item
         ' inserts among that item's siblings.
         If TypeOf targetNode.Tag Is FolderNode Then
            insertionParent = targetNode
            insertionIndex = GetInsertIndex(insertionParent, targetPoint.Y)
         Else
            insertionParent = targetNode.Parent
            If insertionParent Is Nothing Then
               ' At root level the node takes the target's index rather than a height-based
               ' position.
               insertionIndex = targetTreeView.Nodes.IndexOf(targetNode)
            Else
               insertionIndex = GetInsertIndex(insertionParent, targetPoint.Y)
            End If
         End If

         ' Counts folders at the destination. Folders must stay ahead of items, so this count is
         ' the boundary between the two groups.
         Dim dossiersInserables As Integer
         If insertionParent Is Nothing Then
            dossiersInserables = targetTreeView.Nodes.OfType(Of TreeNode).Count(Function(n) TypeOf n.Tag Is FolderNode)
         Else
            dossiersInserables = insertionParent.Nodes.OfType(Of TreeNode).Count(Function(n) TypeOf n.Tag Is FolderNode)
         End If

         ' Clamps the index to that boundary. Example: 3 folders and 2 items; an item dropped at
         ' index 1 becomes Max(1,3)=3, just after the folders, and a folder dropped at index 5
         ' becomes Min(5,3)=3, the last folder slot.
         If TypeOf draggedNode.Tag Is FolderNode Then
            insertionIndex = Math.Min(insertionIndex, dossiersInserables)
         Else
            insertionIndex = Math.Max(insertionIndex, dossiersInserables)
         End If

         If insertionParent Is Nothing Then
            targetTreeView.Nodes.Insert(insertionIndex, draggedNode)
         Else
            insertionParent.Nodes.Insert(insertionIndex, draggedNode)
            insertionParent.Expand()
         End If

         ' Root-level siblings get parent ID 0. Otherwise the folder's own ID becomes the parent
         ' of every sibling written below.
         Dim parentId As Integer = If(TypeOf insertionParent?.Tag Is FolderNode, CType(insertionParent.Tag, FolderNode).ID, 0)
         Dim siblingsCollection = If(insertionParent Is Nothing, targetTreeView.Nodes, insertionParent.Nodes)

         Dim dbPath = My.Settings.LibraryExcelPersonalPath
         ' If the personal library is unavailable, the node is put back so the tree still matches
         ' the database.
         If Not LibraryConnector.isConnectionOK(True, dbPath, False, False, "EXCEL", False) Then
            RestoreDraggedNode(draggedNode, originalParent, originalIndex, targetTreeView)
            Return
         End If

         Dim dbName = My.Settings.LibraryExcelPersonalName

         Using connection As SQLiteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
            connection.Open()
            If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then
               RestoreDraggedNode(draggedNode, originalParent, originalIndex, targetTreeView)
               Return
            End If

            ' Each sibling's collection index k is stored as its position, so the whole level is
            ' renumbered, not just the moved node. Nodes whose Tag is neither FolderNode nor
            ' ItemNode are skipped but still take up an index.
            For k As Integer = 0 To siblingsCollection.Count - 1
               Dim childNode = siblingsCollection(k)
               If TypeOf childNode.Tag Is FolderNode Then
                  UpdateFolderInDatabase(CType(childNode.Tag, FolderNode), connection, parentId, k, dbName)
                  ' The signature is saved after every single update, not once per drop.
                  LibraryConnector.SaveDatabaseSignature(connection)
               ElseIf TypeOf childNode.Tag Is ItemNode Then
                  UpdateItemInDatabase(CType(childNode.Tag, ItemNode), connection, parentId, k, dbName)
                  LibraryConnector.SaveDatabaseSignature(connection)
               End If
            Next
         End Using

         ' An exception in the update loop is only logged, and the node keeps its new place in the
         ' tree. Count labels are refreshed for the whole tree, since both the old and new parent
         ' may have changed.
         targetTreeView.SelectedNode = draggedNode
         UpdateNodeTextWithCountRecursive(targetTreeView.Nodes)
      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuPersonal_DragDrop event")
      End Try
   End Sub

   ''' <summary>
   ''' Same steps as the personal handler, but limited to ADMIN or EDITOR and using the shared path,
   ''' name and isConnectionOK flag False.
   ''' </summary>
   Private Sub TreeViewMenuShared_DragDrop(sender As Object, e As DragEventArgs) Handles TreeViewMenuShared.DragDrop
      Try
         If UserRole = "ADMIN" Or UserRole = "EDITOR" Then
            Dim targetTreeView = CType(sender, TreeView)
            Dim targetPoint As Point = targetTreeView.PointToClient(New Point(e.X, e.Y))
            Dim targetNode As TreeNode = targetTreeView.GetNodeAt(targetPoint)
            Dim draggedNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

            ' Nodes dragged from the personal tree are rejected by the TreeView check below, so
            ' the two libraries never exchange nodes.
            If draggedNode Is Nothing OrElse targetNode Is Nothing OrElse draggedNode Is targetNode Then Return
            ' Nodes from the other tree are not accepted.
            If draggedNode.TreeView IsNot targetTreeView Then Return

            Dim tempNode = targetNode
            While tempNode IsNot Nothing
               If tempNode Is draggedNode Then
                  Return
               End If
               tempNode = tempNode.Parent
            End While

            Dim originalParent As TreeNode = draggedNode.Parent
            Dim originalIndex As Integer = draggedNode.Index
            draggedNode.Remove()

            Dim insertionParent As TreeNode = Nothing
            Dim insertionIndex As Integer = 0

            If TypeOf targetNode.Tag Is FolderNode Then
               insertionParent = targetNode
               insertionIndex = GetInsertIndex(insertionParent, targetPoint.Y)
            Else
               insertionParent = targetNode.Parent
               If insertionParent Is Nothing Then
                  insertionIndex = targetTreeView.Nodes.IndexOf(targetNode)
               Else
                  insertionIndex = GetInsertIndex(insertionParent, targetPoint.Y)
               End If
            End If

            Dim dossiersInserables As Integer
            If insertionParent Is Nothing Then
               dossiersInserables = targetTreeView.Nodes.OfType(Of TreeNode).Count(Function(n) TypeOf n.Tag Is FolderNode)
            Else
               dossiersInserables = insertionParent.Nodes.OfType(Of TreeNode).Count(Function(n) TypeOf n.Tag Is FolderNode)
            End If

            If TypeOf draggedNode.Tag Is FolderNode Then
               insertionIndex = Math.Min(insertionIndex, dossiersInserables)
            Else
               insertionIndex = Math.Max(insertionIndex, dossiersInserables)
            End If

            If insertionParent Is Nothing Then
               targetTreeView.Nodes.Insert(insertionIndex, draggedNode)
            Else
               insertionParent.Nodes.Insert(insertionIndex, draggedNode)
               insertionParent.Expand()
            End If

            Dim parentId As Integer = If(TypeOf insertionParent?.Tag Is FolderNode, CType(insertionParent.Tag, FolderNode).ID, 0)
            Dim siblingsCollection = If(insertionParent Is Nothing, targetTreeView.Nodes, insertionParent.Nodes)

            Dim dbPath = My.Settings.LibraryExcelSharedPath
            If Not LibraryConnector.isConnectionOK(False, dbPath, False, False, "EXCEL", False) Then
               RestoreDraggedNode(draggedNode, originalParent, originalIndex, targetTreeView)
               Return
            End If

            Dim dbName = My.Settings.LibraryExcelSharedName

            Using connection As SQLiteConnection = New SQLiteConnection(VELBENO_Language.LibraryConnectionString)
               connection.Open()
               If Not LibraryConnector.isLibraryOK(connection, "EXCEL") Then
                  RestoreDraggedNode(draggedNode, originalParent, originalIndex, targetTreeView)
                  Return
               End If

               For k As Integer = 0 To siblingsCollection.Count - 1
                  Dim childNode = siblingsCollection(k)
                  If TypeOf childNode.Tag Is FolderNode Then
                     UpdateFolderInDatabase(CType(childNode.Tag, FolderNode), connection, parentId, k, dbName)
                     LibraryConnector.SaveDatabaseSignature(connection)
                  ElseIf TypeOf childNode.Tag Is ItemNode Then
                     UpdateItemInDatabase(CType(childNode.Tag, ItemNode), connection, parentId, k, dbName)
                     LibraryConnector.SaveDatabaseSignature(connection)
                  End If
               Next
            End Using

            targetTreeView.SelectedNode = draggedNode
            UpdateNodeTextWithCountRecursive(targetTreeView.Nodes)
         End If
      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuShared_DragDrop event")
      End Try
   End Sub

   ''' <summary>
   ''' Returns the index of the first child whose vertical midpoint lies below y, or Count if y is
   ''' under all of them. If an exception occurs, it returns 0.
   ''' </summary>
   Private Function GetInsertIndex(parentNode As TreeNode, y As Integer) As Integer
      Dim LOC_Index As Integer = 0

      Try
         Dim siblings As TreeNodeCollection = parentNode.Nodes
         For i As Integer = 0 To siblings.Count - 1
            Dim rect As Rectangle = siblings(i).Bounds
            ' The / operator gives a Double, so the midpoint is not truncated. Example: rows at
            ' Top 0 and 16 with Height 16 have midpoints 8 and 24; y=20 fails the first and passes
            ' the second, giving 1.
            If y < rect.Top + rect.Height / 2 Then
               Return i
            End If
         Next

         ' Past every midpoint the index is Count, which means appending after the last child.
         LOC_Index = siblings.Count
      Catch ex As Exception
         Log.Error(ex, "Error in GetInsertIndex function 1")
      End Try
      Return LOC_Index
   End Function

   ''' <summary>
   ''' Same midpoint rule as the overload above, applied directly to a node collection such as a
   ''' TreeView's root Nodes.
   ''' </summary>
   Private Function GetInsertIndex(nodes As TreeNodeCollection, y As Integer) As Integer
      Dim LOC_Index As Integer = 0

      Try
         For i As Integer = 0 To nodes.Count - 1
            Dim rect As Rectangle = nodes(i).Bounds
            If y < rect.Top + rect.Height / 2 Then
               Return i
            End If
         Next
         LOC_Index = nodes.Count
      Catch ex As Exception
         Log.Error(ex, "Error in GetInsertIndex function 2")
      End Try
      Return LOC_Index
   End Function

   'END OF create menu drag and drop
   Private Sub TreeViewMenuPersonal_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewMenuPersonal.AfterSelect
      Try
         Dim node As TreeNode = e.Node

         ' Sets the icon from the item's Type each time a node is selected. Folder nodes and
         ' unknown types keep their current images.
         If TypeOf node.Tag Is ItemNode Then

            Dim itemNode As ItemNode = CType(node.Tag, ItemNode)
            Dim type As String = itemNode.Type

            Select Case type
               Case "WORKBOOK"
                  ' Assigns only when the value differs, so an unchanged icon is not set again.
                  ' ImageIndex and SelectedImageIndex are kept equal, so the icon stays the same
                  ' when selected.
                  If node.ImageIndex <> 2 Then
                     node.ImageIndex = 2
                  End If
                  If node.SelectedImageIndex <> 2 Then
                     node.SelectedImageIndex = 2
                  End If
               Case "RANGE"
                  If node.ImageIndex <> 3 Then
                     node.ImageIndex = 3
                  End If
                  If node.SelectedImageIndex <> 3 Then
                     node.SelectedImageIndex = 3
                  End If
               Case "SHAPE"
                  If node.ImageIndex <> 4 Then
                     node.ImageIndex = 4
                  End If
                  If node.SelectedImageIndex <> 4 Then
                     node.SelectedImageIndex = 4
                  End If
               Case "IMAGE"
                  If node.ImageIndex <> 5 Then
                     node.ImageIndex = 5
                  End If
                  If node.SelectedImageIndex <> 5 Then
                     node.SelectedImageIndex = 5
                  End If
               ' IMAGE_FILE uses the same image index, 5, as IMAGE.
               Case "IMAGE_FILE"
                  If node.ImageIndex <> 5 Then
                     node.ImageIndex = 5
                  End If
                  If node.SelectedImageIndex <> 5 Then
                     node.SelectedImageIndex = 5
                  End If
            End Select

         End If
      Catch ex As Exception
         Log.Error(ex, "Error in TreeViewMenuPersonal_AfterSelect event")
      End Try
   End Sub


#End Region

#End Region
End Class
