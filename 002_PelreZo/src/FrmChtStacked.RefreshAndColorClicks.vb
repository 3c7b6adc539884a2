' Lets the user pick eight sets of fill colour, fill pattern, border style, border pattern, border
' colour and font colour, and redraws two charts from those choices onto the bitmap held by
' PictureBox1. The form's controls hold all of this state: each colour lives in a button's
' BackColor and each pattern or style in a combo box's SelectedIndex. RefreshCharts reads every
' one of them again on each call. All colour buttons share one dialog, MyDialog, whose custom
' colours are copied to My.Settings after each use. The border-pattern combo boxes are owner-drawn
' from ImageListLinePatternScenarios and ignore typed characters.
Imports System.Windows.Forms

Imports System.Drawing.Drawing2D

Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form


#Region "Screen Drawing"


    ''' <summary>
    ''' Repaints both charts from the current control values. None of the handlers below call it, so
    ''' a new colour or selection shows only once this runs. PictureBox1.Image must already hold a
    ''' bitmap, because Graphics.FromImage throws on a null image and on an indexed-pixel image.
    ''' Both chart calls receive the same 48 values in the same grouped order: eight fill colours,
    ''' eight fill patterns, eight border styles, eight border patterns, eight border colours, then
    ''' eight font colours. Only the anchor point differs, (60, 250) against (400, 250), so the two
    ''' charts always share one style per slot.
    ''' </summary>
    Private Sub RefreshCharts()

        ' The Graphics is disposed at End Using, before PictureBox1.Refresh, so all drawing on the
        ' bitmap is finished before the control repaints. Clearing to white first wipes both
        ' charts from the previous call. A SelectedIndex of -1, meaning nothing is selected, is
        ' passed on unchanged to the drawing methods.
        Using G As Graphics = Graphics.FromImage(Me.PictureBox1.Image)

            ' Clear the PictureBox
            G.Clear(Color.White)

            ' Draw the chart
            DrawChart100(
                 G,
                 New Point(60, 250),
                 Me.BtnFillColor1.BackColor,
                 Me.BtnFillColor2.BackColor,
                 Me.BtnFillColor3.BackColor,
                 Me.BtnFillColor4.BackColor,
                 Me.BtnFillColor5.BackColor,
                 Me.BtnFillColor6.BackColor,
                 Me.BtnFillColor7.BackColor,
                 Me.BtnFillColor8.BackColor,
                 Me.CbxFillPattern1.SelectedIndex,
                 Me.CbxFillPattern2.SelectedIndex,
                 Me.CbxFillPattern3.SelectedIndex,
                 Me.CbxFillPattern4.SelectedIndex,
                 Me.CbxFillPattern5.SelectedIndex,
                 Me.CbxFillPattern6.SelectedIndex,
                 Me.CbxFillPattern7.SelectedIndex,
                 Me.CbxFillPattern8.SelectedIndex,
                 Me.CbxBorderStyle1.SelectedIndex,
                 Me.CbxBorderStyle2.SelectedIndex,
                 Me.CbxBorderStyle3.SelectedIndex,
                 Me.CbxBorderStyle4.SelectedIndex,
                 Me.CbxBorderStyle5.SelectedIndex,
                 Me.CbxBorderStyle6.SelectedIndex,
                 Me.CbxBorderStyle7.SelectedIndex,
                 Me.CbxBorderStyle8.SelectedIndex,
                 Me.CbxBorderPattern1.SelectedIndex,
                 Me.CbxBorderPattern2.SelectedIndex,
                 Me.CbxBorderPattern3.SelectedIndex,
                 Me.CbxBorderPattern4.SelectedIndex,
                 Me.CbxBorderPattern5.SelectedIndex,
                 Me.CbxBorderPattern6.SelectedIndex,
                 Me.CbxBorderPattern7.SelectedIndex,
                 Me.CbxBorderPattern8.SelectedIndex,
                 Me.BtnBorderColor1.BackColor,
                 Me.BtnBorderColor2.BackColor,
                 Me.BtnBorderColor3.BackColor,
                 Me.BtnBorderColor4.BackColor,
                 Me.BtnBorderColor5.BackColor,
                 Me.BtnBorderColor6.BackColor,
                 Me.BtnBorderColor7.BackColor,
                 Me.BtnBorderColor8.BackColor,
                 Me.BtnFontColor1.BackColor,
                 Me.BtnFontColor2.BackColor,
                 Me.BtnFontColor3.BackColor,
                 Me.BtnFontColor4.BackColor,
                 Me.BtnFontColor5.BackColor,
                 Me.BtnFontColor6.BackColor,
                 Me.BtnFontColor7.BackColor,
                 Me.BtnFontColor8.BackColor
             )
            ' Draw the chart
            DrawChartStandard(
                 G,
                 New Point(400, 250),
                 Me.BtnFillColor1.BackColor,
                 Me.BtnFillColor2.BackColor,
                 Me.BtnFillColor3.BackColor,
                 Me.BtnFillColor4.BackColor,
                 Me.BtnFillColor5.BackColor,
                 Me.BtnFillColor6.BackColor,
                 Me.BtnFillColor7.BackColor,
                 Me.BtnFillColor8.BackColor,
                 Me.CbxFillPattern1.SelectedIndex,
                 Me.CbxFillPattern2.SelectedIndex,
                 Me.CbxFillPattern3.SelectedIndex,
                 Me.CbxFillPattern4.SelectedIndex,
                 Me.CbxFillPattern5.SelectedIndex,
                 Me.CbxFillPattern6.SelectedIndex,
                 Me.CbxFillPattern7.SelectedIndex,
                 Me.CbxFillPattern8.SelectedIndex,
                 Me.CbxBorderStyle1.SelectedIndex,
                 Me.CbxBorderStyle2.SelectedIndex,
                 Me.CbxBorderStyle3.SelectedIndex,
                 Me.CbxBorderStyle4.SelectedIndex,
                 Me.CbxBorderStyle5.SelectedIndex,
                 Me.CbxBorderStyle6.SelectedIndex,
                 Me.CbxBorderStyle7.SelectedIndex,
                 Me.CbxBorderStyle8.SelectedIndex,
                 Me.CbxBorderPattern1.SelectedIndex,
                 Me.CbxBorderPattern2.SelectedIndex,
                 Me.CbxBorderPattern3.SelectedIndex,
                 Me.CbxBorderPattern4.SelectedIndex,
                 Me.CbxBorderPattern5.SelectedIndex,
                 Me.CbxBorderPattern6.SelectedIndex,
                 Me.CbxBorderPattern7.SelectedIndex,
                 Me.CbxBorderPattern8.SelectedIndex,
                 Me.BtnBorderColor1.BackColor,
                 Me.BtnBorderColor2.BackColor,
                 Me.BtnBorderColor3.BackColor,
                 Me.BtnBorderColor4.BackColor,
                 Me.BtnBorderColor5.BackColor,
                 Me.BtnBorderColor6.BackColor,
                 Me.BtnBorderColor7.BackColor,
                 Me.BtnBorderColor8.BackColor,
                 Me.BtnFontColor1.BackColor,
                 Me.BtnFontColor2.BackColor,
                 Me.BtnFontColor3.BackColor,
                 Me.BtnFontColor4.BackColor,
                 Me.BtnFontColor5.BackColor,
                 Me.BtnFontColor6.BackColor,
                 Me.BtnFontColor7.BackColor,
                 Me.BtnFontColor8.BackColor
             )

        End Using

        ' Drawing into the bitmap does not notify the PictureBox. Refresh invalidates it and
        ' repaints at once; without this call the old image stays on screen until something else
        ' causes a paint.
        PictureBox1.Refresh()

    End Sub

#End Region

#Region "Screen Events"

    ''' <summary>
    ''' This handler is wired to BtnBorderColor8 and sets that button's colour.
    ''' </summary>
    Private Sub BtnBorderColor8_Click(sender As Object, e As EventArgs) Handles BtnBorderColor8.Click
        ' Any exception from the dialog, the settings assignment or the colour assignment is
        ' logged and swallowed. A failed pick therefore leaves the button's previous colour, and
        ' the form keeps running.
        Try
            ' ShowDialog blocks until the dialog closes. Only OK changes the colour, so Cancel or
            ' closing the window keeps the current BackColor.
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The button's BackColor is the only place this colour is kept. RefreshCharts
                ' reads it as the eighth border colour for both charts.
                BtnBorderColor8.BackColor = MyDialog.Color
            End If
            ' This runs whether or not OK was pressed, because the user can edit custom colours
            ' and still cancel. MyDialog is one shared instance, so custom colours added here are
            ' offered again by every other colour button. Assigning My.Settings changes only the
            ' in-memory value until the settings are saved.
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            ' The handler name in the message shows in the log which of the many colour buttons
            ' failed.
            Log.Error(ex, "Error in BtnBorderColor8_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The picked colour becomes the seventh border colour in both chart calls.
    ''' </summary>
    Private Sub BtnBorderColor7_Click(sender As Object, e As EventArgs) Handles BtnBorderColor7.Click
        ' These handlers do not set MyDialog.Color before opening it, so the dialog may open on a
        ' colour last chosen for a different button.
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor7.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor7_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies slot six of the border colours. The chart is not redrawn here, so the new colour
    ''' shows at the next RefreshCharts.
    ''' </summary>
    Private Sub BtnBorderColor6_Click(sender As Object, e As EventArgs) Handles BtnBorderColor6.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor6.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies slot five of the border colours.
    ''' </summary>
    Private Sub BtnBorderColor5_Click(sender As Object, e As EventArgs) Handles BtnBorderColor5.Click
        ' If ShowDialog itself throws, the custom colours are not copied to settings, because that
        ' copy comes after the dialog call inside the same Try block.
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor5.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor5_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies slot four of the border colours. Picking the colour it already has just reassigns
    ''' the same BackColor.
    ''' </summary>
    Private Sub BtnBorderColor4_Click(sender As Object, e As EventArgs) Handles BtnBorderColor4.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies slot three of the border colours.
    ''' </summary>
    Private Sub BtnBorderColor3_Click(sender As Object, e As EventArgs) Handles BtnBorderColor3.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies slot two of the border colours.
    ''' </summary>
    Private Sub BtnBorderColor2_Click(sender As Object, e As EventArgs) Handles BtnBorderColor2.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to BtnBorderColor1, the last of the border handlers.
    ''' </summary>
    Private Sub BtnBorderColor1_Click(sender As Object, e As EventArgs) Handles BtnBorderColor1.Click
        ' The picked colour becomes the first border colour argument, right after the eight
        ' border-pattern indexes, in both chart calls.
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnBorderColor1.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The fill colours are the first eight colour arguments of both chart calls; this button
    ''' supplies the eighth.
    ''' </summary>
    Private Sub BtnFillColor8_Click(sender As Object, e As EventArgs) Handles BtnFillColor8.Click
        Try
            ' Cancel leaves this fill colour untouched but still saves any custom colours edited
            ' in the dialog.
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor8.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor8_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot seven, which is paired by position with CbxFillPattern7 in the
    ''' chart calls.
    ''' </summary>
    Private Sub BtnFillColor7_Click(sender As Object, e As EventArgs) Handles BtnFillColor7.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor7.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor7_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot six, paired by position with CbxFillPattern6.
    ''' </summary>
    Private Sub BtnFillColor6_Click(sender As Object, e As EventArgs) Handles BtnFillColor6.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor6.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot five, paired by position with CbxFillPattern5.
    ''' </summary>
    Private Sub BtnFillColor5_Click(sender As Object, e As EventArgs) Handles BtnFillColor5.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor5.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor5_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot four, paired by position with CbxFillPattern4.
    ''' </summary>
    Private Sub BtnFillColor4_Click(sender As Object, e As EventArgs) Handles BtnFillColor4.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot three, paired by position with CbxFillPattern3.
    ''' </summary>
    Private Sub BtnFillColor3_Click(sender As Object, e As EventArgs) Handles BtnFillColor3.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot two, paired by position with CbxFillPattern2.
    ''' </summary>
    Private Sub BtnFillColor2_Click(sender As Object, e As EventArgs) Handles BtnFillColor2.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies fill colour slot one, which is the first argument after the anchor point in both
    ''' chart calls.
    ''' </summary>
    Private Sub BtnFillColor1_Click(sender As Object, e As EventArgs) Handles BtnFillColor1.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFillColor1.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The font colours are the last eight arguments of both chart calls; this button supplies the
    ''' eighth.
    ''' </summary>
    Private Sub BtnFontColor8_Click(sender As Object, e As EventArgs) Handles BtnFontColor8.Click
        Try
            ' As with the other colour buttons, only an OK result replaces the stored colour.
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor8.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor8_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot seven.
    ''' </summary>
    Private Sub BtnFontColor7_Click(sender As Object, e As EventArgs) Handles BtnFontColor7.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor7.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor7_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot six.
    ''' </summary>
    Private Sub BtnFontColor6_Click(sender As Object, e As EventArgs) Handles BtnFontColor6.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor6.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot five.
    ''' </summary>
    Private Sub BtnFontColor5_Click(sender As Object, e As EventArgs) Handles BtnFontColor5.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor5.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor5_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot four.
    ''' </summary>
    Private Sub BtnFontColor4_Click(sender As Object, e As EventArgs) Handles BtnFontColor4.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot three.
    ''' </summary>
    Private Sub BtnFontColor3_Click(sender As Object, e As EventArgs) Handles BtnFontColor3.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot two.
    ''' </summary>
    Private Sub BtnFontColor2_Click(sender As Object, e As EventArgs) Handles BtnFontColor2.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies font colour slot one, the first font colour argument after the eight border
    ''' colours.
    ''' </summary>
    Private Sub BtnFontColor1_Click(sender As Object, e As EventArgs) Handles BtnFontColor1.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnFontColor1.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each entry of the border-pattern list as the image at the same index in
    ''' ImageListLinePatternScenarios. The list's item order must therefore match the image order,
    ''' and the image list needs at least as many images as the combo box has items. An out-of-range
    ''' index throws, is logged, and leaves that entry undrawn.
    ''' </summary>
    Private Sub CbxBorderPattern8_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern8.DrawItem
        Try
            ' Index is -1 when there is no item to draw, for example the closed box with no
            ' selection. Indexing Images with -1 would throw.
            If e.Index <> -1 Then
                ' The image is drawn at the top-left corner of the item bounds and is not
                ' stretched to fit them. MeasureItem sizes the rows to match the image.
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern8_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws pattern seven's list the same way. Its items share the one image list, so any change
    ''' to the images affects all eight border-pattern boxes.
    ''' </summary>
    Private Sub CbxBorderPattern7_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern7.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern7_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern6's entries from the same shared image list, using the same index
    ''' rule.
    ''' </summary>
    Private Sub CbxBorderPattern6_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern6.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern6_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern5's entries. The chosen index is what RefreshCharts passes as border
    ''' pattern five.
    ''' </summary>
    Private Sub CbxBorderPattern5_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern5.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern5_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern4's entries from the shared image list.
    ''' </summary>
    Private Sub CbxBorderPattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern3's entries from the shared image list.
    ''' </summary>
    Private Sub CbxBorderPattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern3_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern2's entries from the shared image list.
    ''' </summary>
    Private Sub CbxBorderPattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern2_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws CbxBorderPattern1's entries. Its SelectedIndex becomes the first border-pattern
    ''' argument of both charts.
    ''' </summary>
    Private Sub CbxBorderPattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderPattern1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Makes each row exactly the image list's ImageSize, so one whole pattern image fits in a row.
    ''' WinForms raises MeasureItem only when DrawMode is OwnerDrawVariable; with fixed owner draw,
    ''' the box's ItemHeight applies instead.
    ''' </summary>
    Private Sub CbxBorderPattern8_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern8.MeasureItem
        Try
            ' For example, a 16-pixel-high ImageSize gives every row a height of 16, whatever the
            ' font height.
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern8_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern seven's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern7_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern7.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern7_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern six's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern6_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern6.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern6_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern five's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern5_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern5.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern5_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern four's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern4.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern three's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern3.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern3_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern two's rows to the shared image size.
    ''' </summary>
    Private Sub CbxBorderPattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern2.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern2_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes pattern one's rows. Changing ImageSize changes the row size in all eight boxes
    ''' together.
    ''' </summary>
    Private Sub CbxBorderPattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderPattern1.MeasureItem
        Try
            e.ItemHeight = ImageListLinePatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListLinePatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern1_MeasureItem event")
        End Try
    End Sub

    ' Prevent typing.
    Private Sub CbxBorderPattern8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern8.KeyPress
        ' Marking every character as handled stops typed text from reaching the combo box. The
        ' selection can then change only by mouse or by navigation keys such as the arrows, which
        ' raise KeyDown rather than KeyPress.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern7.KeyPress
        ' Same rule for pattern seven: typed characters never reach the box.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern6.KeyPress
        ' Same rule for pattern six.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern5.KeyPress
        ' Same rule for pattern five.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern4.KeyPress
        ' Same rule for pattern four.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern3.KeyPress
        ' Same rule for pattern three.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern2.KeyPress
        ' Same rule for pattern two.
        e.Handled = True
    End Sub

    Private Sub CbxBorderPattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderPattern1.KeyPress
        ' Same rule for pattern one. Without it, typed characters could reach a box whose items
        ' are images rather than text.
        e.Handled = True
    End Sub

#End Region

End Class
