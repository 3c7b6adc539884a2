' Drives the input side of a column-chart wizard form. Check boxes switch groups of series
' controls on and off, clear buttons empty reference text boxes, and KeyPress handlers stop typing
' into the combo boxes. DataCheck tests a range reference and a format choice against the running
' Excel instance. PivotCheck tests the pivot-table selections. Both stop at the first failed rule,
' show a localized message box, set the shared Chk flag and return False. DataCheck passes every
' COM object it obtained to VELBENO_COM.Release on the way out, including in its Finally block.
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports NLog

Partial Public Class FrmChtCreatorColumnWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler below catches its own exceptions and only logs them here. A failure inside an
    ''' event therefore never reaches the user or the caller.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' This flag is Shared, so it is one value for all instances of the form. DataCheck and
    ''' PivotCheck set it to True whenever they reject input and show a message. Nothing in this
    ''' code sets it back to False.
    ''' </summary>
    Private Shared Chk As Boolean

#Region "Eventi Form - Generali"

    ''' <summary>
    ''' Only empties the text box. The check box and combo box of the back series 3 group keep their
    ''' state.
    ''' </summary>
    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click  'Back serie3 - Elimina riferimento dal controllo TxtBack3
        Try
            TxtBack3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the series 3 clear button, applied to the back series 4 reference box.
    ''' </summary>
    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click  'Back serie4 - Elimina riferimento dal controllo TxtBack4
        Try
            TxtBack4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the destination reference, so DataCheck called with "DEST" will then show its
    ''' destination message.
    ''' </summary>
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click  'Dest - Elimina riferimento dal controllo TxtDest
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking does more than disable the group: it blanks the reference box and resets the
    ''' combo box text. Re-checking therefore gives back empty controls rather than the earlier
    ''' range and format.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged  'Serie 2 de masquage
        Try
            If CheckFront2.Checked Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same enable/clear pattern as front series 2, for the series 3 controls.
    ''' </summary>
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged  'Serie 3 de masquage
        Try
            If CheckFront3.Checked Then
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

    ''' <summary>
    ''' Same enable/clear pattern as front series 2, for the series 4 controls.
    ''' </summary>
    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged 'Serie 4 de masquage
        Try
            If CheckFront4.Checked Then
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
    ''' The back series groups follow the front ones: a text box, a format combo box and add/cancel
    ''' buttons, all enabled or disabled together.
    ''' </summary>
    Private Sub CheckBack1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack1.CheckedChanged  'Serie 1 de masquage
        Try
            If CheckBack1.Checked Then
                TxtBack1.Enabled = True
                CbxBack1.Enabled = True
                BtnBackAdd1.Enabled = True
                BtnBackCancel1.Enabled = True
            Else

                ' Disabling alone would keep the old text. Clearing it here means a disabled group
                ' leaves no reference or format behind.
                TxtBack1.Enabled = False
                TxtBack1.Text = ""
                CbxBack1.Enabled = False
                CbxBack1.ResetText()
                BtnBackAdd1.Enabled = False
                BtnBackCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack1_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as back series 1, for the series 2 controls.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack2.CheckedChanged  'Serie 2 de masquage
        Try
            If CheckBack2.Checked Then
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

    ''' <summary>
    ''' Same pattern as back series 1, for the series 3 controls.
    ''' </summary>
    Private Sub CheckBack3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack3.CheckedChanged  'Serie 3 de masquage
        Try
            If CheckBack3.Checked Then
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

    ''' <summary>
    ''' Same pattern as back series 1, for the series 4 controls.
    ''' </summary>
    Private Sub CheckBack4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack4.CheckedChanged  'Serie 4 de masquage
        Try
            If CheckBack4.Checked Then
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
    ''' Axis groups have no format combo box. Only the reference text box and its two buttons are
    ''' toggled, and the text is blanked on uncheck.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged  'Serie 1 de masquage
        Try
            If CheckAxis1.Checked Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else

                TxtXaxis1.Enabled = False
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same as axis group 1, for the axis 2 controls.
    ''' </summary>
    Private Sub CheckAxis2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis2.CheckedChanged  'Serie 2 de masquage
        Try
            If CheckAxis2.Checked Then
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

    ''' <summary>
    ''' Same as axis group 1, for the axis 3 controls.
    ''' </summary>
    Private Sub CheckAxis3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis3.CheckedChanged  'Serie 3 de masquage
        Try
            If CheckAxis3.Checked Then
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

    ''' <summary>
    ''' Same as axis group 1, for the axis 4 controls.
    ''' </summary>
    Private Sub CheckAxis4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis4.CheckedChanged  'Serie 4 de masquage
        Try
            If CheckAxis4.Checked Then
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
    ''' Marking every typed character as handled means the combo box text can only change by
    ''' choosing an item from its list. All the KeyPress handlers below use the same one-line rule.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack1.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront2.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack2.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront3.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack3.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront4.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack4.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The pivot format, column name and pivot name combo boxes are locked the same way. PivotCheck
    ''' can then only ever see either a listed item or an empty string.
    ''' </summary>
    Private Sub CbxDataFrontPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackPivotFormat.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataFrontColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataPivotName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotName.KeyPress  'Disable the editing of Combobox based on the event KeyPress
        e.Handled = True
    End Sub

#End Region

#Region "Controlli Dati/Pivot Form"

    ''' <summary>
    ''' Takes a range reference typed by the user and a mode string. The mode is either a format
    ''' choice, "DEST" for the destination cell, or "X", under which an empty reference is allowed
    ''' and the text and format checks are skipped. Checks run in a fixed order: empty reference,
    ''' resolvable range, text cells, single area, shape, then format. The first failure returns
    ''' False.
    ''' </summary>
    Private Function DataCheck(textbox As String, combobox As String) As Boolean
        Dim WorkingResult As Boolean = True
        ' The Excel application is taken from the add-in instance, so the reference is resolved
        ' against whatever workbook that Excel currently has active.
        Dim excelApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim Range1 As Excel.Range = Nothing
        Dim Range2 As Excel.Range = Nothing
        Dim objWsf As Excel.WorksheetFunction = excelApp.WorksheetFunction
        Dim Areas As Excel.Areas = Nothing
        Dim RangeColumns As Excel.Range = Nothing
        Dim RangeRows As Excel.Range = Nothing
        Try
            ' An empty destination gets its own message. Any other empty reference falls to the
            ' next branch, except under "X".
            If textbox = "" And combobox = "DEST" Then
                MsgBox(VELBENO_Language.MsgTextDEST, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(Range2)
                VELBENO_COM.Release(RangeRows)
                VELBENO_COM.Release(RangeColumns)
                VELBENO_COM.Release(Areas)
                VELBENO_COM.Release(Range1)
                VELBENO_COM.Release(objWsf)
                Chk = True

                Return False
            ElseIf textbox = "" And combobox <> "X" Then
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(Range2)
                VELBENO_COM.Release(RangeRows)
                VELBENO_COM.Release(RangeColumns)
                VELBENO_COM.Release(Areas)
                VELBENO_COM.Release(Range1)
                VELBENO_COM.Release(objWsf)
                Chk = True

                Return False
            End If
            If textbox <> "" Then
                ' If the text is not a valid address, Range throws rather than returning Nothing.
                ' The Catch block then logs it and the function returns False, with no message
                ' shown and Chk left unchanged.
                Range1 = excelApp.Range(textbox)
                If TypeName(Range1) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(Range2)
                    VELBENO_COM.Release(RangeRows)
                    VELBENO_COM.Release(RangeColumns)
                    VELBENO_COM.Release(Areas)
                    VELBENO_COM.Release(Range1)
                    VELBENO_COM.Release(objWsf)
                    Chk = True
                    Return False
                End If
            End If
            ' Range1 cannot be Nothing here. An empty text box with any mode other than "X" or
            ' "DEST" has already returned above.
            If combobox <> "DEST" And combobox <> "X" Then
                Range2 = Range1.Cells
                For Each CellRange As Excel.Range In Range2
                    ' A single cell that IsText reports as text rejects the whole range, for
                    ' example a number stored as text in "A3" of "A1:A10". Numbers and blank cells
                    ' pass this test.
                    If objWsf.IsText(CellRange.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        VELBENO_COM.Release(CellRange)
                        VELBENO_COM.Release(Range2)
                        VELBENO_COM.Release(RangeRows)
                        VELBENO_COM.Release(RangeColumns)
                        VELBENO_COM.Release(Areas)
                        VELBENO_COM.Release(Range1)
                        VELBENO_COM.Release(objWsf)
                        Chk = True
                        Return False
                    End If
                    ' Each cell object from the loop is released as soon as it has been tested, so
                    ' a long range does not pile up cell references.
                    VELBENO_COM.Release(CellRange)
                Next
            End If
            If textbox <> "" Then
                Areas = Range1.Areas
                ' A comma-joined reference such as "A1:A5,C1:C5" has two areas and is rejected for
                ' every mode.
                If Areas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(Range2)
                    VELBENO_COM.Release(RangeRows)
                    VELBENO_COM.Release(RangeColumns)
                    VELBENO_COM.Release(Areas)
                    VELBENO_COM.Release(Range1)
                    VELBENO_COM.Release(objWsf)
                    Chk = True
                    Return False
                End If
                If textbox <> "" Then
                    ' The destination must be one cell, so either dimension above 1 fails. For
                    ' example, "B2:C2" has 2 columns and is rejected, while "B2" passes.
                    If combobox = "DEST" Then
                        RangeColumns = Range1.Columns
                        RangeRows = Range1.Rows
                        If RangeColumns.Count > 1 Or RangeRows.Count > 1 Then
                            MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            VELBENO_COM.Release(Range2)
                            VELBENO_COM.Release(RangeRows)
                            VELBENO_COM.Release(RangeColumns)
                            VELBENO_COM.Release(Areas)
                            VELBENO_COM.Release(Range1)
                            VELBENO_COM.Release(objWsf)
                            Chk = True
                            Return False
                        End If
                    Else
                        ' Data references must be a single row or a single column, so only both
                        ' dimensions above 1 fails. "A1:A10" (1 column, 10 rows) passes, while
                        ' "A1:B10" (2 columns, 10 rows) is rejected. This also applies under "X"
                        ' when text was entered.
                        RangeColumns = Range1.Columns
                        RangeRows = Range1.Rows
                        If RangeColumns.Count > 1 And RangeRows.Count > 1 Then
                            MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            VELBENO_COM.Release(Range2)
                            VELBENO_COM.Release(RangeRows)
                            VELBENO_COM.Release(RangeColumns)
                            VELBENO_COM.Release(Areas)
                            VELBENO_COM.Release(Range1)
                            VELBENO_COM.Release(objWsf)
                            Chk = True
                            Return False
                        End If
                    End If
                End If
            End If
            ' An empty mode string means no format was picked. This check comes last, so an empty
            ' reference with no format shows the empty-reference message instead.
            If combobox <> "DEST" Then
                If combobox = "" Then
                    MsgBox(VELBENO_Language.MsgFormatCheck, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(Range2)
                    VELBENO_COM.Release(RangeRows)
                    VELBENO_COM.Release(RangeColumns)
                    VELBENO_COM.Release(Areas)
                    VELBENO_COM.Release(Range1)
                    VELBENO_COM.Release(objWsf)
                    Chk = True
                    Return False
                End If
            End If
        Catch ex As Exception
            ' The exception path returns False without a message and without setting Chk. A caller
            ' looking only at Chk cannot tell it from success.
            Log.Error(ex, "Error during creation of column chart - after create button")
            WorkingResult = False
        Finally
            ' Finally also runs after each early Return. The objects released just before that
            ' Return are therefore passed to VELBENO_COM.Release a second time here.
            VELBENO_COM.Release(Range2)
            VELBENO_COM.Release(RangeRows)
            VELBENO_COM.Release(RangeColumns)
            VELBENO_COM.Release(Areas)
            VELBENO_COM.Release(Range1)
            VELBENO_COM.Release(objWsf)
        End Try

        ' True only when no rule rejected the input and no exception occurred.
        Return WorkingResult
    End Function

    ''' <summary>
    ''' Validates the pivot selections when pivot mode is on. Required fields are the pivot name,
    ''' the front column and the front format, and the back column and back format as well when
    ''' CheckPivotBack is ticked.
    ''' </summary>
    Private Function PivotCheck() As Boolean
        Dim WorkingResult As Boolean = True
        Try

            ' False is returned both when pivot mode is off and when a field is missing. Only the
            ' Chk flag, which is set just in the second case, separates the two.
            If Me.RadioPivot.Checked = False Then
                WorkingResult = False
            End If

            If Me.RadioPivot.Checked = True Then
                ' The text is tested rather than the selected index. Because typing is blocked, an
                ' empty string here means nothing was selected.
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Chk = True
                    Return False
                End If

                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Chk = True
                    Return False
                End If
                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Chk = True
                    Return False
                End If
                ' The back-series fields are required only when their check box is ticked. They
                ' reuse the front messages, so the message does not say which side is missing.
                If Me.CheckPivotBack.Checked Then
                    If CbxDataBackColumnName.Text = "" Then
                        MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Chk = True
                        Return False
                    End If
                    If CbxDataBackPivotFormat.Text = "" Then
                        MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Chk = True
                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Unlike DataCheck, the exception path does not set WorkingResult to False. In pivot
            ' mode it still returns True after logging.
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        Return WorkingResult
    End Function

#End Region

End Class
