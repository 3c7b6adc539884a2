' Event handlers for the table-format form that keep its controls and the table preview in step. A
' fill-pattern combo box is owner-drawn from an image list. Border, font, alignment, number-format
' and pattern controls each forward their change to a matching setup routine and then call
' RefreshImage. Border sides are identified by the integers 0 to 4 (left, right, top, bottom,
' middle), and the same numbering is used by the undo path. Undo reloads the saved settings,
' pushes them back through the RETURN routines and repaints once at the end.
Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

#Region "ADD PATTERN ON COMBOBOX (From Code)"
    ''' <summary>
    ''' Adds one placeholder text item per image ("Item 0", "Item 1", ...), so that item index
    ''' equals image index for the owner-draw handlers. With an empty image list the array is sized
    ''' -1, which gives an empty array, so no items are added.
    ''' </summary>
    Private Sub PatternsFillLoad(cbx As ComboBox, img As ImageList, line As Boolean) 'Patterns fill
        Try
            cbx.Items.Clear()
            Dim items(img.Images.Count - 1) As String
            For i As Integer = 0 To img.Images.Count - 1 Step 1
                items(i) = "Item " & i.ToString
            Next
            With cbx
                .Items.AddRange(items)
                ' DropDownList stops free text entry, and OwnerDrawVariable makes the combo box
                ' raise MeasureItem and DrawItem for each item.
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DrawMode = DrawMode.OwnerDrawVariable
                ' When line is True the box is exactly one image wide; otherwise it gets 25 extra
                ' pixels beside the image, for example 125 for a 100-pixel image.
                If line = True Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If
                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                .MaxDropDownItems = 5
            End With
        Catch ex As Exception
            Log.Error(ex, "Error while loading patterns")
        End Try
    End Sub

    Private Sub CbxFillPattern_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern.KeyPress
        e.Handled = True ' Ignora tutti i tasti premuti nella ComboBox
    End Sub

    ''' <summary>
    ''' Always draws from ImageListPatternScenarios, whatever list was passed to PatternsFillLoad,
    ''' so CbxFillPattern must be filled from that list or the indexes won't match.
    ''' </summary>
    Private Sub CbxFillPattern_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern.DrawItem
        Try
            ' The index is -1 when there is no item to draw, such as an empty selection, so that
            ' case is skipped instead of indexing the image list with -1. Only the image is
            ' painted; no background or focus rectangle is drawn.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern.MeasureItem
        Try
            ' Every item takes the full image size, which matches the ItemHeight set in
            ' PatternsFillLoad.
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern_MeasureItem event")
        End Try
    End Sub
#End Region

#Region "BORDER CHECKBOX"
    ''' <summary>
    ''' Unchecking a side disables its style box and resets it to index 0. If that changes the
    ''' index, the style box's SelectedIndexChanged handler runs BorderStyleSETUP and RefreshImage
    ''' before BorderPositionSETUP is reached here.
    ''' </summary>
    Private Sub CheckBorderLeft_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBorderLeft.CheckedChanged
        Try
            If CheckBorderLeft.Checked = True Then
                CbxBorderStyleLeft.Enabled = True
            Else
                CbxBorderStyleLeft.Enabled = False
                CbxBorderStyleLeft.SelectedIndex = 0
            End If
            ' The integer selects the border side: 0 left, 1 right, 2 top, 3 bottom, 4 middle, the
            ' same numbering used in BtnUndo_Click.
            BorderPositionSETUP(CheckBorderLeft, 0)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBorderLeft_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBorderRight_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBorderRight.CheckedChanged
        Try
            If CheckBorderRight.Checked = True Then
                CbxBorderStyleRight.Enabled = True
            Else
                CbxBorderStyleRight.Enabled = False
                CbxBorderStyleRight.SelectedIndex = 0
            End If
            BorderPositionSETUP(CheckBorderRight, 1)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBorderRight_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBorderTop_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBorderTop.CheckedChanged
        Try
            If CheckBorderTop.Checked = True Then
                CbxBorderStyleTop.Enabled = True
            Else
                CbxBorderStyleTop.Enabled = False
                CbxBorderStyleTop.SelectedIndex = 0
            End If
            BorderPositionSETUP(CheckBorderTop, 2)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBorderTop_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBorderBottom_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBorderBottom.CheckedChanged
        Try
            If CheckBorderBottom.Checked = True Then
                CbxBorderStyleBottom.Enabled = True
            Else
                CbxBorderStyleBottom.Enabled = False
                CbxBorderStyleBottom.SelectedIndex = 0
            End If
            BorderPositionSETUP(CheckBorderBottom, 3)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBorderBottom_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBorderMiddle_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBorderMiddle.CheckedChanged
        Try
            If CheckBorderMiddle.Checked = True Then
                CbxBorderStyleMiddle.Enabled = True
            Else
                CbxBorderStyleMiddle.Enabled = False
                CbxBorderStyleMiddle.SelectedIndex = 0
            End If
            BorderPositionSETUP(CheckBorderMiddle, 4)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBorderMiddle_CheckedChanged event")
        End Try
    End Sub
