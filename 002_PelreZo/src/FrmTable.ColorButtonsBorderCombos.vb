' Keeps the table editor's per-preset formatting settings in step with the form's controls, and
' sets up the image-based pickers for border line styles. A custom number format typed into the
' text box is written both to the slot of the selected preset and to the matching "active"
' setting. The color buttons share one color dialog: each keeps the chosen color in its own
' BackColor, copies the dialog's custom colors into settings, runs a setup routine for its element
' and then calls RefreshImage. The five border-style combo boxes get one placeholder entry per
' image from PatternsLineLoad and are painted by owner-draw handlers that show the image whose
' index matches the entry.
Imports NLog

Imports System.ComponentModel
Imports System.Runtime.InteropServices

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on BtnBorderColorMiddle_Click can attach to
    ''' its Click event; without WithEvents that Handles clause would not compile.
    ''' </summary>
    Friend WithEvents BtnBorderColorMiddle As System.Windows.Forms.Button

    ''' <summary>
    ''' Copies the text box contents into exactly one stored number format, chosen by two selectors.
    ''' CbxSettings picks which value the format applies to, and My.Settings.ChartStyleActiveIndex
    ''' picks which of the five presets receives it. Every matched branch writes twice: once to the
    ''' preset's own setting and once to the TableActive setting of the same kind, so the active
    ''' copy always mirrors the edited preset. Nothing is written if the flag is set, the format
    ''' combo is not on entry 12, or CbxSettings is on an index without a case.
    ''' </summary>
    Private Sub TxtNumberFormat_TextChanged(sender As Object, e As EventArgs) Handles TxtNumberFormat.TextChanged
        Try
            ' Code that fills the text box from settings sets this flag first; without the guard,
            ' that programmatic change would be handled as a user edit and written straight back
            ' to settings.
            If isProgrammaticNumberFormat Then Return ' Exit sub to avoid infinite loops
            ' The preset index is read once, so every branch below uses the same preset even if
            ' the setting changes during the handler.
            Dim activePreset As Integer = My.Settings.ChartStyleActiveIndex
            ' The text box is stored only while the format combo is on entry 12. For any other
            ' entry the text is shown but not saved by this handler.
            If CbxNumberFormat.SelectedIndex = 12 Then
                ' Indices 22–27 map to the Data1, Data2, Data3, Data4, ABS and REL totals; 29–34
                ' to the same six grand totals; 15–20 to the plain Data1 to REL formats. Indices
                ' 21 and 28 and anything outside these ranges have no case, so typing there
                ' changes nothing. The order of the Case blocks has no effect on which branch
                ' runs.
                Select Case CbxSettings.SelectedIndex
                    ' Example: CbxNumberFormat on 12, CbxSettings on 22 and preset 3 means the
                    ' text goes to Table3NumberFormatData1Total and then to
                    ' TableActiveNumberFormatData1Total.
                    Case 22
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData1Total = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData1Total = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData1Total = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData1Total = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData1Total = TxtNumberFormat.Text
                        End Select
                        ' This line runs after the inner Select whatever the preset is. With a
                        ' preset index outside 0–4, only the active copy is updated and no preset
                        ' slot changes.
                        My.Settings.TableActiveNumberFormatData1Total = TxtNumberFormat.Text
                    Case 23
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData2Total = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData2Total = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData2Total = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData2Total = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData2Total = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData2Total = TxtNumberFormat.Text
                    Case 24
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData3Total = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData3Total = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData3Total = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData3Total = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData3Total = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData3Total = TxtNumberFormat.Text
                    Case 25
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData4Total = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData4Total = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData4Total = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData4Total = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData4Total = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData4Total = TxtNumberFormat.Text
                    Case 26
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataABSTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataABSTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataABSTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataABSTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataABSTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataABSTotal = TxtNumberFormat.Text
                    Case 27
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataRELTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataRELTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataRELTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataRELTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataRELTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataRELTotal = TxtNumberFormat.Text
                    ' Grand-total cases begin at 29, not 28. Index 28 falls through the Select and
                    ' stores nothing.
                    Case 29
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData1GrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData1GrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData1GrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData1GrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData1GrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData1GrandTotal = TxtNumberFormat.Text
                    Case 30
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData2GrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData2GrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData2GrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData2GrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData2GrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData2GrandTotal = TxtNumberFormat.Text
                    Case 31
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData3GrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData3GrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData3GrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData3GrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData3GrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData3GrandTotal = TxtNumberFormat.Text
                    Case 32
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData4GrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData4GrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData4GrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData4GrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData4GrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData4GrandTotal = TxtNumberFormat.Text
                    Case 33
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataABSGrandTotal = TxtNumberFormat.Text
                    Case 34
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataRELGrandTotal = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataRELGrandTotal = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataRELGrandTotal = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataRELGrandTotal = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataRELGrandTotal = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataRELGrandTotal = TxtNumberFormat.Text

                    ' The plain data formats come after the totals in the code but use the lower
                    ' indices 15–20. Select Case matches on value, so this order has no effect on
                    ' which branch runs.
                    Case 15
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData1 = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData1 = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData1 = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData1 = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData1 = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData1 = TxtNumberFormat.Text
                    Case 16
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData2 = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData2 = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData2 = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData2 = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData2 = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData2 = TxtNumberFormat.Text
                    Case 17
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData3 = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData3 = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData3 = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData3 = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData3 = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData3 = TxtNumberFormat.Text
                    Case 18
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatData4 = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatData4 = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatData4 = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatData4 = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatData4 = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatData4 = TxtNumberFormat.Text
                    Case 19
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataABS = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataABS = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataABS = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataABS = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataABS = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataABS = TxtNumberFormat.Text
                    ' Example: CbxSettings on 20 with preset 0 writes Table0NumberFormatDataREL
                    ' and TableActiveNumberFormatDataREL.
                    Case 20
                        Select Case activePreset
                            Case 0
                                My.Settings.Table0NumberFormatDataREL = TxtNumberFormat.Text
                            Case 1
                                My.Settings.Table1NumberFormatDataREL = TxtNumberFormat.Text
                            Case 2
                                My.Settings.Table2NumberFormatDataREL = TxtNumberFormat.Text
                            Case 3
                                My.Settings.Table3NumberFormatDataREL = TxtNumberFormat.Text
                            Case 4
                                My.Settings.Table4NumberFormatDataREL = TxtNumberFormat.Text
                        End Select
                        My.Settings.TableActiveNumberFormatDataREL = TxtNumberFormat.Text
                End Select
            End If

        Catch ex As Exception
            ' The exception is logged and not rethrown, so a failed write leaves the settings
            ' partly updated but keeps the form open.
            Log.Error(ex, "Error in TxtNumberFormat_TextChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared color dialog, keeps the chosen fill color in the button's BackColor, then
    ''' runs FillColorSETUP and RefreshImage.
    ''' </summary>
    Private Sub BtnFillColor_Click(sender As Object, e As EventArgs) Handles BtnFillColor.Click
        Try
            ' MyDialog is reused by every color button, so it opens with whatever color and custom
            ' colors the last button left in it.
            If MyDialog.ShowDialog() = DialogResult.OK Then
                ' The button's BackColor holds the chosen color. On Cancel it keeps its previous
                ' color.
                BtnFillColor.BackColor = MyDialog.Color
            End If
            ' Custom colors are copied to settings even when the dialog was cancelled, so custom
            ' swatches defined in any session of the dialog are kept.
            My.Settings.CustomColors = MyDialog.CustomColors
            ' Runs on both OK and Cancel. After a cancel it works with the unchanged button color.
            FillColorSETUP()

            ' Called after the setup step so the redraw uses the newly applied fill color.
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillColor_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the fill button, but hands the button and edge index 0 to BorderColorSETUP.
    ''' The five border buttons use indices 0 left, 1 right, 2 top, 3 bottom and 4 middle.
    ''' </summary>
    Private Sub BtnBorderColorLeft_Click(sender As Object, e As EventArgs) Handles BtnBorderColorLeft.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnBorderColorLeft.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            ' The button is passed in, so BorderColorSETUP receives the color through the button
            ' for edge 0.
            BorderColorSETUP(BtnBorderColorLeft, 0)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColorLeft_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Border color handler for the right edge, passing index 1 to BorderColorSETUP.
    ''' </summary>
    Private Sub BtnBorderColorRight_Click(sender As Object, e As EventArgs) Handles BtnBorderColorRight.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnBorderColorRight.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            BorderColorSETUP(BtnBorderColorRight, 1)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColorRight_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Border color handler for the top edge, passing index 2 to BorderColorSETUP.
    ''' </summary>
    Private Sub BtnBorderColorTop_Click(sender As Object, e As EventArgs) Handles BtnBorderColorTop.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnBorderColorTop.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            BorderColorSETUP(BtnBorderColorTop, 2)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColorTop_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Border color handler for the bottom edge, passing index 3 to BorderColorSETUP.
    ''' </summary>
    Private Sub BtnBorderColorBottom_Click(sender As Object, e As EventArgs) Handles BtnBorderColorBottom.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnBorderColorBottom.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            BorderColorSETUP(BtnBorderColorBottom, 3)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColorBottom_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Border color handler for the middle lines, passing index 4 to BorderColorSETUP.
    ''' </summary>
    Private Sub BtnBorderColorMiddle_Click(sender As Object, e As EventArgs) Handles BtnBorderColorMiddle.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnBorderColorMiddle.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            ' Index 4 must match the order BorderColorSETUP expects. Giving the middle button a
            ' different index would apply its color to another edge.
            BorderColorSETUP(BtnBorderColorMiddle, 4)
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBorderColorMiddle_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Font color follows the same dialog, settings and refresh sequence, then calls
    ''' FontColorSETUP.
    ''' </summary>
    Private Sub BtnFontColor_Click(sender As Object, e As EventArgs) Handles BtnFontColor.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFontColor.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            ' Like the fill and border handlers, this runs even if the dialog was cancelled.
            FontColorSETUP()
            RefreshImage()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a combo box to show one picture per entry. It adds a text item for each image so
    ''' that item index i lines up with image index i, then switches the box to owner-draw. Items
    ''' are appended, not replaced, so each call on the same box adds another full set. The DrawItem
    ''' and MeasureItem handlers read ImageListPatterns, so the index mapping holds only when the
    ''' list passed here has the same images in the same order.
    ''' </summary>
    Private Sub PatternsLineLoad(cbx As ComboBox, img As ImageList)
        Try
            ' VB declares arrays by upper bound, so Count - 1 gives exactly Count slots. With an
            ' empty image list the bound is -1, the array is empty and the loop below does not
            ' run.
            Dim objects(img.Images.Count - 1) As String
            For i As Integer = 0 To img.Images.Count - 1
                ' The text is never shown, because the owner-draw handlers paint images instead.
                ' Each string only has to exist so that the item indices line up with the image
                ' indices.
                objects(i) = "Item " & i.ToString
            Next
            With cbx
                .Items.AddRange(objects)
                ' DropDownList stops free-text entry, so the selected item is always one of the
                ' indexed images.
                .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                ' OwnerDrawVariable makes the box raise MeasureItem for each entry and DrawItem
                ' for painting, which is where the pattern images are supplied.
                .DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
                .Width = 80
                .ItemHeight = 20
                .DropDownWidth = 80
                ' The drop-down shows at most eight pattern rows before it scrolls.
                .MaxDropDownItems = 8
            End With
        Catch ex As Exception
            Log.Error(ex, "Error while PatternsLoad")
        End Try
    End Sub

    ''' <summary>
    ''' Marks every typed character as handled, so typing cannot jump the selection. Because all
    ''' entries start with "Item ", first-letter search would otherwise select arbitrary patterns.
    ''' Arrow keys do not raise KeyPress and still move the selection.
    ''' </summary>
    Private Sub CbxBorderStyleLeft_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyleLeft.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sizes every entry to the image size of ImageListPatterns, so each row fits exactly one
    ''' pattern image regardless of ItemHeight.
    ''' </summary>
    Private Sub CbxBorderStyleLeft_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyleLeft.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleLeft_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the pattern image at the top-left corner of the item's bounds. No background or focus
    ''' rectangle is drawn, so selection is shown only by the image itself.
    ''' </summary>
    Private Sub CbxBorderStyleLeft_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyleLeft.DrawItem
        Try
            ' DrawItem can fire with Index -1 when there is no item to paint, for example with no
            ' selection. Indexing the image list with -1 would throw, so that case is skipped.
            If e.Index <> -1 Then
                ' Relies on item index and image index matching one-to-one as set up by
                ' PatternsLineLoad. An item past the image count would throw here and only be
                ' logged.
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleLeft_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses typed characters on the right-edge style box for the same reason as the left one.
    ''' </summary>
    Private Sub CbxBorderStyleRight_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyleRight.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Right-edge box rows take the pattern image size, as for the left box.
    ''' </summary>
    Private Sub CbxBorderStyleRight_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyleRight.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleRight_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the right-edge box with the same image-by-index rule and -1 guard as the left box.
    ''' </summary>
    Private Sub CbxBorderStyleRight_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyleRight.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleRight_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses typed characters on the top-edge style box so the selection changes only through
    ''' the mouse or arrow keys.
    ''' </summary>
    Private Sub CbxBorderStyleTop_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyleTop.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Top-edge box rows take the pattern image size.
    ''' </summary>
    Private Sub CbxBorderStyleTop_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyleTop.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleTop_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the top-edge box from ImageListPatterns by item index, skipping index -1.
    ''' </summary>
    Private Sub CbxBorderStyleTop_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyleTop.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleTop_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses typed characters on the bottom-edge style box.
    ''' </summary>
    Private Sub CbxBorderStyleBottom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyleBottom.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Bottom-edge box rows take the pattern image size.
    ''' </summary>
    Private Sub CbxBorderStyleBottom_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyleBottom.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleBottom_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the bottom-edge box from ImageListPatterns by item index, skipping index -1.
    ''' </summary>
    Private Sub CbxBorderStyleBottom_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyleBottom.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleBottom_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses typed characters on the middle-line style box.
    ''' </summary>
    Private Sub CbxBorderStyleMiddle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBorderStyleMiddle.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Middle-line box rows take the pattern image size.
    ''' </summary>
    Private Sub CbxBorderStyleMiddle_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxBorderStyleMiddle.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleMiddle_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the middle-line box with the same image-by-index rule as the other four boxes. All
    ''' five share ImageListPatterns, so changing that list changes every picker.
    ''' </summary>
    Private Sub CbxBorderStyleMiddle_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxBorderStyleMiddle.DrawItem
        Try
            If e.Index <> -1 Then
                ' Same -1 guard as the other boxes. Errors from a mismatched index are logged and
                ' the entry is left unpainted.
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyleMiddle_DrawItem event")
        End Try
    End Sub

End Class
