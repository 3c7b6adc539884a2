' Keeps the line pattern and line style drop-downs for column-chart lines one to four in step with
' each other and with the drawn charts. When pattern box 3 or 4 is on its first entry, the
' matching style box stays usable. Any other pattern sets that style box back to its first entry
' and disables it. The style boxes are owner-drawn: each entry is painted as the
' ImageListLineStyle image with the same index and sized to that list's image size, and typed
' characters are ignored. Each selection change handled here ends in RefreshCharts once
' VELBENO_Language.FrmLoaded is True, and exceptions are logged instead of raised.
Imports PelreZo.FrmChtXY
Imports ObroVik.MSO
Imports XlFileFormat = Microsoft.Office.Interop.Excel.XlFileFormat
Imports System.ComponentModel
Imports QlmLicenseLib
Imports PelreZo.ChartsModule
Imports System.Math
Imports ObroVik.XL

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form


#Region "4 Column Charts"

    Private Sub CbxColumnLinePattern3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLinePattern3.SelectedIndexChanged
        Try
            ' Nothing happens until VELBENO_Language.FrmLoaded is True, so index changes made before
            ' then neither toggle the style box nor redraw the charts.
            If VELBENO_Language.FrmLoaded = True Then
                ' Only pattern index 0 leaves the style choice open, so a free line style goes
                ' only with the first pattern.
                If CbxColumnLinePattern3.SelectedIndex = 0 Then
                    CbxColumnLineStyle3.Enabled = True
                Else
                    ' If the style box was not already at index 0, this assignment raises
                    ' CbxColumnLineStyle3_SelectedIndexChanged, which calls RefreshCharts on its
                    ' own, before the RefreshCharts call below.
                    CbxColumnLineStyle3.SelectedIndex = 0
                    CbxColumnLineStyle3.Enabled = False
                End If
                ' Both branches reach this call, so the charts are redrawn whether the style box
                ' was enabled or reset.
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxColumnLinePattern4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLinePattern4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                If CbxColumnLinePattern4.SelectedIndex = 0 Then
                    CbxColumnLineStyle4.Enabled = True
                Else
                    CbxColumnLineStyle4.SelectedIndex = 0
                    CbxColumnLineStyle4.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLinePattern4_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle1_DrawItem(ByVal sender As System.Object, ByVal e As DrawItemEventArgs) Handles CbxColumnLineStyle1.DrawItem
        Try
            ' An index of -1 means there is no item to paint. Skipping it keeps -1 out of the
            ' ImageList lookup below.
            If Not (Integer.Equals(e.Index, -1)) Then
                ' The image is drawn at the top-left of the item bounds with no text, background
                ' or focus rectangle. The box must not hold more items than ImageListLineStyle has
                ' images, or Images.Item throws and the error is only logged.
                e.Graphics.DrawImage(Me.ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same shared ImageListLineStyle as style box 1, so all four boxes show the same set
    ''' of line images in the same order.
    ''' </summary>
    Private Sub CbxColumnLineStyle2_DrawItem(ByVal sender As System.Object, ByVal e As DrawItemEventArgs) Handles CbxColumnLineStyle2.DrawItem
        Try
            If Not (Integer.Equals(e.Index, -1)) Then
                e.Graphics.DrawImage(Me.ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle3_DrawItem(ByVal sender As System.Object, ByVal e As DrawItemEventArgs) Handles CbxColumnLineStyle3.DrawItem
        Try
            If Not (Integer.Equals(e.Index, -1)) Then
                e.Graphics.DrawImage(Me.ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle4_DrawItem(ByVal sender As System.Object, ByVal e As DrawItemEventArgs) Handles CbxColumnLineStyle4.DrawItem
        Try
            If Not (Integer.Equals(e.Index, -1)) Then
                e.Graphics.DrawImage(Me.ImageListLineStyle.Images.Item(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle4_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' WinForms raises MeasureItem only when the box's DrawMode is OwnerDrawVariable.
    ''' </summary>
    Private Sub CbxColumnLineStyle1_MeasureItem(ByVal sender As System.Object, ByVal e As MeasureItemEventArgs) Handles CbxColumnLineStyle1.MeasureItem
        Try
            ' Each row takes the image's size, so an image list of 100 by 20 gives 20-pixel rows
            ' that fit each picture exactly.
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle1_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle2_MeasureItem(ByVal sender As System.Object, ByVal e As MeasureItemEventArgs) Handles CbxColumnLineStyle2.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle3_MeasureItem(ByVal sender As System.Object, ByVal e As MeasureItemEventArgs) Handles CbxColumnLineStyle3.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle4_MeasureItem(ByVal sender As System.Object, ByVal e As MeasureItemEventArgs) Handles CbxColumnLineStyle4.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyle.ImageSize.Height
            e.ItemWidth = ImageListLineStyle.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle4_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLineStyle1.KeyPress
        ' Marking the key as handled stops typed characters from reaching the box, so text typed
        ' into it cannot change the selection.
        e.Handled = True
    End Sub

    Private Sub CbxColumnLineStyle2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLineStyle2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLineStyle3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLineStyle3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLineStyle4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxColumnLineStyle4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxColumnLineStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLineStyle1.SelectedIndexChanged
        Try
            ' With no pattern rule to apply, a style change only needs a redraw, and it is gated
            ' on FrmLoaded like the pattern handlers.
            If VELBENO_Language.FrmLoaded = True Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle1_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLineStyle2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle2_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLineStyle3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxColumnLineStyle4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnLineStyle4.SelectedIndexChanged
        Try
            ' Also runs when CbxColumnLinePattern4 resets this box to index 0, provided the index
            ' actually changed.
            If VELBENO_Language.FrmLoaded = True Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnLineStyle4_SelectedIndexChanged event")
        End Try
    End Sub

#End Region


End Class
