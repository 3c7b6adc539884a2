' Fills a combo box with one text entry per image in an image list and sizes it to those images.
' Also builds a font from a name, a size and four style check boxes.
Imports NLog

Partial Public Class FrmChtScenarios
    Inherits Form

#Region "Patterns"

    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)
        Try
            cbx.Items.Clear()

            ' The array is sized to the image count. An empty image list gives a zero-length
            ' array, so no entries are added.
            Dim items(img.Images.Count - 1) As String
            For row As Integer = 0 To img.Images.Count - 1
                ' Entries are placeholder text whose index matches the image's position in the
                ' list.
                items(row) = "Item " & row.ToString
            Next

            With cbx
                .Items.AddRange(items)
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DrawMode = DrawMode.OwnerDrawVariable

                ' Line-style lists use exactly the image width, while other lists add 25 pixels.
                If line Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If

                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                .MaxDropDownItems = 5
            End With
        Catch e As Exception
            ' The exception is logged and not rethrown, so the combo box may be left partly
            ' configured.
            Log.Error(e, "Error while loading patterns")
        End Try
    End Sub

#End Region

#Region "Fonts"

    Private Function FontCreator(Name As String, Size As Single, Bold As CheckBox, Italic As CheckBox,
                                 Underline As CheckBox,
                                 Strikeout As CheckBox) As Object
        ' Each flag stays Regular, which is zero, unless its box is checked. OR-ing them therefore
        ' keeps only the checked styles, so checking Bold and Underline gives Bold Or Underline.
        Dim FntStyleB As FontStyle = FontStyle.Regular
        Dim FntStyleI As FontStyle = FontStyle.Regular
        Dim FntStyleU As FontStyle = FontStyle.Regular
        Dim FntStyleS As FontStyle = FontStyle.Regular

        If Bold.Checked Then
            FntStyleB = FontStyle.Bold
        End If

        If Italic.Checked Then
            FntStyleI = FontStyle.Italic
        End If

        If Underline.Checked Then
            FntStyleU = FontStyle.Underline
        End If

        If Strikeout.Checked Then
            FntStyleS = FontStyle.Strikeout
        End If

        Dim FntStyle As FontStyle = FntStyleB Or FntStyleI Or FntStyleU Or FntStyleS

        ' The font is returned as Object, so callers must cast it to Font.
        Return New Font(Name, Size, FntStyle)
    End Function

#End Region
End Class
