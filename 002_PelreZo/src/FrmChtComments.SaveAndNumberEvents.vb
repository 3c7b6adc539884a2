' Saves and reloads the comment style settings for the style chosen in
' VELBENO_Language.CurrentStyle, and reacts to edits of the controls for the number marker's look.
' BtnSave_Click calls SettingsSave and then SettingsSaveActive. SettingsSaveActive copies the
' chosen style's twenty StyleN values into the StyleActive settings and writes all settings with
' My.Settings.Save, while BtnUndo_Click goes back through SettingsLoad instead. Each color button
' keeps the picked color as its own BackColor and stores the dialog's custom palette in
' My.Settings.CustomColors. The font, line-style and fill-pattern controls call RefreshDrawings
' only while VELBENO_Language.FrmLoaded is True, and the two style combo boxes draw their items
' from image lists whose image order must match the item order.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports NLog

Partial Public Class FrmChtComments
    Inherits System.Windows.Forms.Form

    '  #################################################################################
    '  #---------------------- Save Actives as Default    -------------------------------#
    '  #################################################################################

    '//---------------------- Settings Form Save ACTIVES
    Private Sub SettingsSaveActive(Style As Integer)
        ' Copies one stored style set into the StyleActive settings and then saves everything. Any
        ' failure is logged here and rethrown, so a caller such as BtnSave_Click can show its own
        ' error message.
        Try
            ' Style picks which of the five stored sets, 0 to 4, becomes active, and each case
            ' copies the same twenty values. For Style 2, for example, StyleActiveCommentsWidth
            ' receives Style2CommentsWidth. A Style outside 0 to 4 matches no case: it leaves the
            ' active values unchanged and still reaches the Save call below.
            Select Case Style
                Case 0
                    ' The first seven assignments cover the number marker: font color, font,
                    ' outline color, style and weight, fill color and pattern. The rest cover the
                    ' comment box. A setting added to a style set must be added to all five cases,
                    ' or the active copy keeps a stale value for the styles that were missed.
                    My.Settings.StyleActiveFontCommentsNumberColor = My.Settings.Style0FontCommentsNumberColor
                    My.Settings.StyleActiveFontCommentsNumberFont = My.Settings.Style0FontCommentsNumberFont
                    My.Settings.StyleActiveCommentsNumberLineColor = My.Settings.Style0CommentsNumberLineColor
                    My.Settings.StyleActiveCommentsNumberLineStyle = My.Settings.Style0CommentsNumberLineStyle
                    My.Settings.StyleActiveCommentsNumberLineWeight = My.Settings.Style0CommentsNumberLineWeight
                    My.Settings.StyleActiveCommentsNumberFillColor = My.Settings.Style0CommentsNumberFillColor
                    My.Settings.StyleActiveCommentsNumberFillPattern = My.Settings.Style0CommentsNumberFillPattern
                    My.Settings.StyleActiveFontCommentsColor = My.Settings.Style0FontCommentsColor
                    My.Settings.StyleActiveFontCommentsFont = My.Settings.Style0FontCommentsFont
                    My.Settings.StyleActiveCommentsLineColor = My.Settings.Style0CommentsLineColor
                    My.Settings.StyleActiveCommentsLineStyle = My.Settings.Style0CommentsLineStyle
                    My.Settings.StyleActiveCommentsLineWeight = My.Settings.Style0CommentsLineWeight
                    My.Settings.StyleActiveCommentsFillColor = My.Settings.Style0CommentsFillColor
                    My.Settings.StyleActiveCommentsFillPattern = My.Settings.Style0CommentsFillPattern
                    My.Settings.StyleActiveCommentsRounded = My.Settings.Style0CommentsRounded
                    My.Settings.StyleActiveCommentsNCountComment = My.Settings.Style0CommentsNCountComment
                    My.Settings.StyleActiveCommentsHeight = My.Settings.Style0CommentsHeight
                    My.Settings.StyleActiveCommentsWidth = My.Settings.Style0CommentsWidth
                    My.Settings.StyleActiveCommentsNCountNumber = My.Settings.Style0CommentsNCountNumber
                    My.Settings.StyleActiveCommentsNumberSize = My.Settings.Style0CommentsNumberSize
                Case 1
                    My.Settings.StyleActiveFontCommentsNumberColor = My.Settings.Style1FontCommentsNumberColor
                    My.Settings.StyleActiveFontCommentsNumberFont = My.Settings.Style1FontCommentsNumberFont
                    My.Settings.StyleActiveCommentsNumberLineColor = My.Settings.Style1CommentsNumberLineColor
                    My.Settings.StyleActiveCommentsNumberLineStyle = My.Settings.Style1CommentsNumberLineStyle
                    My.Settings.StyleActiveCommentsNumberLineWeight = My.Settings.Style1CommentsNumberLineWeight
                    My.Settings.StyleActiveCommentsNumberFillColor = My.Settings.Style1CommentsNumberFillColor
                    My.Settings.StyleActiveCommentsNumberFillPattern = My.Settings.Style1CommentsNumberFillPattern
                    My.Settings.StyleActiveFontCommentsColor = My.Settings.Style1FontCommentsColor
                    My.Settings.StyleActiveFontCommentsFont = My.Settings.Style1FontCommentsFont
                    My.Settings.StyleActiveCommentsLineColor = My.Settings.Style1CommentsLineColor
                    My.Settings.StyleActiveCommentsLineStyle = My.Settings.Style1CommentsLineStyle
                    My.Settings.StyleActiveCommentsLineWeight = My.Settings.Style1CommentsLineWeight
                    My.Settings.StyleActiveCommentsFillColor = My.Settings.Style1CommentsFillColor
                    My.Settings.StyleActiveCommentsFillPattern = My.Settings.Style1CommentsFillPattern
                    My.Settings.StyleActiveCommentsRounded = My.Settings.Style1CommentsRounded
                    My.Settings.StyleActiveCommentsNCountComment = My.Settings.Style1CommentsNCountComment
                    My.Settings.StyleActiveCommentsHeight = My.Settings.Style1CommentsHeight
                    My.Settings.StyleActiveCommentsWidth = My.Settings.Style1CommentsWidth
                    My.Settings.StyleActiveCommentsNCountNumber = My.Settings.Style1CommentsNCountNumber
                    My.Settings.StyleActiveCommentsNumberSize = My.Settings.Style1CommentsNumberSize
                Case 2
                    My.Settings.StyleActiveFontCommentsNumberColor = My.Settings.Style2FontCommentsNumberColor
                    My.Settings.StyleActiveFontCommentsNumberFont = My.Settings.Style2FontCommentsNumberFont
                    My.Settings.StyleActiveCommentsNumberLineColor = My.Settings.Style2CommentsNumberLineColor
                    My.Settings.StyleActiveCommentsNumberLineStyle = My.Settings.Style2CommentsNumberLineStyle
                    My.Settings.StyleActiveCommentsNumberLineWeight = My.Settings.Style2CommentsNumberLineWeight
                    My.Settings.StyleActiveCommentsNumberFillColor = My.Settings.Style2CommentsNumberFillColor
                    My.Settings.StyleActiveCommentsNumberFillPattern = My.Settings.Style2CommentsNumberFillPattern
                    My.Settings.StyleActiveFontCommentsColor = My.Settings.Style2FontCommentsColor
                    My.Settings.StyleActiveFontCommentsFont = My.Settings.Style2FontCommentsFont
                    My.Settings.StyleActiveCommentsLineColor = My.Settings.Style2CommentsLineColor
                    My.Settings.StyleActiveCommentsLineStyle = My.Settings.Style2CommentsLineStyle
                    My.Settings.StyleActiveCommentsLineWeight = My.Settings.Style2CommentsLineWeight
                    My.Settings.StyleActiveCommentsFillColor = My.Settings.Style2CommentsFillColor
                    My.Settings.StyleActiveCommentsFillPattern = My.Settings.Style2CommentsFillPattern
                    My.Settings.StyleActiveCommentsRounded = My.Settings.Style2CommentsRounded
                    My.Settings.StyleActiveCommentsNCountComment = My.Settings.Style2CommentsNCountComment
                    My.Settings.StyleActiveCommentsHeight = My.Settings.Style2CommentsHeight
                    My.Settings.StyleActiveCommentsWidth = My.Settings.Style2CommentsWidth
                    My.Settings.StyleActiveCommentsNCountNumber = My.Settings.Style2CommentsNCountNumber
                    My.Settings.StyleActiveCommentsNumberSize = My.Settings.Style2CommentsNumberSize
                Case 3
                    My.Settings.StyleActiveFontCommentsNumberColor = My.Settings.Style3FontCommentsNumberColor
                    My.Settings.StyleActiveFontCommentsNumberFont = My.Settings.Style3FontCommentsNumberFont
                    My.Settings.StyleActiveCommentsNumberLineColor = My.Settings.Style3CommentsNumberLineColor
                    My.Settings.StyleActiveCommentsNumberLineStyle = My.Settings.Style3CommentsNumberLineStyle
                    My.Settings.StyleActiveCommentsNumberLineWeight = My.Settings.Style3CommentsNumberLineWeight
                    My.Settings.StyleActiveCommentsNumberFillColor = My.Settings.Style3CommentsNumberFillColor
                    My.Settings.StyleActiveCommentsNumberFillPattern = My.Settings.Style3CommentsNumberFillPattern
                    My.Settings.StyleActiveFontCommentsColor = My.Settings.Style3FontCommentsColor
                    My.Settings.StyleActiveFontCommentsFont = My.Settings.Style3FontCommentsFont
                    My.Settings.StyleActiveCommentsLineColor = My.Settings.Style3CommentsLineColor
                    My.Settings.StyleActiveCommentsLineStyle = My.Settings.Style3CommentsLineStyle
                    My.Settings.StyleActiveCommentsLineWeight = My.Settings.Style3CommentsLineWeight
                    My.Settings.StyleActiveCommentsFillColor = My.Settings.Style3CommentsFillColor
                    My.Settings.StyleActiveCommentsFillPattern = My.Settings.Style3CommentsFillPattern
                    My.Settings.StyleActiveCommentsRounded = My.Settings.Style3CommentsRounded
                    My.Settings.StyleActiveCommentsNCountComment = My.Settings.Style3CommentsNCountComment
                    My.Settings.StyleActiveCommentsHeight = My.Settings.Style3CommentsHeight
                    My.Settings.StyleActiveCommentsWidth = My.Settings.Style3CommentsWidth
                    My.Settings.StyleActiveCommentsNCountNumber = My.Settings.Style3CommentsNCountNumber
                    My.Settings.StyleActiveCommentsNumberSize = My.Settings.Style3CommentsNumberSize
                Case 4
                    My.Settings.StyleActiveFontCommentsNumberColor = My.Settings.Style4FontCommentsNumberColor
                    My.Settings.StyleActiveFontCommentsNumberFont = My.Settings.Style4FontCommentsNumberFont
                    My.Settings.StyleActiveCommentsNumberLineColor = My.Settings.Style4CommentsNumberLineColor
                    My.Settings.StyleActiveCommentsNumberLineStyle = My.Settings.Style4CommentsNumberLineStyle
                    My.Settings.StyleActiveCommentsNumberLineWeight = My.Settings.Style4CommentsNumberLineWeight
                    My.Settings.StyleActiveCommentsNumberFillColor = My.Settings.Style4CommentsNumberFillColor
                    My.Settings.StyleActiveCommentsNumberFillPattern = My.Settings.Style4CommentsNumberFillPattern
                    My.Settings.StyleActiveFontCommentsColor = My.Settings.Style4FontCommentsColor
                    My.Settings.StyleActiveFontCommentsFont = My.Settings.Style4FontCommentsFont
                    My.Settings.StyleActiveCommentsLineColor = My.Settings.Style4CommentsLineColor
                    My.Settings.StyleActiveCommentsLineStyle = My.Settings.Style4CommentsLineStyle
                    My.Settings.StyleActiveCommentsLineWeight = My.Settings.Style4CommentsLineWeight
                    My.Settings.StyleActiveCommentsFillColor = My.Settings.Style4CommentsFillColor
                    My.Settings.StyleActiveCommentsFillPattern = My.Settings.Style4CommentsFillPattern
                    My.Settings.StyleActiveCommentsRounded = My.Settings.Style4CommentsRounded
                    My.Settings.StyleActiveCommentsNCountComment = My.Settings.Style4CommentsNCountComment
                    My.Settings.StyleActiveCommentsHeight = My.Settings.Style4CommentsHeight
                    My.Settings.StyleActiveCommentsWidth = My.Settings.Style4CommentsWidth
                    My.Settings.StyleActiveCommentsNCountNumber = My.Settings.Style4CommentsNCountNumber
                    My.Settings.StyleActiveCommentsNumberSize = My.Settings.Style4CommentsNumberSize
            End Select

            ' Save writes every user setting, not only the ones assigned above, so pending
            ' in-memory changes such as CustomColors from the color buttons are written here as
            ' well.
            My.Settings.Save()
        Catch ex As Exception
            Log.Error(ex, "Error while saving settings active")
            ' Throw without an argument keeps the original stack trace, so the caller logs the
            ' same exception again under its own message.
            Throw
        End Try
    End Sub

    '//--------- Button Save
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Log.InfoExtended("BEG", "BtnSave_Click")

        Try

            ' The wait cursor only shows that the synchronous save is running. The Finally block
            ' restores the default cursor whether the save succeeds or throws.
            Cursor.Current = Cursors.WaitCursor

            ' SettingsSaveActive copies whatever the StyleN settings for this style hold at the
            ' moment it runs. If the two calls were swapped, it would copy those values as they
            ' were before SettingsSave ran.
            SettingsSave(VELBENO_Language.CurrentStyle)
            SettingsSaveActive(VELBENO_Language.CurrentStyle)

            ' Shown whenever SettingsSave and SettingsSaveActive return without throwing. Errors
            ' inside SettingsSaveActive are logged there and passed on to this Catch.
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, vbInformation, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            ' This Catch covers failures from either call. If SettingsSave throws,
            ' SettingsSaveActive is skipped and the active set is left as it was.
            Log.Error(ex, "Error in BtnSave_Click event")

            MsgBox(VELBENO_Language.MsgSettingsSaveError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try

        ' The END entry is written on both the success path and the error path, because the Catch
        ' does not rethrow.
        Log.InfoExtended("END", "BtnSave_Click")
    End Sub

    '//--------- Button Undo
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        ' Drops unsaved edits by reloading the current style through SettingsLoad. Unlike
        ' BtnSave_Click, this handler writes no BEG or END log entries; only failures are logged.
        Try

            Cursor.Current = Cursors.WaitCursor

            SettingsLoad(VELBENO_Language.CurrentStyle)

            ' The reload message appears only if SettingsLoad returns normally; otherwise the
            ' Catch shows the reload error message instead.
            MsgBox(VELBENO_Language.MsgSettingsReload, vbInformation, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnUndo_Click event")

            MsgBox(VELBENO_Language.MsgSettingsReloadError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------------------------
    '//********************************     Color Setting
    '-------------------------------------------------------------------------------------------------------------


    '//----------  Number FontColor
    Private Sub BtnNumberFontColor_Click(sender As Object, e As EventArgs) Handles BtnNumberFontColor.Click
        Try
            ' The button doubles as the color swatch: on OK its BackColor becomes the chosen
            ' color, and Cancel leaves it untouched.
            If Color_Dialog.ShowDialog() = DialogResult.OK Then
                BtnNumberFontColor.BackColor = Color_Dialog.Color
            End If
            ' This line runs after both OK and Cancel, because the user may have edited the custom
            ' palette in the dialog before cancelling. It changes only the in-memory setting,
            ' which is written on the next My.Settings.Save, for example in SettingsSaveActive.
            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberFontColor_Click event")

        End Try
    End Sub

    '//---------- Number Line Color
    Private Sub BtnNumberLineColor_Click(sender As Object, e As EventArgs) Handles BtnNumberLineColor.Click
        Try
            ' This follows the same pattern as the number font color. The shared Color_Dialog
            ' opens on whatever color it last returned, since nothing resets it here, and only OK
            ' changes this button's BackColor.
            If Color_Dialog.ShowDialog() = DialogResult.OK Then
                BtnNumberLineColor.BackColor = Color_Dialog.Color
            End If
            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberLineColor_Click event")

        End Try
    End Sub

    '//---------- Number Fill Color
    Private Sub BtnNumberFillColor_Click(sender As Object, e As EventArgs) Handles BtnNumberFillColor.Click
        Try
            ' The fill swatch follows the same rule. Errors from the dialog are logged and
            ' swallowed, so a failed pick leaves the form open and the other swatches unchanged.
            If Color_Dialog.ShowDialog() = DialogResult.OK Then
                BtnNumberFillColor.BackColor = Color_Dialog.Color
            End If
            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberFillColor_Click event")

        End Try
    End Sub

    Private Sub TxtNumberFontName_TextChanged(sender As Object, e As EventArgs) Handles TxtNumberFontName.TextChanged
        ' Each text change, including every keystroke, triggers a full RefreshDrawings once
        ' FrmLoaded is True. Changes made while FrmLoaded is False are ignored, so filling this
        ' box before that flag is set causes no redraw.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TxtNumberFontName_TextChanged event")

        End Try

    End Sub

    Private Sub TxtNumberFontSize_TextChanged(sender As Object, e As EventArgs) Handles TxtNumberFontSize.TextChanged
        ' The size text is not checked here. If RefreshDrawings throws on a value such as an empty
        ' or non-numeric size, the exception is only logged and the form stays open.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TxtNumberFontSize_TextChanged event")

        End Try
    End Sub

    Private Sub CbxNumberFontBold_CheckedChanged(sender As Object, e As EventArgs) Handles CbxNumberFontBold.CheckedChanged
        ' The redraw waits for FrmLoaded, but the styling below runs on every change, so the check
        ' box's look stays in step with Checked even during loading.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If

            ' The hover and pressed colors are set to match the current state. When Checked
            ' becomes True, both become ColorChecked, and when it becomes False, both become
            ' ColorUnChecked.
            If CbxNumberFontBold.Checked Then
                CbxNumberFontBold.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxNumberFontBold.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxNumberFontBold.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxNumberFontBold.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFontBold_CheckedChanged event")

        End Try
    End Sub

    Private Sub CbxNumberFontItalic_CheckedChanged(sender As Object, e As EventArgs) Handles CbxNumberFontItalic.CheckedChanged
        ' This repeats the bold handler's sequence for the italic check box: a redraw gated on
        ' FrmLoaded, then hover and pressed colors set from Checked.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
            If CbxNumberFontItalic.Checked Then
                CbxNumberFontItalic.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxNumberFontItalic.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxNumberFontItalic.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxNumberFontItalic.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFontItalic_CheckedChanged event")

        End Try
    End Sub

    Private Sub CbxNumberFontUnderline_CheckedChanged(sender As Object, e As EventArgs) Handles CbxNumberFontUnderline.CheckedChanged
        ' This is the same gated redraw and state-matched hover and pressed coloring, applied to
        ' the underline check box.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
            If CbxNumberFontUnderline.Checked Then
                CbxNumberFontUnderline.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxNumberFontUnderline.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxNumberFontUnderline.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxNumberFontUnderline.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFontUnderline_CheckedChanged event")

        End Try
    End Sub

    Private Sub CbxNumberFontStrike_CheckedChanged(sender As Object, e As EventArgs) Handles CbxNumberFontStrike.CheckedChanged
        ' This is the same gated redraw and state-matched hover and pressed coloring, applied to
        ' the strike-through check box.
        Try
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
            If CbxNumberFontStrike.Checked Then
                CbxNumberFontStrike.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxNumberFontStrike.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxNumberFontStrike.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxNumberFontStrike.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFontStrike_CheckedChanged event")

        End Try
    End Sub

    Private Sub CbxNumberLineStyle_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxNumberLineStyle.DrawItem
        Try
            ' The image at the item's index in ImageListLinePatternComments is drawn at the item's
            ' top-left corner, so combo item i must correspond to image i. Index is -1 when there
            ' is no item to draw, and nothing is drawn then. An index past the image count throws,
            ' is only logged, and leaves that item blank.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternComments.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberLineStyle_DrawItem event")

        End Try
    End Sub

    Private Sub CbxNumberLineStyle_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxNumberLineStyle.MeasureItem
        Try
            ' MeasureItem is raised only in a variable owner-draw mode. It gives every item
            ' exactly the image list's image size, so each pattern picture fills its row without
            ' scaling or clipping.
            e.ItemHeight = ImageListLinePatternComments.ImageSize.Height
            e.ItemWidth = ImageListLinePatternComments.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberLineStyle_MeasureItem event")

        End Try
    End Sub

    Private Sub CbxNumberLineStyle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxNumberLineStyle.KeyPress
        ' Marking every KeyPress as handled discards typed characters, so no free text can enter
        ' the box. The line style changes only by selecting an item, which arrives through
        ' SelectedIndexChanged.
        e.Handled = True
    End Sub

    Private Sub CbxNumberLineStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxNumberLineStyle.SelectedIndexChanged
        Try
            ' A new line-style selection is previewed at once through RefreshDrawings, but only
            ' after FrmLoaded is True, so setting SelectedIndex while loading causes no redraw.
            If VELBENO_Language.FrmLoaded Then

                RefreshDrawings()

            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberLineStyle_SelectedIndexChanged event")

        End Try

    End Sub

    Private Sub CbxNumberFillPattern_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxNumberFillPattern.DrawItem
        Try
            ' This combo uses ImageListPatternComments rather than the line-style list, so its
            ' item order must match that list's image order. The -1 guard plays the same role as
            ' in the line-style combo.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternComments.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFillPattern_DrawItem event")

        End Try
    End Sub

    Private Sub CbxNumberFillPattern_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxNumberFillPattern.MeasureItem
        Try
            ' Item size follows the fill-pattern images, which are measured separately and can
            ' differ in size from the line-style images.
            e.ItemHeight = ImageListPatternComments.ImageSize.Height
            e.ItemWidth = ImageListPatternComments.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxNumberFillPattern_MeasureItem event")

        End Try
    End Sub


End Class