#End Region

#Region "FONT BUTTON"
    ''' <summary>
    ''' FontAssignment must run first so the font controls hold the dialog's values before
    ''' FontStyleSETUP. If the dialog is cancelled the controls keep their old values, but the setup
    ''' and refresh still run.
    ''' </summary>
    Private Sub BtnFontEdit_Click(sender As Object, e As EventArgs) Handles BtnFontEdit.Click
        Try
            Call FontAssignment(TxtFontName, TxtFontSize, CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
            Call FontStyleSETUP()
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEdit_Click event")
        End Try
    End Sub
#End Region

#Region "FONT STYLE SETUP"
    ''' <summary>
    ''' Copies the chosen font into the given controls only when the dialog returns OK; any other
    ''' result leaves them untouched.
    ''' </summary>
    Private Sub FontAssignment(Textbox As TextBox, Size As TextBox, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strike As CheckBox)
        Try
            If Font_Dialog.ShowDialog() = DialogResult.OK Then
                Textbox.Text = Font_Dialog.Font.Name
                ' Math.Round rounds halves to even, so 10.5 points becomes 10 and 11.5 becomes 12.
                ' The Double result is converted implicitly to text.
                Size.Text = Math.Round(Font_Dialog.Font.Size)
                Bold.Checked = Font_Dialog.Font.Bold
                Italic.Checked = Font_Dialog.Font.Italic
                Underline.Checked = Font_Dialog.Font.Underline
                Strike.Checked = Font_Dialog.Font.Strikeout
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FontAssignment sub")
        End Try
    End Sub

    ''' <summary>
    ''' No return type is declared, so callers receive the new Font typed as Object.
    ''' </summary>
    Private Function FontCreator(Name As String, Size As Single, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strikeout As CheckBox)
        Dim boldfont As FontStyle = FontStyle.Regular
        Dim italicfont As FontStyle = FontStyle.Regular
        Dim underlinefont As FontStyle = FontStyle.Regular
        Dim strikefont As FontStyle = FontStyle.Regular

        If Bold.Checked = True Then
            boldfont = FontStyle.Bold
        End If
        If Italic.Checked = True Then
            italicfont = FontStyle.Italic
        End If
        If Underline.Checked = True Then
            underlinefont = FontStyle.Underline
        End If
        If Strikeout.Checked = True Then
            strikefont = FontStyle.Strikeout
        End If

        ' FontStyle.Regular is zero, so unchecked styles add nothing. For example, Bold and
        ' Underline checked gives Bold Or Regular Or Underline Or Regular, which is Bold Or
        ' Underline.
        Dim myfontstyle As FontStyle = boldfont Or italicfont Or underlinefont Or strikefont
        Return New Font(Name, Size, myfontstyle)
    End Function
#End Region

#Region "BORDER COMBOBOXES"
    ''' <summary>
    ''' Each border style box passes its side number (0 to 4) so BorderStyleSETUP knows which border
    ''' the style belongs to.
    ''' </summary>
    Private Sub CbxBorderStyleLeft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxBorderStyleLeft.SelectedIndexChanged
        Try
            BorderStyleSETUP(CbxBorderStyleLeft, 0)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleLeft_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyleRight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxBorderStyleRight.SelectedIndexChanged
        Try
            BorderStyleSETUP(CbxBorderStyleRight, 1)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleRight_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyleTop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxBorderStyleTop.SelectedIndexChanged
        Try
            BorderStyleSETUP(CbxBorderStyleTop, 2)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleTop_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyleBottom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxBorderStyleBottom.SelectedIndexChanged
        Try
            BorderStyleSETUP(CbxBorderStyleBottom, 3)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleBottom_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyleMiddle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxBorderStyleMiddle.SelectedIndexChanged
        Try
            BorderStyleSETUP(CbxBorderStyleMiddle, 4)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleMiddle_SelectedIndexChanged event")
        End Try
    End Sub
#End Region

