' Event handlers for a form that styles numbers and comments, mostly keeping its preview redrawn
' as style controls change. Colour buttons open one shared Color_Dialog, and each button's
' BackColor holds the chosen colour. Its BackColorChanged handler then calls RefreshDrawings, so
' each path to a colour change ends in a redraw. Every RefreshDrawings call is gated on
' VELBENO_Language.FrmLoaded, so change events fired while controls are filled during loading do
' not redraw. Nearly every handler catches and logs its own exceptions, so one failing redraw does
' not stop the form.
Imports NLog

Partial Public Class FrmChtComments
    Inherits System.Windows.Forms.Form

    #Region " Module Level Constants and Variables "

    #End Region

    #Region " Control events "

    ''' <summary>
    ''' Marking each key press handled throws away typed characters, so the pattern can't be typed
    ''' into the box. Arrow keys raise KeyDown rather than KeyPress, so keyboard navigation is not
    ''' blocked here.
    ''' </summary>
    Private Sub CbxNumberFillPattern_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxNumberFillPattern.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxNumberFillPattern_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxNumberFillPattern.SelectedIndexChanged
        Try
            ' Until FrmLoaded is set, the selection may be changing because the form is filling
            ' its controls, so no redraw is done.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            ' The exception is logged with the handler's name and then swallowed, so the user sees
            ' no error and the preview keeps its last state.
            Log.Error(ex, "Error in CbxNumberFillPattern_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' BackColorChanged also fires when code assigns the colour, not only when the user picks it.
    ''' The FrmLoaded check stops those assignments from redrawing during loading.
    ''' </summary>
    Private Sub BtnNumberFontColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnNumberFontColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberFontColor_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnNumberLineColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnNumberLineColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberLineColor_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnNumberFillColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnNumberFillColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNumberFillColor_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnCommentFontColor_Click(sender As Object, e As EventArgs) Handles BtnCommentFontColor.Click
        Try
            ' If the dialog is cancelled, BackColor stays unchanged and no redraw follows.
            ' Choosing the colour already shown also sets an equal value, which does not raise
            ' BackColorChanged.
            If Color_Dialog.ShowDialog = DialogResult.OK Then
                BtnCommentFontColor.BackColor = Color_Dialog.Color
            End If

            ' The custom colours are saved whatever the dialog result, so swatches the user
            ' defined are kept even after Cancel. Color_Dialog is shared, so the next colour
            ' button opens with the same swatches.
            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentFontColor_Click event")
        End Try
    End Sub

    Private Sub BtnCommentLineColor_Click(sender As Object, e As EventArgs) Handles BtnCommentLineColor.Click
        Try
            If Color_Dialog.ShowDialog = DialogResult.OK Then
                BtnCommentLineColor.BackColor = Color_Dialog.Color
            End If

            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentLineColor_Click event")
        End Try
    End Sub

    Private Sub BtnCommentFillColor_Click(sender As Object, e As EventArgs) Handles BtnCommentFillColor.Click
        Try
            If Color_Dialog.ShowDialog = DialogResult.OK Then
                BtnCommentFillColor.BackColor = Color_Dialog.Color
            End If

            My.Settings.CustomColors = Color_Dialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentFillColor_Click event")
        End Try
    End Sub

    Private Sub CbxCommentLineStyle_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxCommentLineStyle.DrawItem
        Try
            ' Index -1 is passed when there is no item to draw, such as an empty selection.
            ' Otherwise the item at index n shows image n at the bounds' top-left, so the image
            ' list must have the same order and count as the items. An index with no image throws,
            ' and the error is logged.
            If e.Index <> -1 Then e.Graphics.DrawImage(ImageListLinePatternComments.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentLineStyle_DrawItem event")
        End Try
    End Sub

    Private Sub CbxCommentLineStyle_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxCommentLineStyle.MeasureItem
        Try
            ' MeasureItem is raised only when the combo's DrawMode is OwnerDrawVariable. Each item
            ' gets the image list's single fixed size, so 100×16 images give 16-pixel rows.
            e.ItemHeight = ImageListLinePatternComments.ImageSize.Height
            e.ItemWidth = ImageListLinePatternComments.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentLineStyle_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxCommentLineStyle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxCommentLineStyle.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The line pattern is read back through the selected index, so a change here redraws the
    ''' preview once the form is loaded.
    ''' </summary>
    Private Sub CbxCommentLineStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxCommentLineStyle.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentLineStyle_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxCommentFillPattern_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxCommentFillPattern.DrawItem
        Try
            ' Uses the same index-to-image mapping as the line style combo, but draws from
            ' ImageListPatternComments.
            If e.Index <> -1 Then e.Graphics.DrawImage(ImageListPatternComments.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFillPattern_DrawItem event")
        End Try
    End Sub

    Private Sub CbxCommentFillPattern_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxCommentFillPattern.MeasureItem
        Try
            ' Sizes each item to match the fill pattern images, just as the line style combo does
            ' with its own list.
            e.ItemHeight = ImageListPatternComments.ImageSize.Height
            e.ItemWidth = ImageListPatternComments.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFillPattern_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Blocks typed characters here too, so the fill pattern can only be chosen from the list.
    ''' </summary>
    Private Sub CbxCommentFillPattern_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxCommentFillPattern.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxCommentFillPattern_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxCommentFillPattern.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFillPattern_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' These three colour handlers close the loop started by the comment colour Click handlers
    ''' above.
    ''' </summary>
    Private Sub BtnCommentFontColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnCommentFontColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentFontColor_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnCommentLineColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnCommentLineColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentLineColor_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnCommentFillColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnCommentFillColor.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCommentFillColor_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' TextChanged fires on every character, so typing "12" redraws first with "1" and then with
    ''' "12". An exception raised by partial text is logged rather than shown.
    ''' </summary>
    Private Sub TxtCommentFontName_TextChanged(sender As Object, e As EventArgs) Handles TxtCommentFontName.TextChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in TxtCommentFontName_TextChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The size is still free text here, so non-numeric input also reaches the redraw, and any
    ''' failure is caught below.
    ''' </summary>
    Private Sub TxtCommentFontSize_TextChanged(sender As Object, e As EventArgs) Handles TxtCommentFontSize.TextChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in TxtCommentFontSize_TextChanged event")
        End Try
    End Sub

    Private Sub CbxCommentFontBold_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCommentFontBold.CheckedChanged
        Try
            ' The redraw is gated, but the appearance update below is not, so toggles set during
            ' loading still get matching hover colours.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()

            ' The mouse-down and mouse-over colours follow the checked state. Hovering over or
            ' pressing the flat toggle then keeps its checked or unchecked look instead of
            ' flashing a default colour.
            If CbxCommentFontBold.Checked Then
                CbxCommentFontBold.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCommentFontBold.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCommentFontBold.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCommentFontBold.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFontBold_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxCommentFontItalic_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCommentFontItalic.CheckedChanged
        Try
            ' Same pattern as the bold toggle: redraw once loaded, then match the hover and
            ' pressed colours to the state.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()

            If CbxCommentFontItalic.Checked Then
                CbxCommentFontItalic.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCommentFontItalic.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCommentFontItalic.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCommentFontItalic.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFontItalic_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxCommentFontUnderline_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCommentFontUnderline.CheckedChanged
        Try
            ' The underline toggle follows the same redraw-then-recolour order as bold and italic.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()

            If CbxCommentFontUnderline.Checked Then
                CbxCommentFontUnderline.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCommentFontUnderline.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCommentFontUnderline.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCommentFontUnderline.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFontUnderline_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxCommentFontStrike_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCommentFontStrike.CheckedChanged
        Try
            ' The strike toggle completes the four style toggles, each coloured from ColorChecked
            ' or ColorUnChecked.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()

            If CbxCommentFontStrike.Checked Then
                CbxCommentFontStrike.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCommentFontStrike.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCommentFontStrike.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCommentFontStrike.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentFontStrike_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxCommentRounderCorners_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCommentRounderCorners.CheckedChanged
        Try
            ' Only a redraw here; this checkbox keeps its default flat appearance.
            If VELBENO_Language.FrmLoaded Then RefreshDrawings()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCommentRounderCorners_CheckedChanged event")
        End Try
    End Sub

    Private Sub BtnFontEditNumber_Click(sender As Object, e As EventArgs) Handles BtnFontEditNumber.Click
        Try
            ' Passes the number section's controls in the order name, size, bold, italic,
            ' underline, strike. The comment button below passes its own set in the same order, so
            ' both sections share one font routine.
            FontAssignment(TxtNumberFontName, TxtNumberFontSize, CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEditNumber_Click event")
        End Try
    End Sub

    Private Sub BtnFontEditComment_Click(sender As Object, e As EventArgs) Handles BtnFontEditComment.Click
        Try
            ' If FontAssignment changes these comment controls, their TextChanged and
            ' CheckedChanged handlers above each call RefreshDrawings. One font edit can therefore
            ' cause several redraws.
            FontAssignment(TxtCommentFontName, TxtCommentFontSize, CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEditComment_Click event")
        End Try
    End Sub

    Private Sub FrmChtComments_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting Cursor.Current means a cursor left set, such as a wait cursor, does not stay
        ' after the form closes. This handler has no exception handling of its own.
        Cursor.Current = Cursors.Default
    End Sub

    #End Region

End Class
