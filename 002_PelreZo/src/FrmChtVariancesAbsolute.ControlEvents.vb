' Handles the styling controls of a chart form whose settings come in groups numbered 1 to 4.
' Owner-drawn comboboxes paint each row as an image taken from one of three image lists. Selection
' changes and axis-color buttons call RefreshCharts. KeyPress handlers stop typed characters from
' reaching the boxes. The shared FrmLoaded flag gates every combobox refresh: while it is False,
' selection changes do nothing, and FormClosing sets it back to False. Each line-pattern box
' drives its paired style box, so a non-zero pattern forces style 0 and locks it. Save_Click and
' Undo_Click write or reload the settings stored under CurrentStyle.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports QlmLicenseLib

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

#Region " Combobox Event Fonction "

    ''' <summary>
    ''' Paints a fill-pattern row as the image at the same index in ImageListPatterns, so item order
    ''' in the box must match image order in the list; for example, item 3 shows
    ''' ImageListPatterns.Images(3). No background or focus rectangle is drawn, so the image alone
    ''' marks the row and selection is not highlighted.
    ''' </summary>
    Private Sub CbxFillPattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern4.DrawItem
        Try
            ' Index is -1 when there is no item to paint, such as an empty selection in the closed
            ' box. Indexing the image list with -1 would throw, hence the guard. An index past the
            ' last image still throws; the exception is logged and that row stays blank.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' ComboBox raises MeasureItem only when DrawMode is OwnerDrawVariable; otherwise the control's
    ''' ItemHeight applies and this handler never runs.
    ''' </summary>
    Private Sub CbxFillPattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern4.MeasureItem
        Try
            ' Row height equals the pattern image height, so each image fills its row exactly
            ' without clipping or gaps.
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_MeasureItem event")
        End Try
    End Sub


    ''' <summary>
    ''' Same drawing scheme as the fill-pattern box, but with ImageListLinePattern. The four
    ''' line-pattern boxes and the four column line-pattern boxes all index that one list, so a new
    ''' entry in any of them needs a matching image at the same position.
    ''' </summary>
    Private Sub CbxLinePattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePattern1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Line-style boxes draw from ImageListLineStyle. Whenever the paired pattern box moves to a
    ''' non-zero entry, the style box is forced to index 0, so image 0 is what shows in that case.
    ''' </summary>
    Private Sub CbxLineStyle1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyle1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyle2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyle3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyle4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes line-pattern rows from ImageListLinePattern; the three handlers after this one do the
    ''' same for the other line-pattern boxes.
    ''' </summary>
    Private Sub CbxLinePattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePattern1.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePattern2.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePattern3.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLinePattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePattern4.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes line-style rows from ImageListLineStyle, which can differ in size from the pattern
    ''' list; the three handlers after this one repeat this for the other style boxes.
    ''' </summary>
    Private Sub CbxLineStyle1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyle1.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyle2.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyle3.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxLineStyle4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyle4.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' A fill-pattern change only triggers a redraw. It does not affect other controls.
    ''' </summary>
    Private Sub CbxFillPattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPattern1.SelectedIndexChanged
        Try
            ' While FrmLoaded is False, which covers the time before the form sets it and the time
            ' after FormClosing clears it, any selection change is ignored, including changes made
            ' in code.
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPattern2.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPattern3.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxFillPattern4.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

#Region " Button Event Function "

    ''' <summary>
    ''' Opens the shared color dialog. Only OK copies the chosen color into this button's BackColor,
    ''' which is where the pick is kept. Because MyDialog serves all four buttons, it opens on
    ''' whatever color was last chosen through it rather than this button's own color.
    ''' </summary>
    Private Sub BtnAxisColor1_Click(sender As Object, e As EventArgs) Handles BtnAxisColor1.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnAxisColor1.BackColor = MyDialog.Color
            End If
            ' CustomColors is copied to My.Settings and RefreshCharts runs even after Cancel.
            ' Unlike the combobox handlers, this refresh has no FrmLoaded check.
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor1_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Same flow for the second axis color; each button writes only its own BackColor.
    ''' </summary>
    Private Sub BtnAxisColor2_Click(sender As Object, e As EventArgs) Handles BtnAxisColor2.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnAxisColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisColor3_Click(sender As Object, e As EventArgs) Handles BtnAxisColor3.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnAxisColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisColor4_Click(sender As Object, e As EventArgs) Handles BtnAxisColor4.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnAxisColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor4_Click event")
        End Try
    End Sub

#End Region