#Region "NUMBER FORMAT AND CUSTOM NUMBER FORMAT"
    ''' <summary>
    ''' NumberFormatSETUP runs before CustomNumberFormatReturn, and both run before the custom text
    ''' box is shown or hidden.
    ''' </summary>
    Private Sub CbxNumberFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxNumberFormat.SelectedIndexChanged
        Try
            NumberFormatSETUP()
            CustomNumberFormatReturn()
            ' Only the entry at index 12 shows and enables the custom format text box; every other
            ' index hides and disables it.
            If CbxNumberFormat.SelectedIndex = 12 Then
                TxtNumberFormat.Visible = True
                TxtNumberFormat.Enabled = True
            Else
                TxtNumberFormat.Visible = False
                TxtNumberFormat.Enabled = False
            End If
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFormat_SelectedIndexChanged event")
        End Try
    End Sub
#End Region

#Region "FILL SELECTION"
    Private Sub CbxFillPattern_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPattern.SelectedIndexChanged
        Try
            FillPatternSETUP()
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern_SelectedIndexChanged event")
        End Try
    End Sub
#End Region

#Region "FONT ALIGNMENT"
    Private Sub CbxFontAlignHorizontal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFontAlignHorizontal.SelectedIndexChanged
        Try
            FontHorAlignSETUP()
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontAlignHorizontal_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFontAlignVertical_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFontAlignVertical.SelectedIndexChanged
        Try
            FontVerAlignSETUP()
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontAlignVertical_SelectedIndexChanged event")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Does nothing while boolReload is False, so setting changes made in that state are not
    ''' repainted until a later call.
    ''' </summary>
    Private Sub RefreshImage()
        Try
            If boolReload = True Then
                ' The loading panel is enlarged and shown over the table while it repaints, then
                ' shrunk to 1x1 and hidden again.
                PanelLoading.Size = New Size(1200, 1200)
                PanelLoading.Visible = True
                ' Invalidate marks the table panel for repaint, and Update forces that paint to
                ' happen now, before the overlay is removed, instead of waiting for the message
                ' queue.
                PanelTable.Invalidate()
                PanelTable.Update()
                PanelLoading.Size = New Size(1, 1)
                PanelLoading.Visible = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while refreshing table image")
        End Try
    End Sub

#Region "BUTTON UNDO"
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Try
            ' Cursor.Current is set back to Default in Finally, so the wait cursor is cleared even
            ' when a step throws.
            Cursor.Current = Cursors.WaitCursor
            ' Reload replaces the in-memory settings with the persisted values, discarding any
            ' unsaved changes. The RETURN calls below then apply those values back to the
            ' controls.
            My.Settings.Reload()
            Call ColsRowsRETURN()
            Call FillColorRETURN()
            Call FillPatternRETURN()
            Call FontStyleRETURN()
            Call FontColorRETURN()
            Call FontHorAlignRETURN()
            Call FontVerAlignRETURN()
            ' The side numbers 0 to 4 match those used by the border checkbox and style box
            ' handlers.
            Call BorderPositionRETURN(CheckBorderLeft, 0)
            Call BorderPositionRETURN(CheckBorderRight, 1)
            Call BorderPositionRETURN(CheckBorderTop, 2)
            Call BorderPositionRETURN(CheckBorderBottom, 3)
            Call BorderPositionRETURN(CheckBorderMiddle, 4)
            Call BorderColorRETURN(BtnBorderColorLeft, 0)
            Call BorderColorRETURN(BtnBorderColorRight, 1)
            Call BorderColorRETURN(BtnBorderColorTop, 2)
            Call BorderColorRETURN(BtnBorderColorBottom, 3)
            Call BorderColorRETURN(BtnBorderColorMiddle, 4)
            Call BorderStyleRETURN(CbxBorderStyleLeft, 0)
            Call BorderStyleRETURN(CbxBorderStyleRight, 1)
            Call BorderStyleRETURN(CbxBorderStyleTop, 2)
            Call BorderStyleRETURN(CbxBorderStyleBottom, 3)
            Call BorderStyleRETURN(CbxBorderStyleMiddle, 4)
            Call NumberFormatRETURN()
            ' CustomNumberFormatReturn follows NumberFormatRETURN, the same order used in
            ' CbxNumberFormat_SelectedIndexChanged.
            Call CustomNumberFormatReturn()
            ' One final refresh repaints the table after every setting has been restored.
            Call RefreshImage()
            MsgBox(VELBENO_Language.MsgSettingsReload, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error while undoing table settings")
            ' On any failure the user sees the error message instead of the success message.
            MsgBox(VELBENO_Language.MsgSettingsReloadError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region
End Class
