' Backs the input step of a wizard form inside an Excel add-in. The form's rows take a typed range
' address plus a format or column choice. Clear buttons and row checkboxes only touch the form's
' own controls, and the selector combo boxes are locked against typing. DataCheck resolves an
' address through the running Excel application and inspects the cells behind it, while PivotCheck
' checks the pivot selectors. Both report a user-facing rejection the same way: they show a
' message box, set the shared Chk flag and return False, so a plain False without Chk comes from
' another path.
Imports NLog

Partial Public Class FrmChtCreatorVarianceWaterfallWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One NLog logger is shared by every instance of the form. Each Catch block in this file
    ''' writes to it with its handler's name, so failures are recorded rather than shown to the user
    ''' or rethrown into the WinForms event loop.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Each Cancel button empties only its paired text box. The matching combo box and all enabled
    ''' states stay as they are, so the row remains active and ready for a new address.
    ''' </summary>
    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis rows follow the same pattern as the other Cancel buttons: they clear the text box only
    ''' and disable nothing.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        Try
            TxtBack1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        Try
            TxtBack2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            TxtBack3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            TxtBack4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the destination address means DataCheck will later reject it with its dedicated
    ''' empty-destination message rather than the generic empty-text one.
    ''' </summary>
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' A row checkbox gates the whole input row. Checking it enables the text box, the combo box
    ''' and both buttons. Unchecking disables them and also wipes their content, so a row that was
    ''' filled and then switched off carries no stale address or format.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try
            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                ' ResetText clears the combo box's displayed text. Together with the emptied text
                ' box, this leaves both values blank for any check that reads them.
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same enable-and-clear logic as row 2, applied to row 3 of the front group.
    ''' </summary>
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try

            If CheckFront3.Checked = True Then
                TxtFront3.Enabled = True
                CbxFront3.Enabled = True
                BtnFrontAdd3.Enabled = True
                BtnFrontCancel3.Enabled = True
            Else
                TxtFront3.Enabled = False
                TxtFront3.Text = ""
                CbxFront3.Enabled = False
                CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False
                BtnFrontCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked = True Then
                TxtFront4.Enabled = True
                CbxFront4.Enabled = True
                BtnFrontAdd4.Enabled = True
                BtnFrontCancel4.Enabled = True
            Else
                TxtFront4.Enabled = False
                TxtFront4.Text = ""
                CbxFront4.Enabled = False
                CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False
                BtnFrontCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The back rows mirror the front rows. When checked, all four controls are enabled; when
    ''' unchecked, they are disabled and the text and combo text are emptied.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack2.CheckedChanged
        Try
            If CheckBack2.Checked = True Then
                TxtBack2.Enabled = True
                CbxBack2.Enabled = True
                BtnBackAdd2.Enabled = True
                BtnBackCancel2.Enabled = True
            Else
                TxtBack2.Enabled = False
                TxtBack2.Text = ""
                CbxBack2.Enabled = False
                CbxBack2.ResetText()
                BtnBackAdd2.Enabled = False
                BtnBackCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBack3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack3.CheckedChanged
        Try
            If CheckBack3.Checked = True Then
                TxtBack3.Enabled = True
                CbxBack3.Enabled = True
                BtnBackAdd3.Enabled = True
                BtnBackCancel3.Enabled = True
            Else
                TxtBack3.Enabled = False
                TxtBack3.Text = ""
                CbxBack3.Enabled = False
                CbxBack3.ResetText()
                BtnBackAdd3.Enabled = False
                BtnBackCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBack4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack4.CheckedChanged
        Try
            If CheckBack4.Checked = True Then
                TxtBack4.Enabled = True
                CbxBack4.Enabled = True
                BtnBackAdd4.Enabled = True
                BtnBackCancel4.Enabled = True
            Else
                TxtBack4.Enabled = False
                TxtBack4.Text = ""
                CbxBack4.Enabled = False
                CbxBack4.ResetText()
                BtnBackAdd4.Enabled = False
                BtnBackCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis rows have no combo box, so only the text box and its two buttons are toggled.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            If CheckAxis1.Checked = True Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                ' Emptying the axis text on uncheck fits DataCheck, which accepts an empty address
                ' when it is called with the "X" marker.
                TxtXaxis1.Enabled = False
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            If CheckAxis2.Checked = True Then
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True
                BtnAxisCancel2.Enabled = True
            Else
                TxtXaxis2.Enabled = False
                TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False
                BtnAxisCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked = True Then
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True
                BtnAxisCancel3.Enabled = True
            Else
                TxtXaxis3.Enabled = False
                TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False
                BtnAxisCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked = True Then
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True
                BtnAxisCancel4.Enabled = True
            Else
                TxtXaxis4.Enabled = False
                TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False
                BtnAxisCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Marking each key press as handled discards typed characters. These combo boxes can therefore
    ''' only get a value by picking an entry from their list, not by free text entry.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The pivot selectors are locked the same way, so the text PivotCheck reads comes from list
    ''' selection rather than typing.
    ''' </summary>
    Private Sub CbxDataFrontPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackPivotFormat.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataFrontColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataPivotName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Failure flag shared by DataCheck and PivotCheck, set to True on each rejection that shows a
    ''' message. Because it is Shared, it is one value across every instance of the form, and this
    ''' code only ever assigns True to it.
    ''' </summary>
    Private Shared Chk As Boolean

    ''' <summary>
    ''' Validates one input row. The textbox argument is the typed range address. The combobox
    ''' argument is the row's format text, or the marker "DEST" for the single-cell destination, or
    ''' "X", which relaxes the checks as noted below. Checks run in a fixed order and stop at the
    ''' first failure, which shows a message, sets Chk and returns Nothing; a Boolean function turns
    ''' that into False. The result is True only when every applicable check passes.
    ''' </summary>
    Private Function DataCheck(ByVal textbox As String, ByVal combobox As String) As Boolean
        ' The Application comes from the add-in's current instance, so an unqualified address is
        ' resolved against the sheet that is active in that Excel session.
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
        Dim RngTemp As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim RngCells As Microsoft.Office.Interop.Excel.Range = Nothing
        ' All Excel objects are declared up front and start as Nothing. This lets every exit path
        ' release the same set, whether or not each object was ever assigned.
        Dim WksFun As Microsoft.Office.Interop.Excel.WorksheetFunction = ExcelApp.WorksheetFunction
        Dim rngSer As Microsoft.Office.Interop.Excel.Areas = Nothing
        Dim rngCol As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rngRow As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim result As Boolean = True
        Try
            ' An empty destination gets its own message, placed ahead of the general empty-text
            ' check that would otherwise also catch it.
            If textbox = "" And combobox = "DEST" Then
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(RngCells)
                VELBENO_COM.Release(rngRow)
                VELBENO_COM.Release(rngCol)
                VELBENO_COM.Release(rngSer)
                VELBENO_COM.Release(RngTemp)
                VELBENO_COM.Release(WksFun)
                Chk = True
                Return Nothing
            End If
            ' Any other empty address is rejected, except with "X". For example, textbox "" with
            ' combobox "X" skips every later check that needs a range and ends with True, because
            ' "X" is non-empty for the final format test.
            If textbox = "" And combobox <> "X" Then
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(RngCells)
                VELBENO_COM.Release(rngRow)
                VELBENO_COM.Release(rngCol)
                VELBENO_COM.Release(rngSer)
                VELBENO_COM.Release(RngTemp)
                VELBENO_COM.Release(WksFun)
                Chk = True
                Return Nothing
            End If

            If textbox <> "" Then
                ' Application.Range parses the address text. If that call throws, the Catch logs
                ' it and the function returns False with no message and no change to Chk.
                RngTemp = ExcelApp.Range(textbox)
                ' TypeName confirms the returned COM object really is a Range before any Range
                ' members are used on it.
                If TypeName(RngTemp) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(RngCells)
                    VELBENO_COM.Release(rngRow)
                    VELBENO_COM.Release(rngCol)
                    VELBENO_COM.Release(rngSer)
                    VELBENO_COM.Release(RngTemp)
                    VELBENO_COM.Release(WksFun)
                    Chk = True
                    Return Nothing
                End If
            End If


            Dim countcell As Integer
            ' Only data-series rows are scanned for text. Destination and axis rows are exempt, so
            ' they may point at label cells.
            If combobox <> "DEST" And combobox <> "X" Then
                RngCells = RngTemp.Cells
                countcell = RngCells.Count
                Dim rngCell As Microsoft.Office.Interop.Excel.Range
                For i As Integer = 1 To countcell
                    ' RngTemp(i) takes the i-th cell in the range's order; for example, A1:A3
                    ' gives A1, A2 and A3 for i = 1 to 3. Each cell object is released before the
                    ' next one is fetched.
                    rngCell = RngTemp(i) 'Loop cells
                    ' WorksheetFunction.IsText stops the scan at the first cell holding text,
                    ' while numeric cells pass. For example, a range of 5, 7, "n/a" fails on its
                    ' third cell.
                    If WksFun.IsText(rngCell.Value) = True Then
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        VELBENO_COM.Release(rngCell)
                        VELBENO_COM.Release(RngCells)
                        VELBENO_COM.Release(rngRow)
                        VELBENO_COM.Release(rngCol)
                        VELBENO_COM.Release(rngSer)
                        VELBENO_COM.Release(RngTemp)
                        VELBENO_COM.Release(WksFun)
                        Chk = True
                        Return Nothing
                    End If
                    VELBENO_COM.Release(rngCell)
                Next i
            End If

            If textbox <> "" Then
                rngSer = RngTemp.Areas
                ' A selection made of separate blocks, such as "A1:A3,C1:C3" with two areas, is
                ' rejected. This keeps the Rows and Columns counts below describing a single
                ' block.
                If rngSer.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(RngCells)
                    VELBENO_COM.Release(rngRow)
                    VELBENO_COM.Release(rngCol)
                    VELBENO_COM.Release(rngSer)
                    VELBENO_COM.Release(RngTemp)
                    VELBENO_COM.Release(WksFun)
                    Chk = True
                    Return Nothing
                End If
            End If

            If textbox <> "" Then
                ' The destination must be one cell. B2 passes, while B2:C2 (2 columns) or B2:B3 (2
                ' rows) fails, because either count above 1 rejects it.
                If combobox = "DEST" Then
                    rngCol = RngTemp.Columns
                    rngRow = RngTemp.Rows
                    If rngCol.Count > 1 Or rngRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        VELBENO_COM.Release(RngCells)
                        VELBENO_COM.Release(rngRow)
                        VELBENO_COM.Release(rngCol)
                        VELBENO_COM.Release(rngSer)
                        VELBENO_COM.Release(RngTemp)
                        VELBENO_COM.Release(WksFun)
                        Chk = True
                        Return Nothing
                    End If
                Else
                    rngCol = RngTemp.Columns
                    rngRow = RngTemp.Rows
                    ' Other rows may be a single row or a single column, but not a block. A1:A5 (1
                    ' column, 5 rows) passes, while A1:B5 (2 columns, 5 rows) fails because both
                    ' counts exceed 1.
                    If rngCol.Count > 1 And rngRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        VELBENO_COM.Release(RngCells)
                        VELBENO_COM.Release(rngRow)
                        VELBENO_COM.Release(rngCol)
                        VELBENO_COM.Release(rngSer)
                        VELBENO_COM.Release(RngTemp)
                        VELBENO_COM.Release(WksFun)
                        Chk = True
                        Return Nothing
                    End If
                End If
            End If

            If combobox <> "DEST" Then
                ' Last, every non-destination row needs a format chosen. The "X" marker is itself
                ' non-empty, so axis rows pass this test.
                If combobox = "" Then
                    MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(RngCells)
                    VELBENO_COM.Release(rngRow)
                    VELBENO_COM.Release(rngCol)
                    VELBENO_COM.Release(rngSer)
                    VELBENO_COM.Release(RngTemp)
                    VELBENO_COM.Release(WksFun)
                    Chk = True
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            ' On this path no message is shown and Chk is left as it was; the only False result
            ' that does not come from a Return Nothing above is set here.
            Log.Error(ex, "Error during creation of column chart - after create button")
            result = False
        Finally
            ' The Finally block runs on every exit, including the early Returns above, so each
            ' Excel object is passed to VELBENO_COM.Release at the end whatever path was taken.
            VELBENO_COM.Release(RngCells)
            VELBENO_COM.Release(rngRow)
            VELBENO_COM.Release(rngCol)
            VELBENO_COM.Release(rngSer)
            VELBENO_COM.Release(RngTemp)
            VELBENO_COM.Release(WksFun)
        End Try
        ' Still True unless the Catch ran, because every rejection has already left through Return
        ' Nothing.
        Return result
    End Function

    ''' <summary>
    ''' Validates the pivot-table selectors. When RadioPivot is not checked, the result is False
    ''' with no message and no change to Chk. False here therefore means either that pivot mode is
    ''' off or that a field is missing, and only the missing-field case sets Chk.
    ''' </summary>
    Private Function PivotCheck() As Boolean

        Dim result As Boolean = True
        Try

            If RadioPivot.Checked = False Then
                result = False
            End If

            If RadioPivot.Checked = True Then
                ' Required fields are checked in this order: pivot name, front column, front
                ' format, back column, back format. The first empty one shows its message, sets
                ' Chk and returns False, so the user sees one complaint at a time.
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    result = False
                    Chk = True
                    Return (result)
                End If

                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    result = False
                    Chk = True
                    Return (result)
                End If

                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    result = False
                    Chk = True
                    Return (result)
                End If
                ' Front and back selectors reuse the same message texts, so the message alone does
                ' not say which side is empty.
                If CbxDataBackColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    result = False
                    Chk = True
                    Return (result)
                End If

                If CbxDataBackPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    result = False
                    Chk = True
                    Return (result)
                End If
            End If
        Catch ex As Exception
            ' An exception is logged here and not rethrown, and the function then returns the
            ' current value of result.
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        Return (result)
    End Function

End Class
