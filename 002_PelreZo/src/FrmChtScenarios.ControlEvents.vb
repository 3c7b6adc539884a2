' Event handlers for the scenario chart-style form. Owner-drawn combo boxes show one picture per
' item from image lists. Colour buttons keep the chosen colour in their BackColor, taken from the
' shared MyDialog colour dialog. Each colour or selection change handled here calls RefreshCharts,
' but only while VELBENO_Language.FrmLoaded is True; RefreshCharts redraws the column and line
' previews into the PictureBox images. Save and undo write or reload settings for
' VELBENO_Language.CurrentStyle and CurrentScenario, and closing the form resets those shared
' flags.
Imports NLog

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form


#Region "DrawItemPatternScenarios and MeasureItemPatternScenarios for all ComboBoxes"

    ''' <summary>
    ''' Draws only the picture at e.Index from ImageListPatternScenarios, with no text, at the
    ''' top-left of the item bounds. The items must be in the same order as the images, because the
    ''' item index picks the image.
    ''' </summary>
    Private Sub CbxFillPatternScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPatternScenarios.DrawItem
        Try
            ' An index of -1 means the combo has no item to paint, so nothing is drawn rather than
            ' indexing the image list with -1.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPatternScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sets each item's height and width to the image list's image size, so the picture drawn at
    ''' the bounds' top-left fills the item slot exactly.
    ''' </summary>
    Private Sub CbxFillPatternScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPatternScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPatternScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Uses ImageListLinePatternScenarios, which CbxColumnLinePatternScenarios also uses, so the
    ''' same index gives the same picture in both combos.
    ''' </summary>
    Private Sub CbxLinePatternScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePatternScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePatternScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes each item to the line-pattern images, as the drawing handler above expects.
    ''' </summary>
    Private Sub CbxLinePatternScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePatternScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePatternScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Uses ImageListLineStyleScenarios, which CbxColumnLineStyleScenarios also uses.
    ''' </summary>
    Private Sub CbxLineStyleScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyleScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyleScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes each item to the line-style images.
    ''' </summary>
    Private Sub CbxLineStyleScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyleScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyleScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Marker patterns reuse ImageListPatternScenarios, the fill-pattern images, so marker pattern
    ''' index n shows the same picture as fill pattern index n.
    ''' </summary>
    Private Sub CbxMarkerPatternScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerPatternScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPatternScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes each item to the shared fill-pattern image size.
    ''' </summary>
    Private Sub CbxMarkerPatternScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerPatternScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPatternScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Marker styles have their own image list, ImageListMarkerStyleScenarios.
    ''' </summary>
    Private Sub CbxMarkerStyleScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerStyleScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyleScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes each item to the marker-style images.
    ''' </summary>
    Private Sub CbxMarkerStyleScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerStyleScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListMarkerStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyleScenarios_MeasureItem event")
        End Try
    End Sub


#End Region


#Region "ColorAssignment and RefreshingCharts"

    ''' <summary>
    ''' Only OK changes the button's BackColor. That change raises
    ''' BtnFillColorScenarios_BackColorChanged, which redraws the previews, so the button itself
    ''' stores the chosen fill colour.
    ''' </summary>
    Private Sub BtnFillColorScenarios_Click(sender As Object, e As EventArgs) Handles BtnFillColorScenarios.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFillColorScenarios.BackColor = MyDialog.Color
            End If
            ' Custom colours are copied to My.Settings whether the dialog was accepted or
            ' cancelled. They stay in memory until My.Settings.Save runs, for example in the save
            ' handler.
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColorScenarios_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the fill button; the new BackColor reaches the line chart through
    ''' BtnLineColorScenarios_BackColorChanged.
    ''' </summary>
    Private Sub BtnLineColorScenarios_Click(sender As Object, e As EventArgs) Handles BtnLineColorScenarios.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnLineColorScenarios.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineColorScenarios_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern; the marker colour is read back from this button's BackColor by RefreshCharts.
    ''' </summary>
    Private Sub BtnMarkerColorScenarios_Click(sender As Object, e As EventArgs) Handles BtnMarkerColorScenarios.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnMarkerColorScenarios.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColorScenarios_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Redraws both previews onto the bitmaps already held by the two PictureBoxes, anchored at
    ''' (10, 180). The column chart gets the column-line colour, pattern and style plus the fill
    ''' colour and pattern. The line chart gets the line colour, pattern and style plus the marker
    ''' colour, pattern and style. Both also get colour, name and style flags (but no size) from the
    ''' StyleActiveFontDLabels and StyleActiveFontALabels settings. Combo values are passed as
    ''' SelectedIndex, so they are positions in the lists.
    ''' </summary>
    Private Sub RefreshCharts()
        Try
            ' Both images must exist; if either is Nothing, neither chart is drawn.
            If PbChartColumnScenarios.Image IsNot Nothing And PbChartLineScenarios.Image IsNot Nothing Then
                ' The Graphics wraps the PictureBox's own Image, so DrawChart_Column paints
                ' straight into the displayed bitmap, and Using releases the Graphics afterwards.
                Using g1 As Graphics = Graphics.FromImage(PbChartColumnScenarios.Image)
                    DrawChart_Column(g1, New Point(10, 180), BtnColumnLineColorScenarios.BackColor, CbxColumnLinePatternScenarios.SelectedIndex, CbxColumnLineStyleScenarios.SelectedIndex, BtnFillColorScenarios.BackColor, CbxFillPatternScenarios.SelectedIndex, My.Settings.StyleActiveFontDLabelsColor,
                My.Settings.StyleActiveFontDLabelsFont.Name, My.Settings.StyleActiveFontDLabelsFont.Bold, My.Settings.StyleActiveFontDLabelsFont.Italic, My.Settings.StyleActiveFontDLabelsFont.Underline, My.Settings.StyleActiveFontDLabelsFont.Strikeout,
                My.Settings.StyleActiveFontALabelsColor, My.Settings.StyleActiveFontALabelsFont.Name, My.Settings.StyleActiveFontALabelsFont.Bold, My.Settings.StyleActiveFontALabelsFont.Italic, My.Settings.StyleActiveFontALabelsFont.Underline, My.Settings.StyleActiveFontALabelsFont.Strikeout)
                    ' Drawing into the Image does not repaint the control by itself, so Refresh
                    ' forces the PictureBox to show the new bitmap at once.
                    PbChartColumnScenarios.Refresh()
                End Using

                ' The line chart is drawn the same way, into the second PictureBox's bitmap.
                Using g2 As Graphics = Graphics.FromImage(PbChartLineScenarios.Image)
                    DrawChart_Line(g2, New Point(10, 180), BtnLineColorScenarios.BackColor, CbxLinePatternScenarios.SelectedIndex, CbxLineStyleScenarios.SelectedIndex, BtnMarkerColorScenarios.BackColor, CbxMarkerPatternScenarios.SelectedIndex, CbxMarkerStyleScenarios.SelectedIndex, My.Settings.StyleActiveFontDLabelsColor,
                My.Settings.StyleActiveFontDLabelsFont.Name, My.Settings.StyleActiveFontDLabelsFont.Bold, My.Settings.StyleActiveFontDLabelsFont.Italic, My.Settings.StyleActiveFontDLabelsFont.Underline, My.Settings.StyleActiveFontDLabelsFont.Strikeout,
                My.Settings.StyleActiveFontALabelsColor, My.Settings.StyleActiveFontALabelsFont.Name, My.Settings.StyleActiveFontALabelsFont.Bold, My.Settings.StyleActiveFontALabelsFont.Italic, My.Settings.StyleActiveFontALabelsFont.Underline, My.Settings.StyleActiveFontALabelsFont.Strikeout)
                    PbChartLineScenarios.Refresh()
                End Using
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while refreshing charts")
        End Try
    End Sub

#End Region

#Region "BtnSaveScenarios"

    ''' <summary>
    ''' Writes the settings for the current style and scenario, then the active-style copy, then
    ''' persists them. Both Settings calls must run before My.Settings.Save, or the file would lack
    ''' those values.
    ''' </summary>
    Private Sub BtnSaveScenarios_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Log.InfoExtended("BEG", "BtnSaveScenarios_Click", 3209)
        Try
            ' Shows the wait cursor while saving; the Finally block puts the default cursor back
            ' on success or failure.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            SettingsSave(VELBENO_Language.CurrentStyle, VELBENO_Language.CurrentScenario)
            SettingsSaveActive(VELBENO_Language.CurrentStyle)
            My.Settings.Save()
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnSaveScenarios_Click event")
            ' Any exception in the three save steps ends here. The user sees the error message
            ' instead of the success message, and steps that had already run are not rolled back.
            MsgBox(VELBENO_Language.MsgSettingsSaveError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnSaveScenarios_Click", 3223)
    End Sub

    'Undo
    Private Sub BtnUndoScenarios_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        ' Reloads the stored settings for the current style and scenario into the form.
        ' RefreshCharts then draws the previews from those reloaded values.
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            SettingsLoad(VELBENO_Language.CurrentStyle, VELBENO_Language.CurrentScenario)
            RefreshCharts()
            MsgBox(VELBENO_Language.MsgSettingsReload, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnUndoScenarios_Click event")
            ' A failure in the load or the redraw shows the reload-error message. The cursor is
            ' still reset in Finally.
            MsgBox(VELBENO_Language.MsgSettingsReloadError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Controls changing Values for refreshing charts "

    ''' <summary>
    ''' Handlers of this kind redraw only while FrmLoaded is True. Changes made while FrmLoaded is
    ''' False, such as before it is set or after FormClosed clears it, do not draw.
    ''' </summary>
    Private Sub BtnFillColorScenarios_BackColorChanged(sender As Object, e As EventArgs) Handles BtnFillColorScenarios.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColorScenarios_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Picking a fill pattern redraws the column preview with the new index.
    ''' </summary>
    Private Sub CbxFillPatternScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPatternScenarios.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPatternScenarios_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fires after BtnLineColorScenarios_Click assigns a new colour.
    ''' </summary>
    Private Sub BtnLineColorScenarios_BackColorChanged(sender As Object, e As EventArgs) Handles BtnLineColorScenarios.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineColorScenarios_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Only pattern index 0 allows a line style. Any other pattern first resets the style combo to
    ''' index 0 and then disables it. For example, going from pattern 0 with style 3 to pattern 2
    ''' sets style to 0, which raises CbxLineStyleScenarios_SelectedIndexChanged and its own redraw,
    ''' and then this handler redraws again. If the style was already 0, no second event fires.
    ''' </summary>
    Private Sub CbxLinePatternScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePatternScenarios.SelectedIndexChanged
        Try
            If CbxLinePatternScenarios.SelectedIndex = 0 Then
                CbxLineStyleScenarios.Enabled = True
            Else
                CbxLineStyleScenarios.SelectedIndex = 0
                CbxLineStyleScenarios.Enabled = False
            End If
            ' The enable and disable logic above runs even while FrmLoaded is False, so settings
            ' loaded into the combos still lock the style combo correctly.
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePatternScenarios_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Also reached when CbxLinePatternScenarios_SelectedIndexChanged resets this combo to 0.
    ''' </summary>
    Private Sub CbxLineStyleScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyleScenarios.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyleScenarios_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fires after BtnMarkerColorScenarios_Click assigns a new colour.
    ''' </summary>
    Private Sub BtnMarkerColorScenarios_BackColorChanged(sender As Object, e As EventArgs) Handles BtnMarkerColorScenarios.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColorScenarios_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Marker pattern changes have no effect on other combos, unlike line pattern changes.
    ''' </summary>
    Private Sub CbxMarkerPatternScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerPatternScenarios.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPatternScenarios_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the line preview with the new marker style index.
    ''' </summary>
    Private Sub CbxMarkerStyleScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerStyleScenarios.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyleScenarios_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

#Region "Form Closing/AvoidsKeyboardInput"

    ''' <summary>
    ''' Sets the shared CurrentScenario back to "0" and clears FrmLoaded. Later control events then
    ''' skip RefreshCharts, and the scenario no longer refers to this form's choice.
    ''' </summary>
    Private Sub FrmChtScenarios_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            VELBENO_Language.CurrentScenario = "0"
            VELBENO_Language.FrmLoaded = False
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtScenarios_FormClosed event")
        Finally
            ' Restores the cursor even if resetting the shared state throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Marking every KeyPress as handled drops typed characters, so typing cannot change the
    ''' selection. Navigation keys such as the arrows do not raise KeyPress and are not blocked
    ''' here.
    ''' </summary>
    Private Sub CbxFillPatternScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPatternScenarios.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same character-key block for the line pattern combo.
    ''' </summary>
    Private Sub CbxLinePatternScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePatternScenarios.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same character-key block for the line style combo.
    ''' </summary>
    Private Sub CbxLineStyleScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyleScenarios.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same character-key block for the marker pattern combo.
    ''' </summary>
    Private Sub CbxMarkerPatternScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerPatternScenarios.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same character-key block for the marker style combo.
    ''' </summary>
    Private Sub CbxMarkerStyleScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerStyleScenarios.KeyPress
        e.Handled = True
    End Sub

#End Region

    'Font Dialog
    Private Sub FontAssignment(Textbox As TextBox, Size As TextBox, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strike As CheckBox)
        ' On OK, copies the chosen font's name, size and four style flags into the caller's text
        ' boxes and check boxes. Cancel leaves them unchanged. The size, a Single, is turned into
        ' text implicitly, so 9.75 becomes "9.75" in the current culture's number format.
        Try
            If Font_Dialog.ShowDialog = DialogResult.OK Then
                Textbox.Text = Font_Dialog.Font.Name
                Size.Text = Font_Dialog.Font.Size
                Bold.Checked = Font_Dialog.Font.Bold
                Italic.Checked = Font_Dialog.Font.Italic
                Underline.Checked = Font_Dialog.Font.Underline
                Strike.Checked = Font_Dialog.Font.Strikeout
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while assigning the font")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the cursor when closing begins, in case a wait cursor set by a handler is still
    ''' showing.
    ''' </summary>
    Private Sub FrmChtScenarios_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#Region "ComboBox Pattern/Style for New Columns"

    ''' <summary>
    ''' Redraws when the column-line colour changes, the same way as the other colour buttons.
    ''' </summary>
    Private Sub BtnColumnLineColorScenarios_BackColorChanged(sender As Object, e As EventArgs) Handles BtnColumnLineColorScenarios.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColumnLineColorScenarios_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Colour picker for the column outline. It stores the colour in BackColor and saves custom
    ''' colours to My.Settings even when cancelled, like the other colour buttons.
    ''' </summary>
    Private Sub BtnColumnLineColorScenarios_Click(sender As Object, e As EventArgs) Handles BtnColumnLineColorScenarios.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnColumnLineColorScenarios.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnColumnLineColorScenarios_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws column-line pattern items from the same image list as the line chart's pattern combo.
    ''' </summary>
    Private Sub CbxColumnLinePatternScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxColumnLinePatternScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePatternScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same character-key block for the column line pattern combo.
    ''' </summary>
    Private Sub CbxColumnLinePatternScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLinePatternScenarios.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sizes items to the line-pattern images, matching CbxColumnLinePatternScenarios_DrawItem.
    ''' </summary>
    Private Sub CbxColumnLinePatternScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxColumnLinePatternScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePatternScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the line chart: only column-line pattern 0 allows a style. Any other pattern
    ''' resets the column-line style to 0, which can trigger its own redraw, and disables it.
    ''' </summary>
    Private Sub CbxColumnLinePatternScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLinePatternScenarios.SelectedIndexChanged
        Try
            If CbxColumnLinePatternScenarios.SelectedIndex = 0 Then
                CbxColumnLineStyleScenarios.Enabled = True
            Else
                CbxColumnLineStyleScenarios.SelectedIndex = 0
                CbxColumnLineStyleScenarios.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePatternScenarios_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws column-line style items from the line chart's style image list.
    ''' </summary>
    Private Sub CbxColumnLineStyleScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxColumnLineStyleScenarios.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyleScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same character-key block for the column line style combo.
    ''' </summary>
    Private Sub CbxColumnLineStyleScenarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLineStyleScenarios.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sizes items to the line-style images.
    ''' </summary>
    Private Sub CbxColumnLineStyleScenarios_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxColumnLineStyleScenarios.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyleScenarios_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Also reached when the column-line pattern handler resets this combo to 0. The column preview
    ''' is redrawn with the new style index.
    ''' </summary>
    Private Sub CbxColumnLineStyleScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLineStyleScenarios.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyleScenarios_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

End Class
