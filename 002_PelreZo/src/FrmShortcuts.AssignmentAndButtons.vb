' Clears shortcut assignments shown in LvShortcuts and resets the editing controls (CbxList,
' CbxCtrl, CbxShift, CbxAlt) to match. In each list item, the third sub-item (index 2) holds the
' key text and the check box marks whether it is set. The save and undo buttons call ShortcutsSave
' and ShortcutsLoad, showing a wait cursor and then a success or failure message box. Column
' widths in the list view are locked, and the load and closing handlers restore the default
' cursor.
Imports NLog

Partial Public Class FrmShortcuts
    Inherits System.Windows.Forms.Form

#Region "Shortcuts assignment"

    ''' <summary>
    ''' Delegates to the add-in's current instance; any exception is logged and swallowed, so
    ''' callers get no failure signal.
    ''' </summary>
    Private Sub ShortcutsAssignment()
        Try
            AddinModule.CurrentInstance.ShortcutAssignment()
        Catch ex As System.Exception
            Log.Error(ex, "Error during shortcut assignment userform sub")
        End Try
    End Sub

    Private Sub BtnDeleteShortcut_Click(sender As Object, e As EventArgs) Handles BtnDeleteShortcut.Click
        Log.InfoExtended("BEG", "BtnDeleteShortcut_Click")
        Try
            ' Walks every item and tests Selected, so several selected rows are cleared in one
            ' click; with none selected nothing changes, and the edit controls are reset only when
            ' at least one row is selected.
            For Each SelectedShortcuts As ListViewItem In LvShortcuts.Items
                If SelectedShortcuts.Selected Then
                    SelectedShortcuts.SubItems(2).Text = ""
                    CbxList.SelectedIndex = -1
                    CbxCtrl.Checked = False
                    CbxShift.Checked = False
                    CbxAlt.Checked = False
                    SelectedShortcuts.Checked = False
                End If
            Next
            LvShortcuts.Focus()
        Catch ex As System.Exception
            Log.Error(ex, "Error in BtnDeleteShortcut_Click event")
        End Try
        Log.InfoExtended("END", "BtnDeleteShortcut_Click")
    End Sub

    Private Sub BtnDeleteAllShortcuts_Click(sender As Object, e As EventArgs) Handles BtnDeleteAllShortcuts.Click
        Log.InfoExtended("BEG", "BtnDeleteAllShortcuts_Click")
        Try
            ' Every row is cleared regardless of selection, and the edit controls are reset once
            ' after the loop rather than per row.
            For Each SelectedShortcuts As ListViewItem In LvShortcuts.Items
                SelectedShortcuts.SubItems(2).Text = ""
                SelectedShortcuts.Checked = False
            Next
            CbxList.SelectedIndex = -1
            CbxCtrl.Checked = False
            CbxShift.Checked = False
            CbxAlt.Checked = False
            LvShortcuts.Focus()
        Catch ex As System.Exception
            Log.Error(ex, "Error in BtnDeleteAllShortcuts_Click event")
        End Try
        Log.InfoExtended("END", "BtnDeleteAllShortcuts_Click")
    End Sub

#End Region


#Region "Settings - Shortcuts"

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Try
            ' The wait cursor is restored in Finally whether the reload succeeds or throws.
            Cursor.Current = Cursors.WaitCursor
            ShortcutsLoad()
            MsgBox(VELBENO_Language.MsgSettingsReload, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)

        Catch ex As System.Exception
            Log.Error(ex, "Error in BtnUndo_Click event")
            MsgBox(VELBENO_Language.MsgSettingsReloadError, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Log.InfoExtended("BEG", "BtnSave_Click")
        Try
            Cursor.Current = Cursors.WaitCursor
            ShortcutsSave()
            ' Tooltips are refreshed only after ShortcutsSave returns without throwing; a failure
            ' skips this and shows the error message instead.
            AddinModule.CurrentInstance.RibbonButtonTooltipLoad()
            MsgBox(VELBENO_Language.MsgSettingsShortcutsSaved, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)

        Catch ex As System.Exception
            Log.Error(ex, "Error in BtnSave_Click event")
            MsgBox(VELBENO_Language.MsgSettingsSaveError, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnSave_Click")
    End Sub

#End Region


#Region "Forbid changing listview column width"

    'Bloquer le changement de largeur des colonnes
    Private Sub LvShortcuts_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles LvShortcuts.ColumnWidthChanging
        ' Cancelling alone would leave the dragged value in NewWidth; setting it back to the
        ' current width keeps the column unchanged.
        e.Cancel = True
        e.NewWidth = LvShortcuts.Columns(e.ColumnIndex).Width
    End Sub

#End Region

#Region "Cursor"

    Private Sub FrmShortcuts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resets the cursor so that no wait cursor carries into the form when it opens; both
        ' closing handlers do the same on exit.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmShortcuts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmShortcuts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
