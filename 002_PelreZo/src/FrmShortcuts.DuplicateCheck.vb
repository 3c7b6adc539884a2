' Finds shortcut keys assigned to more than one row of LvShortcuts and asks whether to save
' anyway, returning True only on Yes. Rows with an empty third column are skipped; the rest are
' recorded both as keys and as "name / column 1 / key" lines, then every line whose key repeats is
' gathered, grouped by key, into the message.
Imports System.Windows.Forms
Imports NLog

Partial Public Class FrmShortcuts
    Inherits System.Windows.Forms.Form

    Private Function ShortcutDuplicateList() As Boolean

        ' These lists are filled together, so index i refers to the same row in both.
        Dim duplicateShortcuts As New List(Of String)
        Dim duplicateShortcutsDEV As New List(Of String)
        Dim duplicateShortcutsDEVr As New List(Of String)
        Dim duplicateShortcutsDEVf As New List(Of String)
        Dim duplicateShortcutsDEVfin As New List(Of String)
        Dim FinalList As String = ""

        Try

            For Each item As ListViewItem In LvShortcuts.Items
                If item.SubItems(2).Text <> "" Then
                    ' A key seen before counts as repeated; with keys A, B, A, only A lands here.
                    If duplicateShortcutsDEV.Contains(item.SubItems(2).Text) Then

                        duplicateShortcutsDEVf.Add(item.SubItems(2).Text)

                    End If

                    duplicateShortcutsDEV.Add(item.SubItems(2).Text)
                    duplicateShortcuts.Add(item.Text & " / " & item.SubItems(1).Text & " / " & item.SubItems(2).Text)
                End If

            Next

            ' A key used three times is added twice above; Distinct keeps its rows from being
            ' listed twice.
            duplicateShortcutsDEVfin = duplicateShortcutsDEVf.Distinct().ToList()

            For Each x In duplicateShortcutsDEVfin
                For i As Integer = 0 To duplicateShortcuts.Count - 1
                    If duplicateShortcutsDEV(i) = x Then
                        duplicateShortcutsDEVr.Add(duplicateShortcuts(i))

                    End If
                Next
            Next

            FinalList = String.Join(Environment.NewLine, duplicateShortcutsDEVr.ToArray())

        Catch ex As Exception
            ' After an error, FinalList stays empty but the prompt still appears.
            Log.Error(ex, "Error in shortcut duplicate lister")


        End Try


        If CStr(MsgBox(VELBENO_Language.MsgShortcutsDuplicateSave & Environment.NewLine & Environment.NewLine & FinalList & Environment.NewLine & Environment.NewLine & VELBENO_Language.MsgShortcutsDuplicateSaveEnd, MsgBoxStyle.Question + MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE)) = vbYes Then

            Return True

        Else

            Return False

        End If

    End Function
End Class
