' Handles input and validation for a bar chart wizard form in an Excel add-in. Combo box key
' handlers swallow keystrokes, and Cancel buttons clear range text boxes. Check box handlers
' switch a row of range controls on or off and wipe the row when it is switched off. DataCheck
' tests one range address against the running Excel application under a category code passed in
' the combobox parameter, and PivotCheck tests the pivot-mode selections. On every rejection that
' shows a message, both set the shared Chk flag to True; nothing here resets it to False.
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorBarWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One NLog logger shared by all instances; every handler and check below logs caught
    ''' exceptions through it instead of letting them reach the UI thread.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared, not per instance, so every open instance of this form sees the same flag. DataCheck
    ''' and PivotCheck set it to True only when they reject input with a message box, never on their
    ''' exception paths.
    ''' </summary>
    Private Shared Chk As Boolean

    'Disable insertion of text into comboboxes
    Private Sub CbxFront1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxBack4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same keystroke blocking for the pivot combo boxes, so their Text is always one of the listed
    ''' items or empty, which PivotCheck relies on.
    ''' </summary>
    Private Sub CbxDataFrontPivotFormat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackPivotFormat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataBackPivotFormat.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataFrontColumnName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackColumnName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataPivotName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        e.Handled = True
    End Sub


    ''' <summary>
    ''' Clears only the text box; CbxBack3 keeps its selection, unlike the check box handlers, which
    ''' also reset the combo box.
    ''' </summary>
    Private Sub BtnBackCancel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackCancel3.Click

        Try

            TxtBack3.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try

    End Sub

    Private Sub BtnBackCancel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackCancel4.Click

        Try

            TxtBack4.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' TxtDest is the address DataCheck validates with the "DEST" code, so clearing it makes the
    ''' next check fail with the destination message.
    ''' </summary>
    Private Sub BtnDestCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDestCancel.Click

        Try

            TxtDest.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try

    End Sub

    ''' <summary>
    ''' Row 1 of the front series has no toggle here; rows 2 to 4 are optional and become editable
    ''' only while their check box is ticked.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront2.CheckedChanged

        Try

            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
            Else
                ' Unticking clears the text and resets the combo box as well as disabling them, so
                ' a switched-off row leaves no stale address or format behind for later
                ' validation.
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

    Private Sub CheckFront3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront3.CheckedChanged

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

    Private Sub CheckFront4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront4.CheckedChanged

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
    ''' Unlike the front series, the back series has a toggle for row 1 as well, so every back row
    ''' can be switched off.
    ''' </summary>
    Private Sub CheckBack1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack1.CheckedChanged

        Try

            If CheckBack1.Checked = True Then
                TxtBack1.Enabled = True
                CbxBack1.Enabled = True
                BtnBackAdd1.Enabled = True
                BtnBackCancel1.Enabled = True
            Else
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

    Private Sub CheckBack2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack2.CheckedChanged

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

    Private Sub CheckBack3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack3.CheckedChanged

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

    Private Sub CheckBack4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack4.CheckedChanged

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
    ''' Axis rows have no combo box, so only the text box and its two buttons are toggled and the
    ''' text is cleared.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis1.CheckedChanged

        Try

            If CheckAxis1.Checked = True Then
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

    Private Sub CheckAxis2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis2.CheckedChanged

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

    Private Sub CheckAxis3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis3.CheckedChanged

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

    Private Sub CheckAxis4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis4.CheckedChanged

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
    ''' Returns True when the address passes every rule for its code, and False otherwise. The code
    ''' "DEST" means a single destination cell, and "X" lets an empty address pass. Any other
    ''' non-empty code marks a numeric data range whose value is a format choice, and an empty code
    ''' fails. Each rejection shows one message, sets Chk, and returns at once, so the user only
    ''' ever sees the first rule broken.
    ''' </summary>
    Private Function DataCheck(ByVal textbox As String, ByVal combobox As String) As Boolean

        ' Only the Catch ever sets this to False; every rejection returns False directly, so True
        ' survives to the end only when all checks pass.
        Dim CheckResult As Boolean = True
        ' Uses the Excel instance exposed by the add-in module, so the address is resolved against
        ' whatever workbook and sheet Excel currently considers active.
        Dim xlapp1 As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim range As Excel.Range = Nothing
        Dim Rc As Excel.Range = Nothing
        ' Fetched before the Try so it exists on every exit path, and it is released in every
        ' return branch and in Finally.
        Dim xlWorkSheetFunction As Excel.WorksheetFunction = xlapp1.WorksheetFunction
        Dim SelArea As Excel.Areas = Nothing
        Dim SelColumn As Excel.Range = Nothing
        Dim SelRow As Excel.Range = Nothing

        Try

            ' Must come before the generic empty check below; otherwise an empty destination would
            ' get the generic empty-box message instead of the destination-specific one.
            If (textbox = "") And (combobox = "DEST") Then
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(Rc)
                VELBENO_COM.Release(SelRow)
                VELBENO_COM.Release(SelColumn)
                VELBENO_COM.Release(SelArea)
                VELBENO_COM.Release(range)
                VELBENO_COM.Release(xlWorkSheetFunction)

                Chk = True
                Return False
            End If

            ' With an empty address, only the code "X" gets past this point. For example, textbox
            ' "" with combobox "X" skips every range rule below and then passes the empty-format
            ' test, returning True.
            If (textbox = "") And (combobox <> "X") Then
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(Rc)
                VELBENO_COM.Release(SelRow)
                VELBENO_COM.Release(SelColumn)
                VELBENO_COM.Release(SelArea)
                VELBENO_COM.Release(range)
                VELBENO_COM.Release(xlWorkSheetFunction)

                Chk = True
                Return False
            End If

            If (textbox <> "") Then
                ' An address Excel cannot parse typically makes this call raise a COM error, which
                ' ends in the Catch and returns False with no message and Chk untouched.
                range = xlapp1.Range(textbox)
                If TypeName(range) = "Range" Then
                Else
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(Rc)
                    VELBENO_COM.Release(SelRow)
                    VELBENO_COM.Release(SelColumn)
                    VELBENO_COM.Release(SelArea)
                    VELBENO_COM.Release(range)
                    VELBENO_COM.Release(xlWorkSheetFunction)

                    Chk = True
                    Return False
                End If
            End If

            ' From here range is non-null: an empty address with any code other than "X" has
            ' already returned. Data ranges are scanned cell by cell, and a single text cell
            ' rejects the whole range, while destination and "X" ranges skip the scan.
            If (combobox <> "DEST") And (combobox <> "X") Then
                Rc = range.Cells
                ' The cell count is read once from range.Cells and used as the upper bound. Items
                ' are fetched by one-based position within range.
                Dim j As Integer = Rc.Count

                For i As Integer = 1 To j
                    Dim Respond As Excel.Range = CType(range.Item(i), Excel.Range)

                    If xlWorkSheetFunction.IsText(Respond.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        VELBENO_COM.Release(Respond)
                        VELBENO_COM.Release(Rc)
                        VELBENO_COM.Release(SelRow)
                        VELBENO_COM.Release(SelColumn)
                        VELBENO_COM.Release(SelArea)
                        VELBENO_COM.Release(range)
                        VELBENO_COM.Release(xlWorkSheetFunction)

                        Chk = True
                        Return False
                    End If

                    ' Each cell object is released per iteration, so a long range does not
                    ' accumulate one COM reference per cell.
                    VELBENO_COM.Release(Respond)
                Next
            End If

            ' A multi-area address such as "A1:A3,C1:C3" has two areas and is rejected here, but
            ' only after its cells have already been scanned for text above.
            If (textbox <> "") Then
                SelArea = range.Areas
                If SelArea.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(Rc)
                    VELBENO_COM.Release(SelRow)
                    VELBENO_COM.Release(SelColumn)
                    VELBENO_COM.Release(SelArea)
                    VELBENO_COM.Release(range)
                    VELBENO_COM.Release(xlWorkSheetFunction)

                    Chk = True
                    Return False
                End If
            End If

            If textbox <> "" Then

                ' A destination must be one cell: "B2" has 1 column and 1 row and passes, while
                ' "B2:B3" has 2 rows and fails because either count over 1 is enough.
                If combobox = "DEST" Then
                    SelColumn = range.Columns
                    SelRow = range.Rows

                    If SelColumn.Count > 1 Or SelRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        VELBENO_COM.Release(Rc)
                        VELBENO_COM.Release(SelRow)
                        VELBENO_COM.Release(SelColumn)
                        VELBENO_COM.Release(SelArea)
                        VELBENO_COM.Release(range)
                        VELBENO_COM.Release(xlWorkSheetFunction)

                        Chk = True
                        Return False
                    End If
                Else
                    ' A data range may be one row or one column but not a block. "A1:A10" (1
                    ' column, 10 rows) passes, while "A1:C10" (3 columns, 10 rows) fails because
                    ' both counts exceed 1.
                    SelColumn = range.Columns
                    SelRow = range.Rows

                    If SelColumn.Count > 1 And SelRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        VELBENO_COM.Release(Rc)
                        VELBENO_COM.Release(SelRow)
                        VELBENO_COM.Release(SelColumn)
                        VELBENO_COM.Release(SelArea)
                        VELBENO_COM.Release(range)
                        VELBENO_COM.Release(xlWorkSheetFunction)

                        Chk = True
                        Return False
                    End If
                End If
            End If

            ' The first condition is always true when the second holds, so this rejects exactly an
            ' empty code. For example, textbox "A1:A5" with combobox "" passes every range rule
            ' and stops here with the format message.
            If (combobox <> "DEST") AndAlso (combobox = "") Then
                MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(Rc)
                VELBENO_COM.Release(SelRow)
                VELBENO_COM.Release(SelColumn)
                VELBENO_COM.Release(SelArea)
                VELBENO_COM.Release(range)
                VELBENO_COM.Release(xlWorkSheetFunction)

                Chk = True
                Return False
            End If

        Catch ex As Exception
            ' Any COM or conversion error inside the checks lands here. The user sees no message,
            ' Chk keeps its previous value, and the function returns False.
            Log.Error(ex, "Error during creation of column chart - after create button")

            CheckResult = False

        Finally

            ' Finally runs after each early Return as well, while keeping the Boolean already
            ' chosen as the return value.
            VELBENO_COM.Release(Rc)
            VELBENO_COM.Release(SelRow)
            VELBENO_COM.Release(SelColumn)
            VELBENO_COM.Release(SelArea)
            VELBENO_COM.Release(range)
            VELBENO_COM.Release(xlWorkSheetFunction)

        End Try

        Return CheckResult

    End Function

    ''' <summary>
    ''' Returns True only when pivot mode is selected and every required pivot field has a value.
    ''' When pivot mode is off, it returns False quietly, with no message and Chk unchanged. A
    ''' failed field instead returns False with a message and Chk set to True, so the flag is what
    ''' separates "not pivot" from "pivot but incomplete".
    ''' </summary>
    Private Function PivotCheck() As Boolean

        Dim PResult As Boolean = True

        Try

            If RadioPivot.Checked = False Then
                PResult = False
            End If

            If RadioPivot.Checked = True Then

                ' Fields are checked in a fixed order: pivot table name, front data column, then
                ' front format. Only the first empty one is reported.
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    PResult = False : Chk = True
                    Return PResult
                End If

                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    PResult = False : Chk = True
                    Return PResult
                End If

                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    PResult = False : Chk = True
                    Return PResult
                End If

                ' The back series is optional: its column and format are required only while
                ' CheckPivotBack is ticked, and they reuse the front messages.
                If CheckPivotBack.Checked Then
                    If CbxDataBackColumnName.Text = "" Then
                        MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        PResult = False : Chk = True
                        Return PResult
                    End If
                    If CbxDataBackPivotFormat.Text = "" Then
                        MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        PResult = False : Chk = True
                        Return PResult
                    End If
                End If

            End If
        Catch ex As Exception
            ' An exception is only logged, and the function returns whatever PResult held at that
            ' moment. That value is still True if the failure came after pivot mode was confirmed
            ' and before any field failed.
            Log.Error(ex, "Error in PivotCheck function")
        End Try

        Return PResult

    End Function

End Class
