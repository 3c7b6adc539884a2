Partial Public Class TaskPanechartDataLabels

#Region " Visibility, size, default format and highlight "

    ''' <summary>
    ''' Every button handler in this file follows one shape: log BEG, make a single call into
    ''' VELBENO_Labels inside Try, log any exception and carry on, then log END. No exception leaves
    ''' the event, so a failing chart call shows nothing to the user.
    ''' </summary>
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click

        Log.InfoExtended("BEG")

        Try

            ' SHOW and HIDE go through the same routine as INC and DEC; point 0 means all labels.
            VELBENO_ChartsMisc.VELBENO_Labels.IncreaseDecreaseShowHide(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, "SHOW", CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnShow_Click event")

        End Try

        ' END is logged both on success and after a caught error, because the Catch does not
        ' rethrow.
        Log.InfoExtended("END")

    End Sub

    Private Sub BtnHide_Click(sender As Object, e As EventArgs) Handles BtnHide.Click

        Log.InfoExtended("BEG")

        Try

            ' The series combo is zero-based and is shifted by one before the call, so its first
            ' entry arrives as 1 and no selection (-1) arrives as 0. The point index is passed
            ' unshifted, and the selected item itself is passed too.
            VELBENO_ChartsMisc.VELBENO_Labels.IncreaseDecreaseShowHide(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, "HIDE", CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnHide_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnDefaultSize_Click(sender As Object, e As EventArgs) Handles BtnDefaultSize.Click

        Log.InfoExtended("BEG")

        Try

            ' DEFAULT puts the label size back to the style's data-label font size.
            VELBENO_ChartsMisc.VELBENO_Labels.IncreaseDecreaseShowHide(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, "DEFAULT", CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnDefaultSize_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnDefaultFormat_Click(sender As Object, e As EventArgs) Handles BtnDefaultFormat.Click

        Log.InfoExtended("BEG")

        Try

            ' Restoring the default format takes the same series, point and item triple as the
            ' size and visibility calls, but no action string.
            VELBENO_ChartsMisc.VELBENO_Labels.DefaultFormat(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnDefaultFormat_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnHighlight_Click(sender As Object, e As EventArgs) Handles BtnHighlight.Click

        Log.InfoExtended("BEG")

        Try

            ' Highlighting takes the same triple, so it follows whichever series and point are
            ' selected at the moment of the click.
            VELBENO_ChartsMisc.VELBENO_Labels.LabelHighlight(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnHighlight_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

#End Region

#Region " Top values of stacked charts "

    Private Sub BtnTopValuesShow_Click(sender As Object, e As EventArgs) Handles BtnTopValuesShow.Click

        Log.InfoExtended("BEG")

        Try

            ' Top values are switched by a flag alone. Neither combo is read, so the call is the
            ' same whatever series or point is selected.
            VELBENO_ChartsMisc.VELBENO_Labels.StackedShowHideTopVals(True)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnTopValuesShow_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnTopValuesHide_Click(sender As Object, e As EventArgs) Handles BtnTopValuesHide.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.StackedShowHideTopVals(False)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnTopValuesHide_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnApplyFormatTopLabels_Click(sender As Object, e As EventArgs) Handles BtnApplyFormatTopLabels.Click

        Log.InfoExtended("BEG")

        Try

            ' Index 16 is the Custom entry: the text box is passed as it is. The other entries
            ' are the general label formats, translated with the chosen decimals.
            If CbxCustomFormatTopVals.SelectedIndex = 16 Then
                ' The custom text is passed exactly as typed, even when it is empty. The decimals
                ' control is not read on this path.
                VELBENO_ChartsMisc.VELBENO_Labels.StackedChangeFormatTopVals(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, TxtCustomFormatTopVals.Text)
            ElseIf CbxCustomFormatTopVals.SelectedIndex >= 0 Then
                ' Every other index from 0 up is translated together with the decimals, which CInt
                ' takes from the control's Decimal value. With nothing selected the index is -1,
                ' neither branch runs and the click changes nothing. The fixed 16 agrees with the
                ' last-entry test in CbxCustomFormatTopVals_SelectedIndexChanged only while the
                ' list holds 17 entries.
                VELBENO_ChartsMisc.VELBENO_Labels.StackedChangeFormatTopVals(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, FormatTranslatorDataLabel(CbxCustomFormatTopVals.SelectedIndex, CInt(UpDownDecimalsTopVals.Value)))
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in BtnApplyFormatTopLabels_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

#End Region

#Region " Category (X axis) labels "

    Private Sub BtnXShow_Click(sender As Object, e As EventArgs) Handles BtnXShow.Click

        Log.InfoExtended("BEG")

        Try

            ' Category labels take only the point index and a visibility flag. The series combo
            ' plays no part, and the point index is passed unshifted.
            VELBENO_ChartsMisc.VELBENO_Labels.X_ShowHide(CbxPoint.SelectedIndex, True)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXShow_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXHide_Click(sender As Object, e As EventArgs) Handles BtnXHide.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.X_ShowHide(CbxPoint.SelectedIndex, False)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXHide_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXIncrease_Click(sender As Object, e As EventArgs) Handles BtnXIncrease.Click

        Log.InfoExtended("BEG")

        Try

            ' The X routine gets just the action string, the same INC, DEC and DEFAULT words the
            ' data label routine uses, and reads no combo selection.
            VELBENO_ChartsMisc.VELBENO_Labels.X_IncreaseDecreaseShowHide("INC")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXIncrease_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXDecrease_Click(sender As Object, e As EventArgs) Handles BtnXDecrease.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.X_IncreaseDecreaseShowHide("DEC")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXDecrease_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXDefault_Click(sender As Object, e As EventArgs) Handles BtnXDefault.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.X_IncreaseDecreaseShowHide("DEFAULT")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXDefault_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXorientLeft_Click(sender As Object, e As EventArgs) Handles BtnXorientLeft.Click

        Log.InfoExtended("BEG")

        Try

            ' Orientation is stepped by a direction word, LEFT here and RIGHT in the next handler,
            ' and no selection is passed.
            VELBENO_ChartsMisc.VELBENO_Labels.X_OrientationCycle("LEFT")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXorientLeft_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnXorientRight_Click(sender As Object, e As EventArgs) Handles BtnXorientRight.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.X_OrientationCycle("RIGHT")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnXorientRight_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

#End Region

#Region " Number format lists, key handling, Back and painting "

    ''' <summary>
    ''' The last entry is Custom: it opens the text box for an own format and closes the decimals,
    ''' which only the listed formats use. Any other entry does the reverse.
    ''' </summary>
    Private Sub CbxCustomFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxCustomFormat.SelectedIndexChanged

        Try
            ' The >= 0 test matters on an empty list. There Count - 1 is -1, which equals the
            ' SelectedIndex of no selection, so without the test the missing entry would count as
            ' custom.
            Dim isCustom As Boolean = CbxCustomFormat.SelectedIndex >= 0 AndAlso CbxCustomFormat.SelectedIndex = CbxCustomFormat.Items.Count - 1
            TxtCustomFormat.Enabled = isCustom
            ' The text box and the decimals control always end in opposite states, so only one of
            ' the two inputs is editable at a time.
            UpDownDecimals.Enabled = Not isCustom
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCustomFormat_SelectedIndexChanged event")
        End Try

    End Sub

    Private Sub CbxCustomFormatTopVals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxCustomFormatTopVals.SelectedIndexChanged

        Try
            ' The same rule applies to the top values list, whose custom entry
            ' BtnApplyFormatTopLabels_Click recognises by index 16.
            Dim isCustom As Boolean = CbxCustomFormatTopVals.SelectedIndex >= 0 AndAlso CbxCustomFormatTopVals.SelectedIndex = CbxCustomFormatTopVals.Items.Count - 1
            TxtCustomFormatTopVals.Enabled = isCustom
            UpDownDecimalsTopVals.Enabled = Not isCustom
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCustomFormatTopVals_SelectedIndexChanged event")
        End Try

    End Sub

    ''' <summary>
    ''' Typed characters are swallowed, so the top values format can only be picked from the list.
    ''' </summary>
    Private Sub CbxCustomFormatTopVals_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxCustomFormatTopVals.KeyPress

        ' Every key is swallowed, Backspace included. Arrow keys raise no KeyPress, so they still
        ' move through the list.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Only digits and control keys reach the number of decimals.
    ''' </summary>
    Private Sub UpDownDecimalsTopVals_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownDecimalsTopVals.KeyPress

        ' Char.IsControl lets Backspace through, while a minus sign or a decimal separator is
        ' dropped, so neither a negative nor a fractional count can be typed.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        ' As the other chart panes go back: hide, clear the visibility, show the start pane.
        Me.Hide()
        VELBENO_Language.TaskPaneVisibility = False
        ' The start pane is read from the current add-in instance and passed to that same
        ' instance's show wrapper.
        Global.PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapperSTART(Global.PelreZo.AddinModule.CurrentInstance.TaskPaneChartStart)
    End Sub

    ''' <summary>
    ''' Draws a light grey border, one pixel wide, round the painted panel.
    ''' </summary>
    Private Sub Panel_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint, PanelVisibility.Paint, PanelFormatting.Paint, PanelPosition.Paint, PanelNumberFormat.Paint, PanelCategory.Paint, PanelTopValsNumberFormat.Paint
        Try
            ' CType throws if anything other than a Panel is wired to this handler. The Catch then
            ' only logs the error, and that control gets no border.
            Dim pnl As Panel = CType(sender, Panel)
            Using pen As New Pen(Color.LightGray, 1)
                ' The rectangle is one pixel smaller than the panel because DrawRectangle puts the
                ' right and bottom edges at x + width and y + height. A 200 by 100 panel therefore
                ' gets its edges at columns 0 and 199 and rows 0 and 99, the last visible pixels.
                e.Graphics.DrawRectangle(pen, New Rectangle(0, 0, pnl.Width - 1, pnl.Height - 1))
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in Panel_Paint event")
        End Try
    End Sub

    Private Sub TaskPanechartDataLabels_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            ' The pane border is drawn on every repaint. FirstRun is cleared after the first paint.
            Using pen As New Pen(Color.LightGray, 1)
                ' Width - 1 and Height - 1 keep the right and bottom edges inside the pane, for
                ' the same reason as in Panel_Paint.
                e.Graphics.DrawRectangle(pen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
            If FirstRun Then
                FirstRun = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPanechartDataLabels_Paint event")
        End Try
    End Sub

#End Region

End Class
