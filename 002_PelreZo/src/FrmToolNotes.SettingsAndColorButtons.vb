' Keeps the notes tool's style choices in step between My.Settings and four parallel sets of
' editor controls: a "New" set and sets 1 to 3. Each set covers fill, border and font colours
' (held as button back colours), font name, size and style boxes, a fit checkbox, border style and
' fill pattern indexes, and a border weight. SettingsLoad copies stored values into the controls,
' SettingsSave reads them back and builds Font objects through FontCreator before persisting, and
' BtnSave_Click and BtnUndo_Click wrap those two calls with a wait cursor and a message. Every
' colour button shares the one MyDialog colour dialog. The pattern and border-style combo boxes
' are owner-drawn from image lists by item index, so the image order must match the indexes stored
' in settings.
Partial Public Class FrmToolNotes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills every control from the stored settings, one group of four (New, 1, 2, 3) at a time.
    ''' Any exception stops the remaining assignments, so later controls keep their previous values.
    ''' The exception is logged and not rethrown, so callers such as BtnUndo_Click never see it.
    ''' </summary>
    Private Sub SettingsLoad()        'Loading Settings (in the Form and Initialise all not null types)

        Try

            BtnColorFillNew.BackColor = My.Settings.ToolsNotesColorFillNew
            BtnColorFill1.BackColor = My.Settings.ToolsNotesColorFill1
            BtnColorFill2.BackColor = My.Settings.ToolsNotesColorFill2
            BtnColorFill3.BackColor = My.Settings.ToolsNotesColorFill3

            BtnColorBorderNew.BackColor = My.Settings.ToolsNotesColorBorderNew
            BtnColorBorder1.BackColor = My.Settings.ToolsNotesColorBorder1
            BtnColorBorder2.BackColor = My.Settings.ToolsNotesColorBorder2
            BtnColorBorder3.BackColor = My.Settings.ToolsNotesColorBorder3

            BtnColorFontNew.BackColor = My.Settings.ToolsNotesColorFontNew
            BtnColorFont1.BackColor = My.Settings.ToolsNotesColorFont1
            BtnColorFont2.BackColor = My.Settings.ToolsNotesColorFont2
            BtnColorFont3.BackColor = My.Settings.ToolsNotesColorFont3

            ' Only the font's parts are shown (name, size, and one checkbox per style flag).
            ' SettingsSave rebuilds a Font from these same controls.
            TxtFontNameNew.Text = My.Settings.ToolsNotesFontNew.Name
            TxtFontName1.Text = My.Settings.ToolsNotesFont1.Name
            TxtFontName2.Text = My.Settings.ToolsNotesFont2.Name
            TxtFontName3.Text = My.Settings.ToolsNotesFont3.Name
            ' The Single size becomes text through VB's implicit conversion in the current
            ' culture, for example 10.5 shows as "10.5" or "10,5". The CSng in SettingsSave reads
            ' it back with the same culture.
            TxtFontSizeNew.Text = My.Settings.ToolsNotesFontNew.Size
            TxtFontSize1.Text = My.Settings.ToolsNotesFont1.Size
            TxtFontSize2.Text = My.Settings.ToolsNotesFont2.Size
            TxtFontSize3.Text = My.Settings.ToolsNotesFont3.Size

            CbxFontBoldNew.Checked = My.Settings.ToolsNotesFontNew.Bold
            CbxFontBold1.Checked = My.Settings.ToolsNotesFont1.Bold
            CbxFontBold2.Checked = My.Settings.ToolsNotesFont2.Bold
            CbxFontBold3.Checked = My.Settings.ToolsNotesFont3.Bold
            CbxFontItalicNew.Checked = My.Settings.ToolsNotesFontNew.Italic
            CbxFontItalic1.Checked = My.Settings.ToolsNotesFont1.Italic
            CbxFontItalic2.Checked = My.Settings.ToolsNotesFont2.Italic
            CbxFontItalic3.Checked = My.Settings.ToolsNotesFont3.Italic
            CbxFontUnderlineNew.Checked = My.Settings.ToolsNotesFontNew.Underline
            CbxFontUnderline1.Checked = My.Settings.ToolsNotesFont1.Underline
            CbxFontUnderline2.Checked = My.Settings.ToolsNotesFont2.Underline
            CbxFontUnderline3.Checked = My.Settings.ToolsNotesFont3.Underline
            CbxFontStrikeNew.Checked = My.Settings.ToolsNotesFontNew.Strikeout
            CbxFontStrike1.Checked = My.Settings.ToolsNotesFont1.Strikeout
            CbxFontStrike2.Checked = My.Settings.ToolsNotesFont2.Strikeout
            CbxFontStrike3.Checked = My.Settings.ToolsNotesFont3.Strikeout

            CbxFitNew.Checked = My.Settings.ToolsNotesFitNew
            CbxFit1.Checked = My.Settings.ToolsNotesFit1
            CbxFit2.Checked = My.Settings.ToolsNotesFit2
            CbxFit3.Checked = My.Settings.ToolsNotesFit3

            ' SelectedIndex must lie within the combo's item count, or the assignment throws. That
            ' jumps to the Catch and skips everything below, including the PanelLoading reset.
            CbxStyleBorderNew.SelectedIndex = My.Settings.ToolsNotesBorderStyleNew
            CbxStyleBorder1.SelectedIndex = My.Settings.ToolsNotesBorderStyle1
            CbxStyleBorder2.SelectedIndex = My.Settings.ToolsNotesBorderStyle2
            CbxStyleBorder3.SelectedIndex = My.Settings.ToolsNotesBorderStyle3
            CbxPatternFillNew.SelectedIndex = My.Settings.ToolsNotesFillPatternNew
            CbxPatternFill1.SelectedIndex = My.Settings.ToolsNotesFillPattern1
            CbxPatternFill2.SelectedIndex = My.Settings.ToolsNotesFillPattern2
            CbxPatternFill3.SelectedIndex = My.Settings.ToolsNotesFillPattern3
            ' A NumericUpDown rejects a Value outside its Minimum and Maximum by throwing, with
            ' the same early exit into the Catch.
            UpDownLineWeightNew.Value = My.Settings.ToolsNotesBorderWeightNew
            UpDownLineWeight1.Value = My.Settings.ToolsNotesBorderWeight1
            UpDownLineWeight2.Value = My.Settings.ToolsNotesBorderWeight2
            UpDownLineWeight3.Value = My.Settings.ToolsNotesBorderWeight3

            ' Collapses PanelLoading to a hidden 1x1 panel at the form's origin. Because this
            ' comes last, it only runs when every assignment above has succeeded.
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False


        Catch ex As Exception
            Log.Error(ex, "Error while loading settings")
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors SettingsLoad in reverse, copying each control into its setting, and writes to disk
    ''' only at the final Save. The exception is logged here and rethrown so BtnSave_Click can show
    ''' its error message. A failure midway leaves the earlier settings changed in memory but not
    ''' saved.
    ''' </summary>
    Private Sub SettingsSave()      'Save the settings

        Try

            My.Settings.ToolsNotesColorFillNew = BtnColorFillNew.BackColor
            My.Settings.ToolsNotesColorFill1 = BtnColorFill1.BackColor
            My.Settings.ToolsNotesColorFill2 = BtnColorFill2.BackColor
            My.Settings.ToolsNotesColorFill3 = BtnColorFill3.BackColor

            My.Settings.ToolsNotesColorBorderNew = BtnColorBorderNew.BackColor
            My.Settings.ToolsNotesColorBorder1 = BtnColorBorder1.BackColor
            My.Settings.ToolsNotesColorBorder2 = BtnColorBorder2.BackColor
            My.Settings.ToolsNotesColorBorder3 = BtnColorBorder3.BackColor

            My.Settings.ToolsNotesColorFontNew = BtnColorFontNew.BackColor
            My.Settings.ToolsNotesColorFont1 = BtnColorFont1.BackColor
            My.Settings.ToolsNotesColorFont2 = BtnColorFont2.BackColor
            My.Settings.ToolsNotesColorFont3 = BtnColorFont3.BackColor

            ' CSng parses the size text in the current culture. Empty or non-numeric text such as
            ' "abc" throws, which aborts the save before My.Settings.Save is reached. "12" becomes
            ' 12.0.
            My.Settings.ToolsNotesFontNew = FontCreator(TxtFontNameNew.Text, CSng(TxtFontSizeNew.Text), CbxFontBoldNew, CbxFontItalicNew, CbxFontUnderlineNew, CbxFontStrikeNew)
            My.Settings.ToolsNotesFont1 = FontCreator(TxtFontName1.Text, CSng(TxtFontSize1.Text), CbxFontBold1, CbxFontItalic1, CbxFontUnderline1, CbxFontStrike1)
            My.Settings.ToolsNotesFont2 = FontCreator(TxtFontName2.Text, CSng(TxtFontSize2.Text), CbxFontBold2, CbxFontItalic2, CbxFontUnderline2, CbxFontStrike2)
            My.Settings.ToolsNotesFont3 = FontCreator(TxtFontName3.Text, CSng(TxtFontSize3.Text), CbxFontBold3, CbxFontItalic3, CbxFontUnderline3, CbxFontStrike3)

            My.Settings.ToolsNotesFitNew = CbxFitNew.Checked
            My.Settings.ToolsNotesFit1 = CbxFit1.Checked
            My.Settings.ToolsNotesFit2 = CbxFit2.Checked
            My.Settings.ToolsNotesFit3 = CbxFit3.Checked

            My.Settings.ToolsNotesBorderStyleNew = CbxStyleBorderNew.SelectedIndex
            My.Settings.ToolsNotesBorderStyle1 = CbxStyleBorder1.SelectedIndex
            My.Settings.ToolsNotesBorderStyle2 = CbxStyleBorder2.SelectedIndex
            My.Settings.ToolsNotesBorderStyle3 = CbxStyleBorder3.SelectedIndex

            My.Settings.ToolsNotesFillPatternNew = CbxPatternFillNew.SelectedIndex
            My.Settings.ToolsNotesFillPattern1 = CbxPatternFill1.SelectedIndex
            My.Settings.ToolsNotesFillPattern2 = CbxPatternFill2.SelectedIndex
            My.Settings.ToolsNotesFillPattern3 = CbxPatternFill3.SelectedIndex

            My.Settings.ToolsNotesBorderWeightNew = UpDownLineWeightNew.Value
            My.Settings.ToolsNotesBorderWeight1 = UpDownLineWeight1.Value
            My.Settings.ToolsNotesBorderWeight2 = UpDownLineWeight2.Value
            My.Settings.ToolsNotesBorderWeight3 = UpDownLineWeight3.Value

            ' This is the only call in this file that writes the settings to disk, so changes made
            ' by the colour handlers to CustomColors also persist here.
            My.Settings.Save()

        Catch ex As Exception
            Log.Error(ex, "Error while saving settings")
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Builds a Font from a name, a size and four style checkboxes. The function declares no return
    ''' type, so it returns Object, and the settings assignments in SettingsSave rely on VB's
    ''' implicit conversion back to Font.
    ''' </summary>
    Private Function FontCreator(Name As String, Size As Single, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strikeout As CheckBox)

        ' Each flag starts as Regular, which is zero, so an unchecked box adds nothing when the
        ' flags are combined.
        Dim fs_B As FontStyle = FontStyle.Regular
        Dim fs_I As FontStyle = FontStyle.Regular
        Dim fs_U As FontStyle = FontStyle.Regular
        Dim fs_S As FontStyle = FontStyle.Regular

        If Bold.Checked Then fs_B = FontStyle.Bold
        If Italic.Checked Then fs_I = FontStyle.Italic
        If Underline.Checked Then fs_U = FontStyle.Underline
        If Strikeout.Checked Then fs_S = FontStyle.Strikeout

        ' Combines the checked flags bitwise. For example, with Bold and Underline checked, the
        ' result is Bold Or Regular Or Underline Or Regular, which is 1 Or 4 = 5, a bold
        ' underlined style.
        Dim fs As FontStyle = fs_B Or fs_I Or fs_U Or fs_S

        ' The Font constructor throws for a size of zero or less. That exception propagates to
        ' SettingsSave's Catch.
        Return New Font(Name, Size, fs)

    End Function

    ''' <summary>
    ''' Opens the shared colour dialog and, on OK, stores the picked colour as this button's
    ''' BackColor, which SettingsSave later reads as the fill colour for the "New" set. Every other
    ''' colour handler below follows the same steps for its own button.
    ''' </summary>
    Private Sub BtnColorFillNew_Click(sender As Object, e As EventArgs) Handles BtnColorFillNew.Click

        Try


            ' The dialog is not preset to the button's current colour, so it opens on whatever
            ' colour it last held. Its custom colours are copied into My.Settings even when the
            ' user cancels.
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFillNew.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFillNew_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as BtnColorFillNew_Click, for the "New" set's border colour.
    ''' </summary>
    Private Sub BtnColorBorderNew_Click(sender As Object, e As EventArgs) Handles BtnColorBorderNew.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorBorderNew.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorBorderNew_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 1's fill colour.
    ''' </summary>
    Private Sub BtnColorFill1_Click(sender As Object, e As EventArgs) Handles BtnColorFill1.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFill1.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFill1_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 1's border colour.
    ''' </summary>
    Private Sub BtnColorBorder1_Click(sender As Object, e As EventArgs) Handles BtnColorBorder1.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorBorder1.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorBorder1_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 2's fill colour.
    ''' </summary>
    Private Sub BtnColorFill2_Click(sender As Object, e As EventArgs) Handles BtnColorFill2.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFill2.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFill2_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 2's border colour.
    ''' </summary>
    Private Sub BtnColorBorder2_Click(sender As Object, e As EventArgs) Handles BtnColorBorder2.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorBorder2.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorBorder2_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 3's fill colour.
    ''' </summary>
    Private Sub BtnColorFill3_Click(sender As Object, e As EventArgs) Handles BtnColorFill3.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFill3.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFill3_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 3's border colour.
    ''' </summary>
    Private Sub BtnColorBorder3_Click(sender As Object, e As EventArgs) Handles BtnColorBorder3.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorBorder3.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorBorder3_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for the "New" set's font colour. The colour is kept only on the button, apart
    ''' from the Font object that SettingsSave builds.
    ''' </summary>
    Private Sub BtnColorFontNew_Click(sender As Object, e As EventArgs) Handles BtnColorFontNew.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFontNew.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFontNew_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 1's font colour.
    ''' </summary>
    Private Sub BtnColorFont1_Click(sender As Object, e As EventArgs) Handles BtnColorFont1.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFont1.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFont1_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 2's font colour.
    ''' </summary>
    Private Sub BtnColorFont2_Click(sender As Object, e As EventArgs) Handles BtnColorFont2.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFont2.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFont2_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for set 3's font colour.
    ''' </summary>
    Private Sub BtnColorFont3_Click(sender As Object, e As EventArgs) Handles BtnColorFont3.Click

        Try


            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnColorFont3.BackColor = MyDialog.Color
            End If

            ' Save the CustomColors array.

            My.Settings.CustomColors = MyDialog.CustomColors


        Catch ex As Exception
            Log.Error(ex, "Error in BtnColorFont3_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Opens Font_Dialog and, on OK, spreads the chosen font across the given name box, size box
    ''' and four style checkboxes. Those are the same controls SettingsLoad fills and FontCreator
    ''' reads. On Cancel nothing changes.
    ''' </summary>
    Private Sub FontAssignment(Textbox As TextBox, Size As TextBox, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strike As CheckBox)

        Try


            If Font_Dialog.ShowDialog = DialogResult.OK Then
                Textbox.Text = Font_Dialog.Font.Name
                ' Math.Round rounds half to even, so 10.5 becomes "10" and 11.5 becomes "12".
                ' Fractional sizes from the dialog are therefore stored as whole points.
                Size.Text = CStr(Math.Round(Font_Dialog.Font.Size))
                Bold.Checked = Font_Dialog.Font.Bold
                Italic.Checked = Font_Dialog.Font.Italic
                Underline.Checked = Font_Dialog.Font.Underline
                Strike.Checked = Font_Dialog.Font.Strikeout
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in FontAssignment event")
        End Try

    End Sub


    ''' <summary>
    ''' Saves every control to settings and reports the outcome in a message box. The Finally
    ''' restores the default cursor whether or not the save succeeds.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Marks the handler's start. The matching "END" is logged even after a failed save,
        ' because the Catch absorbs the exception.
        Log.InfoExtended("BEG")

        ' SettingsSave logs its own exceptions inside itself and then passes them on to this Catch.
        Try
            'Wait Cursor
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Store the settings
            SettingsSave()

            'Success message
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, vbInformation, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception
            ' The same exception has already been logged inside SettingsSave, so a failed save
            ' appears twice in the log.
            Log.Error(ex, "Error in BtnSave_Click event")
            'Error message
            MsgBox(VELBENO_Language.MsgSettingsSaveError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' Default Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Reloads the last saved settings into the controls, discarding any unsaved edits.
    ''' SettingsLoad handles its own exceptions, so this Catch and its reload-error message are
    ''' reached only by failures outside that call.
    ''' </summary>
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click

        Try
            'Wait Cursor
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'Reload Settings from last Save
            SettingsLoad()
            'Reload success message
            MsgBox(VELBENO_Language.MsgSettingsReload, vbInformation, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnUndo_Click event")
            'Reload error message
            MsgBox(VELBENO_Language.MsgSettingsReloadError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' Default Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Owner-draws each fill-pattern entry as the image at the same index in ImageListPatternFill.
    ''' The list must hold at least as many images as the combo has items, or the lookup throws and
    ''' the failure is logged.
    ''' </summary>
    Private Sub CbxPatternFillNew_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CbxPatternFillNew.DrawItem

        Try
            ' An index of -1 means there is no item to draw, for example when nothing is selected.
            If e.Index = -1 Then Exit Sub
            e.Graphics.DrawImage(ImageListPatternFill.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFillNew_DrawItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Sizes each entry to the image list's image size. WinForms raises MeasureItem only when
    ''' DrawMode is OwnerDrawVariable.
    ''' </summary>
    Private Sub CbxPatternFillNew_MeasureItem(sender As Object, e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxPatternFillNew.MeasureItem

        Try
            e.ItemHeight = ImageListPatternFill.ImageSize.Height
            e.ItemWidth = ImageListPatternFill.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFillNew_MeasureItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Marks every key press as handled, so typed characters cannot change the selection.
    ''' Navigation keys raise no KeyPress and are unaffected.
    ''' </summary>
    Private Sub CbxPatternFillNew_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CbxPatternFillNew.KeyPress
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Same drawing as CbxPatternFillNew_DrawItem, for set 1's fill pattern.
    ''' </summary>
    Private Sub CbxPatternFill1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CbxPatternFill1.DrawItem

        Try
            If e.Index = -1 Then Exit Sub
            e.Graphics.DrawImage(ImageListPatternFill.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill1_DrawItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Same measuring as CbxPatternFillNew_MeasureItem, for set 1.
    ''' </summary>
    Private Sub CbxPatternFill1_MeasureItem(sender As Object, e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxPatternFill1.MeasureItem

        Try
            e.ItemHeight = ImageListPatternFill.ImageSize.Height
            e.ItemWidth = ImageListPatternFill.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill1_MeasureItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Discards typed characters, as for the "New" pattern box.
    ''' </summary>
    Private Sub CbxPatternFill1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CbxPatternFill1.KeyPress
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Same drawing, for set 2's fill pattern.
    ''' </summary>
    Private Sub CbxPatternFill2_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CbxPatternFill2.DrawItem

        Try
            If e.Index = -1 Then Exit Sub
            e.Graphics.DrawImage(ImageListPatternFill.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill2_DrawItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Same measuring, for set 2.
    ''' </summary>
    Private Sub CbxPatternFill2_MeasureItem(sender As Object, e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxPatternFill2.MeasureItem

        Try
            e.ItemHeight = ImageListPatternFill.ImageSize.Height
            e.ItemWidth = ImageListPatternFill.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill2_MeasureItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Discards typed characters for set 2's pattern box.
    ''' </summary>
    Private Sub CbxPatternFill2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CbxPatternFill2.KeyPress
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Same drawing, for set 3's fill pattern.
    ''' </summary>
    Private Sub CbxPatternFill3_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CbxPatternFill3.DrawItem

        Try
            If e.Index = -1 Then Exit Sub
            e.Graphics.DrawImage(ImageListPatternFill.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill3_DrawItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Same measuring, for set 3.
    ''' </summary>
    Private Sub CbxPatternFill3_MeasureItem(sender As Object, e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxPatternFill3.MeasureItem

        Try
            e.ItemHeight = ImageListPatternFill.ImageSize.Height
            e.ItemWidth = ImageListPatternFill.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxPatternFill3_MeasureItem event")
        End Try

    End Sub

    ''' <summary>
    ''' Discards typed characters for set 3's pattern box.
    ''' </summary>
    Private Sub CbxPatternFill3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CbxPatternFill3.KeyPress
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Draws border-style entries from ImageListPatternLine instead. Image order there must match
    ''' the border-style indexes that SettingsLoad restores.
    ''' </summary>
    Private Sub CbxStyleBorderNew_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CbxStyleBorderNew.DrawItem

        Try
            ' Skips the call when there is no item to draw (index -1).
            If e.Index = -1 Then Exit Sub
            e.Graphics.DrawImage(ImageListPatternLine.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorderNew_DrawItem event")
        End Try

    End Sub

End Class
