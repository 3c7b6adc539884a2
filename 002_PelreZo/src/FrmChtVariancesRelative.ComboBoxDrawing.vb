' Turns combo boxes into image pickers and handles the chart color buttons. PatternsLoad fills a
' combo box with one placeholder text item per image in an ImageList and switches it to
' owner-drawn variable mode, which makes the DrawItem and MeasureItem handlers run. Each DrawItem
' handler paints the image whose index equals the item index, and each MeasureItem handler sizes
' items to that list's ImageSize. Several combo boxes share one image list, so an index means the
' same image across them. The color buttons share MyDialog, keep the chosen color in their
' BackColor, store the dialog's custom colors in settings and call RefreshCharts; every method
' logs and swallows its own exceptions.
Imports NLog

Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

    ' Line and Marker patterns loading 
    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)
        ' Any exception, such as a null combo box or image list, is logged below and the combo box
        ' is left only partly configured; the caller gets no signal.
        Try
            ' The array has one slot per image, so item index n always corresponds to image n;
            ' with an empty image list the bounds are 0 To -1, giving an empty array, and the loop
            ' and AddRange do nothing.
            Dim cbxItems(0 To img.Images.Count - 1) As String
            Dim i As Integer
            For i = 0 To img.Images.Count - 1
                ' The text is only a placeholder that owner drawing never shows; with three images
                ' the items are "Item 0", "Item 1" and "Item 2", and only their positions matter.
                cbxItems(i) = "Item " & i.ToString
            Next i
            With cbx
                ' Items are appended rather than replacing existing ones, so the combo box must
                ' start empty for item indices to line up with image indices in the DrawItem
                ' handlers.
                .Items.AddRange(cbxItems)
                ' DropDownList blocks typed text, so the selection is always one of the image
                ' items or nothing (index -1).
                .DropDownStyle = ComboBoxStyle.DropDownList
                ' OwnerDrawVariable is what makes the control raise MeasureItem per item and
                ' DrawItem per paint; without it the placeholder "Item n" text would be drawn
                ' instead of the images.
                .DrawMode = DrawMode.OwnerDrawVariable
                ' Line pickers are exactly as wide as their images, other pickers 25 pixels wider;
                ' for an image width of 80 that gives 80 when line is True and 105 otherwise.
                If line = True Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If
                ' Matching ItemHeight to the image height lets the closed box show one whole image
                ' in its selection area.
                .ItemHeight = img.ImageSize.Height
                ' The drop-down list stays at the image width even when the box itself was widened
                ' by 25 above.
                .DropDownWidth = img.ImageSize.Width
                ' At most five images are listed at once; longer lists scroll.
                .MaxDropDownItems = 5
            End With
        Catch ex As Exception
            ' The error is logged and swallowed, so the form keeps running with whatever settings
            ' were applied before the failure.
            Log.Error(ex, "Error while patterns loading")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the line-pattern image at the item's own index; e.Index is -1 when there is no item
    ''' to draw, for example an empty selection, and indexing the image list with it would throw.
    ''' </summary>
    Private Sub CbxLinePattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLinePattern1.DrawItem
        Try
            If e.Index <> -1 Then
                ' The image is drawn at its native size from the top-left corner of the item
                ' bounds, which fits because MeasureItem sized the item to the same ImageSize; an
                ' index past the image count would throw and only be logged.
                e.Graphics.DrawImage(ImageListLinePattern.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same drawing rule as the line-pattern box, but items map onto ImageListLineStyle.
    ''' </summary>
    Private Sub CbxLineStyle1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxLineStyle1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' All four marker-pattern boxes draw from the shared ImageListMarkerPatterns, so equal indices
    ''' show equal images in each of them.
    ''' </summary>
    Private Sub CbxMarkerPattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerPattern1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerPatterns.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Second marker-pattern box; identical logic to the first, differing only in the logged event
    ''' name.
    ''' </summary>
    Private Sub CbxMarkerPattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerPattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerPatterns.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxMarkerPattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerPattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerPatterns.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxMarkerPattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerPattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerPatterns.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The four marker-style boxes share ImageListMarkerStyles in the same way the marker-pattern
    ''' boxes share theirs.
    ''' </summary>
    Private Sub CbxMarkerStyle1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerStyle1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerStyles.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerStyle2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerStyles.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerStyle3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerStyles.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxMarkerStyle4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListMarkerStyles.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The axis line-pattern boxes reuse ImageListLinePattern, the same list as CbxLinePattern1, so
    ''' their item indices mean the same patterns.
    ''' </summary>
    Private Sub CbxAxisLinePattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLinePattern1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLinePattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLinePattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLinePattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLinePattern.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The axis line-style boxes reuse ImageListLineStyle, matching CbxLineStyle1.
    ''' </summary>
    Private Sub CbxAxisLineStyle1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLineStyle1.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle1_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLineStyle2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLineStyle3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxAxisLineStyle4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' In OwnerDrawVariable mode this runs once per item before drawing; every item gets the full
    ''' image size, so for a 100 by 20 ImageSize each entry is 100 wide and 20 high.
    ''' </summary>
    Private Sub CbxLinePattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLinePattern1.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLinePattern1_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes line-style items from ImageListLineStyle, the list its DrawItem handler paints from,
    ''' so measured and drawn sizes agree.
    ''' </summary>
    Private Sub CbxLineStyle1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxLineStyle1.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Marker-pattern items take their size from ImageListMarkerPatterns; the same rule is repeated
    ''' for boxes 2 to 4 below.
    ''' </summary>
    Private Sub CbxMarkerPattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerPattern1.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerPatterns.ImageSize.Height
            e.ItemWidth = ImageListMarkerPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerPattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerPattern2.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerPatterns.ImageSize.Height
            e.ItemWidth = ImageListMarkerPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerPattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerPattern3.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerPatterns.ImageSize.Height
            e.ItemWidth = ImageListMarkerPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerPattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerPattern4.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerPatterns.ImageSize.Height
            e.ItemWidth = ImageListMarkerPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Marker-style items take their size from ImageListMarkerStyles, mirroring the marker-style
    ''' DrawItem handlers.
    ''' </summary>
    Private Sub CbxMarkerStyle1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerStyle1.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerStyles.ImageSize.Height
            e.ItemWidth = ImageListMarkerStyles.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerStyle2.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerStyles.ImageSize.Height
            e.ItemWidth = ImageListMarkerStyles.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerStyle3.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerStyles.ImageSize.Height
            e.ItemWidth = ImageListMarkerStyles.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxMarkerStyle4.MeasureItem
        Try
            e.ItemHeight = ImageListMarkerStyles.ImageSize.Height
            e.ItemWidth = ImageListMarkerStyles.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis line-pattern items are measured from ImageListLinePattern, the list these boxes draw
    ''' from.
    ''' </summary>
    Private Sub CbxAxisLinePattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLinePattern1.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLinePattern2.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLinePattern3.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLinePattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLinePattern4.MeasureItem
        Try
            e.ItemHeight = ImageListLinePattern.ImageSize.Height
            e.ItemWidth = ImageListLinePattern.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis line-style items are measured from ImageListLineStyle, the list these boxes draw from.
    ''' </summary>
    Private Sub CbxAxisLineStyle1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLineStyle1.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLineStyle2.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLineStyle3.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxAxisLineStyle4.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle4_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The button's BackColor holds the chosen marker color; MyDialog is shared by all color
    ''' buttons, so it opens showing whatever color it last held.
    ''' </summary>
    Private Sub BtnMarkerColor1_Click(sender As Object, e As EventArgs) Handles BtnMarkerColor1.Click
        Try
            ' Only an OK result changes the button; Cancel leaves the previous color in place.
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnMarkerColor1.BackColor = MyDialog.Color
            End If
            ' Runs whatever the dialog result, so the dialog's custom color swatches are copied to
            ' My.Settings even after Cancel.
            My.Settings.CustomColors = MyDialog.CustomColors
            ' The charts are redrawn on every click, including a cancelled one, in which case
            ' nothing visible changes.
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColor1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the first marker color button, writing to BtnMarkerColor2.
    ''' </summary>
    Private Sub BtnMarkerColor2_Click(sender As Object, e As EventArgs) Handles BtnMarkerColor2.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnMarkerColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColor2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow, writing the chosen color to BtnMarkerColor3.
    ''' </summary>
    Private Sub BtnMarkerColor3_Click(sender As Object, e As EventArgs) Handles BtnMarkerColor3.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnMarkerColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColor3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow, writing the chosen color to BtnMarkerColor4.
    ''' </summary>
    Private Sub BtnMarkerColor4_Click(sender As Object, e As EventArgs) Handles BtnMarkerColor4.Click
        Try
            If MyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                BtnMarkerColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMarkerColor4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis color buttons follow the marker-color flow; the unqualified DialogResult.OK is the same
    ''' enum value as the qualified form used above.
    ''' </summary>
    Private Sub BtnAxisColor1_Click(sender As Object, e As EventArgs) Handles BtnAxisColor1.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnAxisColor1.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same axis-color flow, writing to BtnAxisColor2.
    ''' </summary>
    Private Sub BtnAxisColor2_Click(sender As Object, e As EventArgs) Handles BtnAxisColor2.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnAxisColor2.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same axis-color flow, writing to BtnAxisColor3.
    ''' </summary>
    Private Sub BtnAxisColor3_Click(sender As Object, e As EventArgs) Handles BtnAxisColor3.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnAxisColor3.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same axis-color flow, writing to BtnAxisColor4.
    ''' </summary>
    Private Sub BtnAxisColor4_Click(sender As Object, e As EventArgs) Handles BtnAxisColor4.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnAxisColor4.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisColor4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The positive fill color is kept in this button's BackColor, using the same shared dialog and
    ''' settings update as the other color buttons.
    ''' </summary>
    Private Sub BtnFillPositive_Click(sender As Object, e As EventArgs) Handles BtnFillPositive.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnFillPositive.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillPositive_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the negative fill color, kept in BtnFillNegative.BackColor.
    ''' </summary>
    Private Sub BtnFillNegative_Click(sender As Object, e As EventArgs) Handles BtnFillNegative.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnFillNegative.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillNegative_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the neutral fill color, kept in BtnFillNeutral.BackColor.
    ''' </summary>
    Private Sub BtnFillNeutral_Click(sender As Object, e As EventArgs) Handles BtnFillNeutral.Click
        Try
            If MyDialog.ShowDialog = DialogResult.OK Then
                BtnFillNeutral.BackColor = MyDialog.Color
            End If
            ' As in the other color handlers, the custom colors are stored and the charts
            ' refreshed even if the dialog was cancelled.
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillNeutral_Click event")
        End Try
    End Sub

End Class
