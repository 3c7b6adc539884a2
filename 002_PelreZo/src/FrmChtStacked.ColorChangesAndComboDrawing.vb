Imports NLog

Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form

#Region "Events"

    ''' <summary>
    ''' As for the font colours, a colour picked for a border or a fill redraws the previews once
    ''' the form is loaded.
    ''' </summary>
    Private Sub BtnBorderColor1_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor1.BackColorChanged
        ' BackColorChanged fires only after the new colour is already set on the button, so the
        ' button keeps the chosen colour even if the redraw below throws.
        Try
            ' RefreshCharts runs only while VELBENO_Language.FrmLoaded is True. A colour set while
            ' that flag is False changes the button alone and leaves the previews as they were.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            ' The exception is logged and swallowed, so a failed redraw never leaves this handler.
            ' The message names the handler, which tells the log which of the colour buttons
            ' triggered it.
            Log.Error(ex, "Error in BtnBorderColor1_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The handler ignores sender and e and reads no colour itself. It only reacts to the fact that
    ''' the second border button's BackColor changed.
    ''' </summary>
    Private Sub BtnBorderColor2_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor2.BackColorChanged
        Try
            ' A colour assigned while FrmLoaded is False skips the redraw. After loading, each
            ' assignment triggers exactly one RefreshCharts call, even if the value set equals the
            ' old one only when the control raises the event.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            ' Logging here keeps a failing RefreshCharts from stopping the colour assignment that
            ' raised the event.
            Log.Error(ex, "Error in BtnBorderColor2_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Third border button: same guard, same single RefreshCharts call. Any change to what a border
    ''' colour affects belongs in RefreshCharts, not in these handlers.
    ''' </summary>
    Private Sub BtnBorderColor3_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor3.BackColorChanged
        Try
            ' RefreshCharts takes no argument, so it is not told which border colour changed.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor3_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fourth border button, handled exactly like the other border buttons.
    ''' </summary>
    Private Sub BtnBorderColor4_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor4.BackColorChanged
        Try
            ' Setting two colours in a row after load, for example border 4 and then fill 4, runs
            ' RefreshCharts twice, once per BackColorChanged event.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor4_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fifth border button. Only the Handles clause and the logged text distinguish this handler
    ''' from its siblings.
    ''' </summary>
    Private Sub BtnBorderColor5_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor5.BackColorChanged
        Try
            ' Guarded by the same FrmLoaded flag, so all colour buttons stay silent together until
            ' it turns True.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor5_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Sixth border button, same guard-refresh-log pattern.
    ''' </summary>
    Private Sub BtnBorderColor6_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor6.BackColorChanged
        Try
            ' No redraw happens while FrmLoaded is False, whatever the colour value.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor6_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Seventh border button. Renaming the control requires updating the Handles clause here, or
    ''' the event stops reaching this method.
    ''' </summary>
    Private Sub BtnBorderColor7_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor7.BackColorChanged
        Try
            ' RefreshCharts is called directly on the UI thread that raised the event.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor7_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Eighth and last border button in this set.
    ''' </summary>
    Private Sub BtnBorderColor8_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBorderColor8.BackColorChanged
        Try
            ' The same flag check keeps colour changes made before the form is loaded from
            ' reaching RefreshCharts.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColor8_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fill colour buttons follow the border buttons' pattern: a BackColor change after load
    ''' redraws the previews, and errors are only logged.
    ''' </summary>
    Private Sub BtnFillColor1_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor1.BackColorChanged
        Try
            ' FrmLoaded decides whether the first fill colour change causes a redraw.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            ' The logged message names the fill handler, so fill and border failures can be told
            ' apart in the log.
            Log.Error(ex, "Error in BtnFillColor1_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Second fill button. The handler does not read the new colour, only reacts to the change.
    ''' </summary>
    Private Sub BtnFillColor2_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor2.BackColorChanged
        Try
            ' One RefreshCharts call per BackColorChanged event once the form is loaded.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor2_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Third fill button, same guard and logging.
    ''' </summary>
    Private Sub BtnFillColor3_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor3.BackColorChanged
        Try
            ' Skipped entirely while FrmLoaded is False.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor3_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fourth fill button, same pattern.
    ''' </summary>
    Private Sub BtnFillColor4_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor4.BackColorChanged
        Try
            ' RefreshCharts is not told which fill button changed.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor4_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fifth fill button, same pattern.
    ''' </summary>
    Private Sub BtnFillColor5_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor5.BackColorChanged
        Try
            ' Same FrmLoaded guard as every other colour handler in this region.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor5_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Sixth fill button, same pattern.
    ''' </summary>
    Private Sub BtnFillColor6_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor6.BackColorChanged
        Try
            ' Redraw only once the form is loaded.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor6_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Seventh fill button, same pattern.
    ''' </summary>
    Private Sub BtnFillColor7_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor7.BackColorChanged
        Try
            ' Redraw only once the form is loaded; earlier changes stay on the button only.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor7_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Eighth fill button, last of the fill set.
    ''' </summary>
    Private Sub BtnFillColor8_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFillColor8.BackColorChanged
        Try
            ' One redraw per change after load, none before.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor8_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Font colour buttons 6 to 8 share the border and fill handlers' shape, so a font colour
    ''' change redraws the previews through the same RefreshCharts call.
    ''' </summary>
    Private Sub BtnFontColor6_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor6.BackColorChanged
        Try
            ' Font colour 6 redraws only after load.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            ' A failure in RefreshCharts is logged under this font colour handler's name and goes
            ' no further.
            Log.Error(ex, "Error in BtnFontColor6_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Font colour button 7, same pattern.
    ''' </summary>
    Private Sub BtnFontColor7_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor7.BackColorChanged
        Try
            ' Font colour 7 redraws only after load.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor7_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Font colour button 8, same pattern.
    ''' </summary>
    Private Sub BtnFontColor8_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor8.BackColorChanged
        Try
            ' Font colour 8 redraws only after load.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor8_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The border-style and fill-pattern pickers are owner drawn like the border-pattern pickers:
    ''' item i shows image i of ImageListLineStyleScenarios or ImageListPatternScenarios (the lists
    ''' PatternsLoad filled them from), each row as high as the image, and typing is dropped.
    ''' </summary>
    Private Sub CbxBorderStyle1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle1.DrawItem
        ' Any exception from drawing, such as an index beyond the image list's count, is caught
        ' below and only logged, so that row stays blank instead of stopping the paint.
        Try
            ' DrawItem can be raised with Index -1 when there is no item to draw, for example an
            ' empty selection. Images(-1) would throw, so nothing is drawn in that case.
            If e.Index <> -1 Then
                ' Only the image is painted, at its own size, with its top-left corner at the
                ' row's top-left. Item 2 shows ImageListLineStyleScenarios image 2, so item order
                ' must match image order.
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            ' Logged errors here mean the list and the image list are out of step.
            Log.Error(ex, "Error in CbxBorderStyle1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Every row gets the same size, taken from the image list, so row count times image height
    ''' gives the drop-down's full height.
    ''' </summary>
    Private Sub CbxBorderStyle1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle1.MeasureItem
        Try
            ' With an image size of 120 by 20, each row is reported as 20 pixels high and 120
            ' wide. This holds whichever index is measured, since e.Index is not read.
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle1_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' KeyPress is raised only for character keys, so arrow keys still move the selection while
    ''' letters and digits are discarded.
    ''' </summary>
    Private Sub CbxBorderStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle1.KeyPress
        ' Marking the key handled stops the control from processing the character.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same drawing as the first border-style picker, against the same ImageListLineStyleScenarios.
    ''' </summary>
    Private Sub CbxBorderStyle2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle2.DrawItem
        Try
            ' Index -1 is skipped to avoid Images(-1).
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle2_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Row size comes from ImageListLineStyleScenarios, so every border-style picker has identical
    ''' row heights.
    ''' </summary>
    Private Sub CbxBorderStyle2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle2.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle2_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Typed characters are discarded; only mouse or arrow keys change the choice.
    ''' </summary>
    Private Sub CbxBorderStyle2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle2.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Third border-style picker, same image list and drawing.
    ''' </summary>
    Private Sub CbxBorderStyle3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle3_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same row size as the other border-style pickers.
    ''' </summary>
    Private Sub CbxBorderStyle3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle3.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle3.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fourth border-style picker. Its item count and order must match the shared line-style image
    ''' list.
    ''' </summary>
    Private Sub CbxBorderStyle4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle4_DrawItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle4.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle4_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fifth border-style picker, drawn from the same images.
    ''' </summary>
    Private Sub CbxBorderStyle5_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle5.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle5_DrawItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle5_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle5.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle5_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle5.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sixth border-style picker, same image mapping.
    ''' </summary>
    Private Sub CbxBorderStyle6_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle6.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle6_DrawItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle6_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle6.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle6_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle6.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Seventh border-style picker, same image mapping.
    ''' </summary>
    Private Sub CbxBorderStyle7_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle7.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle7_DrawItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle7_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle7.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle7_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle7.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Eighth border-style picker, last in the line-style set.
    ''' </summary>
    Private Sub CbxBorderStyle8_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyle8.DrawItem
        Try
            ' Index -1 is skipped; any other index must exist in ImageListLineStyleScenarios or
            ' the catch logs it.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListLineStyleScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle8_DrawItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle8_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyle8.MeasureItem
        Try
            e.ItemHeight = ImageListLineStyleScenarios.ImageSize.Height
            e.ItemWidth = ImageListLineStyleScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle8_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxBorderStyle8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyle8.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fill-pattern pickers repeat the border-style drawing but read ImageListPatternScenarios, so
    ''' item i shows pattern image i.
    ''' </summary>
    Private Sub CbxFillPattern1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern1.DrawItem
        Try
            ' Index -1 means no item to draw, so the row is left unpainted.
            If e.Index <> -1 Then
                ' For item 4, image 4 of ImageListPatternScenarios is drawn at the row's top-left
                ' corner with no scaling.
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Rows take the pattern images' size, which can differ from the line-style images, so fill and
    ''' border pickers may have different row heights.
    ''' </summary>
    Private Sub CbxFillPattern1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern1.MeasureItem
        Try
            ' With pattern images 64 by 16, for example, each row is 16 pixels high.
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Character keys are swallowed here too, leaving arrow-key navigation intact.
    ''' </summary>
    Private Sub CbxFillPattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern1.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Second fill-pattern picker, same image list and drawing.
    ''' </summary>
    Private Sub CbxFillPattern2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern2.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern2.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Third fill-pattern picker, same mapping from item index to pattern image.
    ''' </summary>
    Private Sub CbxFillPattern3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern3.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern3.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fourth fill-pattern picker, same mapping.
    ''' </summary>
    Private Sub CbxFillPattern4_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern4.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern4_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern4.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fifth fill-pattern picker, same mapping.
    ''' </summary>
    Private Sub CbxFillPattern5_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern5.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern5_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern5_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern5.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern5_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern5.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sixth fill-pattern picker, same mapping.
    ''' </summary>
    Private Sub CbxFillPattern6_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern6.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern6_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern6_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern6.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern6_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern6.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Seventh fill-pattern picker, same mapping.
    ''' </summary>
    Private Sub CbxFillPattern7_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern7.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern7_DrawItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern7_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern7.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern7_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxFillPattern7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern7.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Eighth fill-pattern picker, last in the pattern set.
    ''' </summary>
    Private Sub CbxFillPattern8_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxFillPattern8.DrawItem
        Try
            If e.Index <> -1 Then
                ' An index beyond ImageListPatternScenarios' count throws inside Images and is
                ' only logged, leaving that row empty.
                e.Graphics.DrawImage(ImageListPatternScenarios.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern8_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The height set here matches the other fill-pattern pickers, keeping all eight lists the same
    ''' size.
    ''' </summary>
    Private Sub CbxFillPattern8_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxFillPattern8.MeasureItem
        Try
            e.ItemHeight = ImageListPatternScenarios.ImageSize.Height
            e.ItemWidth = ImageListPatternScenarios.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern8_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Discarding typed characters keeps the selection limited to the listed patterns.
    ''' </summary>
    Private Sub CbxFillPattern8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFillPattern8.KeyPress
        e.Handled = True
    End Sub

#End Region

End Class
