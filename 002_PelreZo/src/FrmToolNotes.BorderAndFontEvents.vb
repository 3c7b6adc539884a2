' Event handlers for the notes tool form's owner-drawn border-pattern combo boxes, its font-style
' toggle buttons and its font edit buttons. The controls come in four parallel sets, suffixed New,
' 1, 2 and 3, and each set's handlers touch only that set's controls. The border combos take their
' row size and their pictures from one shared ImageListPatternLine, so an item's index chooses the
' pattern image it shows. Each toggle's CheckedChanged handler sets the hover and pressed colours
' to match its checked state. Each edit button passes its set's name, size and four style toggles
' to FontAssignment, and both closing events put the cursor back to the default.
Partial Public Class FrmToolNotes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sizes every row of the new-set border combo to the image list's ImageSize rather than to any
    ''' single image, so all rows are the same height. For example, a list sized 100x16 gives
    ''' 16-pixel rows. WinForms raises MeasureItem only when the combo's DrawMode is
    ''' OwnerDrawVariable.
    ''' </summary>
    Private Sub CbxStyleBorderNew_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxStyleBorderNew.MeasureItem
        Try
            e.ItemHeight = Me.ImageListPatternLine.ImageSize.Height
            e.ItemWidth = Me.ImageListPatternLine.ImageSize.Width
        Catch ex As Exception
            ' The exception is logged and not rethrown, so a measuring failure leaves the row at
            ' whatever size the event already held and does not escape the event.
            Log.Error(ex, "Error in CbxStyleBorderNew_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Marks every typed character as handled, so typing neither edits the combo's text nor jumps
    ''' to an item by its first letter. Arrow keys raise no KeyPress, so they can still move the
    ''' selection, and so can the mouse.
    ''' </summary>
    Private Sub CbxStyleBorderNew_KeyPress(sender As System.Object, e As KeyPressEventArgs) Handles CbxStyleBorderNew.KeyPress
        e.Handled = True
    End Sub

#Region "CbxStyleBorder1"
    ''' <summary>
    ''' Paints each entry as the pattern image at the same position in ImageListPatternLine, so the
    ''' combo's item order must mirror the image order. For example, item 2 shows Images(2).
    ''' </summary>
    Private Sub CbxStyleBorder1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxStyleBorder1.DrawItem
        Try
            ' Index is -1 when there is no item to paint, for example the closed combo with
            ' nothing selected. Indexing the image list with -1 would fail.
            If e.Index <> -1 Then
                ' The image is drawn at its own size from the row's top-left corner. Because
                ' MeasureItem sizes rows to the same ImageSize, each picture fills its row
                ' exactly. An item whose index is past the last image makes this call throw, and
                ' the Catch below logs it.
                e.Graphics.DrawImage(Me.ImageListPatternLine.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder1_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the same ImageListPatternLine size as the other border combos, so they all share one
    ''' row height. Changing the list's ImageSize resizes the rows in every one of them together.
    ''' </summary>
    Private Sub CbxStyleBorder1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxStyleBorder1.MeasureItem
        Try
            e.ItemHeight = Me.ImageListPatternLine.ImageSize.Height
            e.ItemWidth = Me.ImageListPatternLine.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder1_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Same typing block as the new set's combo, so set 1's pattern can only change through the
    ''' list itself.
    ''' </summary>
    Private Sub CbxStyleBorder1_KeyPress(sender As System.Object, e As KeyPressEventArgs) Handles CbxStyleBorder1.KeyPress
        e.Handled = True
    End Sub
#End Region


#Region "CbxStyleBorder2"
    ''' <summary>
    ''' Set 2 paints from the same image list as set 1, so its items must be in the same order as
    ''' the images for the same index to show the same pattern.
    ''' </summary>
    Private Sub CbxStyleBorder2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxStyleBorder2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(Me.ImageListPatternLine.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder2_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Row height for set 2 also comes from the shared list size, which keeps its rows aligned with
    ''' the images drawn in DrawItem.
    ''' </summary>
    Private Sub CbxStyleBorder2_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxStyleBorder2.MeasureItem
        Try
            e.ItemHeight = Me.ImageListPatternLine.ImageSize.Height
            e.ItemWidth = Me.ImageListPatternLine.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder2_MeasureItem event")
        End Try
    End Sub

    Private Sub CbxStyleBorder2_KeyPress(sender As System.Object, e As KeyPressEventArgs) Handles CbxStyleBorder2.KeyPress
        e.Handled = True
    End Sub
#End Region

#Region "CbxStyleBorder3"

    ''' <summary>
    ''' Set 3 repeats the index-to-image painting. A change to how patterns are drawn has to be made
    ''' in all three DrawItem handlers, or the sets will look different.
    ''' </summary>
    Private Sub CbxStyleBorder3_DrawItem(sender As Object, e As DrawItemEventArgs) Handles CbxStyleBorder3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(Me.ImageListPatternLine.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder3_DrawItem event")
        End Try
    End Sub

    Private Sub CbxStyleBorder3_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles CbxStyleBorder3.MeasureItem
        Try
            e.ItemHeight = Me.ImageListPatternLine.ImageSize.Height
            e.ItemWidth = Me.ImageListPatternLine.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxStyleBorder3_MeasureItem event")
        End Try
    End Sub

    ''' <summary>
    ''' Typing is discarded here too, so every border combo in the form behaves as a pick-only list.
    ''' </summary>
    Private Sub CbxStyleBorder3_KeyPress(sender As System.Object, e As KeyPressEventArgs) Handles CbxStyleBorder3.KeyPress
        e.Handled = True
    End Sub

#End Region



    ' Font  -------------------------------------------------------

#Region "CbxFontBold"
    ''' <summary>
    ''' Sets the flat button's hover and pressed colours to the colour of its current state. Without
    ''' this, hovering over a checked toggle would show the framework's hover colour and hide that
    ''' the toggle is on. After checking, both colours are ColorChecked; after unchecking, both are
    ''' ColorUnChecked. FlatAppearance colours only take effect when the control uses
    ''' FlatStyle.Flat.
    ''' </summary>
    Private Sub CbxFontBoldNew_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontBoldNew.CheckedChanged
        Try
            ' Checked already holds the new value when CheckedChanged fires, so this branch picks
            ' the colour for the state just entered.
            If CbxFontBoldNew.Checked Then
                CbxFontBoldNew.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontBoldNew.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontBoldNew.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontBoldNew.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            ' Only the colours are lost on failure; the toggle's checked state has already changed
            ' and stays changed.
            Log.Error(ex, "Error in CbxFontBoldNew_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Italic toggle of the new set, with the same state-matched colouring. It reads only its own
    ''' Checked value, so it is independent of the bold toggle.
    ''' </summary>
    Private Sub CbxFontItalicNew_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontItalicNew.CheckedChanged
        Try

            If CbxFontItalicNew.Checked Then
                CbxFontItalicNew.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontItalicNew.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontItalicNew.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontItalicNew.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontItalicNew_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontUnderlineNew_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontUnderlineNew.CheckedChanged
        Try
            If CbxFontUnderlineNew.Checked Then
                CbxFontUnderlineNew.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontUnderlineNew.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontUnderlineNew.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontUnderlineNew.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontUnderlineNew_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The strikeout toggle completes the new set's four style flags, which BtnFontEditNew later
    ''' hands to FontAssignment.
    ''' </summary>
    Private Sub CbxFontStrikeNew_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontStrikeNew.CheckedChanged
        Try

            If CbxFontStrikeNew.Checked Then
                CbxFontStrikeNew.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontStrikeNew.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontStrikeNew.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontStrikeNew.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception

            Log.Error(ex, "Error in CbxFontStrikeNew_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Set 1's four toggles repeat the new set's colour rule. Each of the sixteen CheckedChanged
    ''' handlers reads and recolours only its own control, so no toggle affects another.
    ''' </summary>
    Private Sub CbxFontBold1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontBold1.CheckedChanged
        Try

            If CbxFontBold1.Checked Then
                CbxFontBold1.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontBold1.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontBold1.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontBold1.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontBold1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontItalic1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontItalic1.CheckedChanged
        Try

            If CbxFontItalic1.Checked Then
                CbxFontItalic1.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontItalic1.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontItalic1.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontItalic1.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontItalic1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontUnderline1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontUnderline1.CheckedChanged
        Try

            If CbxFontUnderline1.Checked Then
                CbxFontUnderline1.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontUnderline1.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontUnderline1.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontUnderline1.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontUnderline1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontStrike1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontStrike1.CheckedChanged
        Try

            If CbxFontStrike1.Checked Then
                CbxFontStrike1.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontStrike1.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontStrike1.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontStrike1.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontStrike1_CheckedChanged event")
        End Try
    End Sub


    ''' <summary>
    ''' Set 2's bold toggle. Its colours come from the same ColorChecked and ColorUnChecked values
    ''' as every other set, so changing those values restyles all toggles at once.
    ''' </summary>
    Private Sub CbxFontBold2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontBold2.CheckedChanged
        Try

            If CbxFontBold2.Checked Then
                CbxFontBold2.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontBold2.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontBold2.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontBold2.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontBold2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontItalic2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontItalic2.CheckedChanged
        Try

            If CbxFontItalic2.Checked Then
                CbxFontItalic2.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontItalic2.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontItalic2.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontItalic2.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontItalic2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontUnderline2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontUnderline2.CheckedChanged
        Try

            If CbxFontUnderline2.Checked Then
                CbxFontUnderline2.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontUnderline2.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontUnderline2.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontUnderline2.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontUnderline2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontStrike2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontStrike2.CheckedChanged
        Try

            If CbxFontStrike2.Checked Then
                CbxFontStrike2.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontStrike2.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontStrike2.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontStrike2.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontStrike2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Set 3's bold toggle, with the same pattern. If a fifth style flag is added, each set needs
    ''' its own handler like these, plus an extra argument in its edit button's call.
    ''' </summary>
    Private Sub CbxFontBold3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontBold3.CheckedChanged
        Try

            If CbxFontBold3.Checked Then
                CbxFontBold3.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontBold3.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontBold3.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontBold3.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontBold3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontItalic3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontItalic3.CheckedChanged
        Try

            If CbxFontItalic3.Checked Then
                CbxFontItalic3.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontItalic3.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontItalic3.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontItalic3.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontItalic3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontUnderline3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontUnderline3.CheckedChanged
        Try

            If CbxFontUnderline3.Checked Then
                CbxFontUnderline3.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontUnderline3.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontUnderline3.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontUnderline3.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontUnderline3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CbxFontStrike3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbxFontStrike3.CheckedChanged
        Try

            If CbxFontStrike3.Checked Then
                CbxFontStrike3.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxFontStrike3.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxFontStrike3.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxFontStrike3.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFontStrike3_CheckedChanged event")
        End Try
    End Sub
#End Region

#Region "BtnFontEdit"

    ''' <summary>
    ''' Passes the new set's font name box, size box and bold, italic, underline and strikeout
    ''' toggles to FontAssignment in that fixed order. The other three buttons make the same call
    ''' with their own suffix. Passing a control from another set here would make this button work
    ''' on that set's fields.
    ''' </summary>
    Private Sub BtnFontEditNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnFontEditNew.Click
        Try
            ' The argument order must match FontAssignment's parameter order. Swapping, for
            ' example, the italic and underline toggles would link each flag to the wrong toggle.
            FontAssignment(TxtFontNameNew, TxtFontSizeNew, CbxFontBoldNew, CbxFontItalicNew, CbxFontUnderlineNew, CbxFontStrikeNew)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEditNew_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same call for set 1. Any exception from FontAssignment is logged here and not passed on, so
    ''' the form stays open after a failed edit.
    ''' </summary>
    Private Sub BtnFontEdit1_Click(sender As System.Object, e As System.EventArgs) Handles BtnFontEdit1.Click
        Try
            FontAssignment(TxtFontName1, TxtFontSize1, CbxFontBold1, CbxFontItalic1, CbxFontUnderline1, CbxFontStrike1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEdit1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Set 2's controls, passed in the same order as the other sets.
    ''' </summary>
    Private Sub BtnFontEdit2_Click(sender As System.Object, e As System.EventArgs) Handles BtnFontEdit2.Click
        Try
            FontAssignment(TxtFontName2, TxtFontSize2, CbxFontBold2, CbxFontItalic2, CbxFontUnderline2, CbxFontStrike2)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEdit2_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Set 3's controls, passed in the same order. All four buttons share this one call shape, so a
    ''' change to FontAssignment's parameters means changing all four calls.
    ''' </summary>
    Private Sub BtnFontEdit3_Click(sender As System.Object, e As System.EventArgs) Handles BtnFontEdit3.Click
        Try
            FontAssignment(TxtFontName3, TxtFontSize3, CbxFontBold3, CbxFontItalic3, CbxFontUnderline3, CbxFontStrike3)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontEdit3_Click event")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Resets the cursor as soon as closing starts, so a non-default cursor such as a wait cursor
    ''' does not stay on screen. This handler also runs when the close is later cancelled, so the
    ''' cursor is reset even if the form stays open.
    ''' </summary>
    Private Sub FrmToolNotes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets the cursor again once the form has actually closed, so the default cursor is in place
    ''' after the close finishes, whatever set it in between.
    ''' </summary>
    Private Sub FrmToolNotes_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Cursor.Current = Cursors.Default
    End Sub


End Class