#Region " Combobox/checkbox Event Function "

    ''' <summary>
    ''' Couples pattern and style for group 1. Pattern index 0 leaves the style box free. Any other
    ''' index first forces style index 0 and then disables the box, so after this handler runs a
    ''' non-zero pattern is paired with style 0. Example: pattern 0→2 with style at 3 ends with
    ''' style 0, the box disabled and two refreshes. Pattern 2→0 only re-enables the box and keeps
    ''' style 0.
    ''' </summary>
    Private Sub CbxLinePattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePattern1.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxLinePattern1.SelectedIndex = 0 Then
                    CbxLineStyle1.Enabled = True
                Else
                    ' If the index actually changes, this assignment raises
                    ' CbxLineStyle1_SelectedIndexChanged at once. FrmLoaded is True here, so that
                    ' handler refreshes before the RefreshCharts call below.
                    CbxLineStyle1.SelectedIndex = 0
                    CbxLineStyle1.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern-to-style rule for group 2, applied to CbxLineStyle2.
    ''' </summary>
    Private Sub CbxLinePattern2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePattern2.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxLinePattern2.SelectedIndex = 0 Then
                    CbxLineStyle2.Enabled = True
                Else
                    CbxLineStyle2.SelectedIndex = 0
                    CbxLineStyle2.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern2_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same rule for group 3, applied to CbxLineStyle3.
    ''' </summary>
    Private Sub CbxLinePattern3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePattern3.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxLinePattern3.SelectedIndex = 0 Then
                    CbxLineStyle3.Enabled = True
                Else
                    CbxLineStyle3.SelectedIndex = 0
                    CbxLineStyle3.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern3_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same rule for group 4, applied to CbxLineStyle4.
    ''' </summary>
    Private Sub CbxLinePattern4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePattern4.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxLinePattern4.SelectedIndex = 0 Then
                    CbxLineStyle4.Enabled = True
                Else
                    CbxLineStyle4.SelectedIndex = 0
                    CbxLineStyle4.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern4_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' A style change only redraws. When a pattern handler resets the style to 0, this refresh runs
    ''' before that pattern handler's own refresh.
    ''' </summary>
    Private Sub CbxLineStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyle1.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxLineStyle2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyle2.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle2_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxLineStyle3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyle3.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxLineStyle4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyle4.SelectedIndexChanged
        Try
            If FrmLoaded Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle4_SelectedIndexChanged event")
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' FrmLoaded is cleared first, so selection changes raised while the form closes skip
    ''' RefreshCharts. Cursor.Current is reset here and again in FormClosed. This handler has no Try
    ''' block, unlike the others.
    ''' </summary>
    Private Sub FrmChtVariancesAbsolute_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FrmLoaded = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only when called by name. It calls SettingsSave and
    ''' then SettingsSaveActive for CurrentStyle, in that order; if SettingsSave throws,
    ''' SettingsSaveActive is skipped.
    ''' </summary>
    Sub Save_Click()
        Try
            SettingsSave(CurrentStyle)
            SettingsSaveActive(CurrentStyle)
        Catch ex As Exception
            Log.Error(ex, "Error in Save_Click event")
            ' A save failure is both logged and shown to the user through MsgSettingsSaveError
            ' under MsgBoxTITLE.
            MsgBox(MsgSettingsSaveError, vbInformation, MsgBoxTITLE)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the settings for CurrentStyle through SettingsLoad, then refreshes the charts. It is
    ''' also called only by name. Failures are logged without a message box, unlike Save_Click.
    ''' </summary>
    Sub Undo_Click()
        Try
            SettingsLoad(CurrentStyle)
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in Undo_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Marking every typed character as handled stops the box from acting on it, for example
    ''' jumping to an item by its first letter. Arrow keys raise KeyDown rather than KeyPress, so
    ''' keyboard navigation still changes the selection and fires SelectedIndexChanged.
    ''' </summary>
    Private Sub CbxFillPattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern1.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Blocks typed characters in the line-pattern box the same way; this and the handlers through
    ''' group 4 differ only in the box they serve.
    ''' </summary>
    Private Sub CbxLinePattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePattern1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLineStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyle1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFillPattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLinePattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePattern2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLineStyle2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyle2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFillPattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLinePattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePattern3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLineStyle3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyle3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFillPattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLinePattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePattern4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLineStyle4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyle4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Resets the cursor a second time once closing has finished.
    ''' </summary>
    Private Sub FrmChtVariancesAbsolute_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Cursor.Current = Cursors.Default
    End Sub

#Region " Combobox Event Fonction "

    ''' <summary>
    ''' Column line-pattern boxes draw from the same ImageListLinePattern as the line-pattern boxes.
    ''' Both sets must therefore list their items in the same order as that image list, and the same
    ''' -1 guard applies.
    ''' </summary>
    Private Sub CbxColumnLinePattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles _
CbxColumnLinePattern1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles _
CbxColumnLinePattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles _
CbxColumnLinePattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles _
CbxColumnLinePattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Column line-pattern rows take their size from the line-pattern images, matching the other
    ''' line-pattern boxes.
    ''' </summary>
    Private Sub CbxColumnLinePattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles _
CbxColumnLinePattern1.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles _
CbxColumnLinePattern2.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles _
CbxColumnLinePattern3.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles _
CbxColumnLinePattern4.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern4_MeasureItem event")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Typed characters are swallowed in the column line-pattern boxes as well, leaving arrow keys
    ''' and the mouse as the only ways to pick an entry.
    ''' </summary>
    Private Sub CbxColumnLinePattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
CbxColumnLinePattern1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLinePattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
CbxColumnLinePattern2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLinePattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
CbxColumnLinePattern3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLinePattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
CbxColumnLinePattern4.KeyPress
        e.Handled = True
    End Sub

#Region " Combobox/checkbox Event Function "

    ''' <summary>
    ''' Applies the pattern-to-style rule to the column group. Index 0 enables CbxColumnLineStyle1;
    ''' any other index resets it to 0 and disables it, then refreshes. Nothing happens while
    ''' FrmLoaded is False.
    ''' </summary>
    Private Sub CbxColumnLinePattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
CbxColumnLinePattern1.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxColumnLinePattern1.SelectedIndex = 0 Then
                    CbxColumnLineStyle1.Enabled = True
                Else
                    CbxColumnLineStyle1.SelectedIndex = 0
                    CbxColumnLineStyle1.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same column rule for group 2, driving CbxColumnLineStyle2.
    ''' </summary>
    Private Sub CbxColumnLinePattern2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
CbxColumnLinePattern2.SelectedIndexChanged
        Try
            If FrmLoaded Then
                If CbxColumnLinePattern2.SelectedIndex = 0 Then
                    CbxColumnLineStyle2.Enabled = True
                Else
                    CbxColumnLineStyle2.SelectedIndex = 0
                    CbxColumnLineStyle2.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern2_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

End Class
