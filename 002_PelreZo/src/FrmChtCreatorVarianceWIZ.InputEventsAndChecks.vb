' Handles the input side of a variance chart wizard form. Slot checkboxes switch a range textbox,
' its format combobox and its add and cancel buttons on or off, and cancel buttons empty a single
' textbox. KeyPress handlers stop typing into the dropdowns. DataCheck and PivotCheck then
' validate the collected entries: each shows an information box for the first problem it finds,
' sets the shared Chk field to True and returns False. DataCheck resolves each address through the
' running Excel instance and passes the COM objects it obtains to VELBENO_COM.Release on its exit
' paths.
Imports Microsoft.Office.Interop
Imports NLog
Partial Public Class FrmChtCreatorVarianceWIZ
    Inherits System.Windows.Forms.Form

#Region "Local functions"
    ''' <summary>
    ''' Clears only the address textbox of front slot 3, and the format combobox beside it keeps its
    ''' selection. Each cancel handler below follows the same pattern and logs any exception instead
    ''' of letting it reach the form.
    ''' </summary>
    Private Sub BtnFrontCancel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFrontCancel3.Click
        Try
            TxtFront3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' The axis cancel buttons each clear one X-axis textbox, and axis slots have no format
    ''' combobox to reset.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAxisCancel1.Click
        Try
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnAxisCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAxisCancel2.Click
        Try
            TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub
    Private Sub BtnAxisCancel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnAxisCancel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAxisCancel4.Click
        Try
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Back-slot cancel buttons mirror the front ones and clear the address textbox only.
    ''' </summary>
    Private Sub BtnBackCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackCancel1.Click
        Try
            TxtBack1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnBackCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackCancel2.Click
        Try
            TxtBack2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub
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
    ''' Clears the destination address. DataCheck rejects an empty address with its own message when
    ''' it is called with the "DEST" marker.
    ''' </summary>
    Private Sub BtnDestCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Toggles front slot 2 as a unit. Checking enables its textbox, format combobox and both
    ''' buttons. Unchecking disables them and also empties the textbox and combobox text, so a
    ''' switched-off slot keeps no stale address or format. Front slots 3 and 4 and back slots 2 to
    ''' 4 repeat this exactly.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront2.CheckedChanged
        Try
            If CheckFront2.Checked Then
                TxtFront2.Enabled = True : CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True : BtnFrontCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False : TxtFront2.Text = ""
                ' ResetText returns the combobox text to its default instead of leaving the last
                ' chosen format showing in a disabled control.
                CbxFront2.Enabled = False : CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False : BtnFrontCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckFront3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront3.CheckedChanged
        Try
            If CheckFront3.Checked Then
                TxtFront3.Enabled = True : CbxFront3.Enabled = True
                BtnFrontAdd3.Enabled = True : BtnFrontCancel3.Enabled = True
            Else
                TxtFront3.Enabled = False : TxtFront3.Text = ""
                CbxFront3.Enabled = False : CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False : BtnFrontCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckFront4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked Then
                TxtFront4.Enabled = True : CbxFront4.Enabled = True
                BtnFrontAdd4.Enabled = True : BtnFrontCancel4.Enabled = True
            Else
                TxtFront4.Enabled = False : TxtFront4.Text = ""
                CbxFront4.Enabled = False : CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False : BtnFrontCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Back slots toggle independently of the matching front slots, so one side can be switched off
    ''' while the other stays filled.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack2.CheckedChanged
        Try
            If CheckBack2.Checked Then
                TxtBack2.Enabled = True : CbxBack2.Enabled = True
                BtnBackAdd2.Enabled = True : BtnBackCancel2.Enabled = True
            Else
                TxtBack2.Enabled = False : TxtBack2.Text = ""
                CbxBack2.Enabled = False : CbxBack2.ResetText()
                BtnBackAdd2.Enabled = False : BtnBackCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack2_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckBack3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack3.CheckedChanged
        Try
            If CheckBack3.Checked Then
                TxtBack3.Enabled = True : CbxBack3.Enabled = True
                BtnBackAdd3.Enabled = True : BtnBackCancel3.Enabled = True
            Else
                TxtBack3.Enabled = False : TxtBack3.Text = ""
                CbxBack3.Enabled = False : CbxBack3.ResetText()
                BtnBackAdd3.Enabled = False : BtnBackCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack3_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckBack4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack4.CheckedChanged
        Try
            If CheckBack4.Checked Then
                TxtBack4.Enabled = True : CbxBack4.Enabled = True
                BtnBackAdd4.Enabled = True : BtnBackCancel4.Enabled = True
            Else
                TxtBack4.Enabled = False : TxtBack4.Text = ""
                CbxBack4.Enabled = False : CbxBack4.ResetText()
                BtnBackAdd4.Enabled = False : BtnBackCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack4_CheckedChanged event")
        End Try
    End Sub
    ''' <summary>
    ''' Axis slots have only a textbox and two buttons, so the toggle has no combobox to handle.
    ''' Unchecking still blanks the address.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            If CheckAxis1.Checked Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True : BtnAxisCancel1.Enabled = True
            Else
                TxtXaxis1.Enabled = False : TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False : BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckAxis2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            If CheckAxis2.Checked Then
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True : BtnAxisCancel2.Enabled = True
            Else
                TxtXaxis2.Enabled = False : TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False : BtnAxisCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckAxis3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked Then
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True : BtnAxisCancel3.Enabled = True
            Else
                TxtXaxis3.Enabled = False : TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False : BtnAxisCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
        End Try
    End Sub
    Private Sub CheckAxis4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked Then
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True : BtnAxisCancel4.Enabled = True
            Else
                TxtXaxis4.Enabled = False : TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False : BtnAxisCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Marking every key press as handled discards typed characters, so these comboboxes take
    ''' values only from their lists. The same one-line handler is repeated for each format,
    ''' column-name and pivot-name combobox.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack1.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFront2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront2.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack2.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFront3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront3.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack3.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFront4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFront4.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxBack4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxBack4.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' PivotCheck tests these pivot comboboxes only for empty text, not for a match with a list
    ''' entry.
    ''' </summary>
    Private Sub CbxDataFrontPivotFormat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataBackPivotFormat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataBackPivotFormat.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataFrontColumnName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataBackColumnName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        e.Handled = True
    End Sub

#End Region
#Region "Local sub and functions"
    ''' <summary>
    ''' Validates one range entry. textbox holds an address, and combobox holds either a format
    ''' value or one of the markers "DEST" or "X". The checks run in a fixed order and stop at the
    ''' first failure: empty destination, empty address, result that is not a Range, text in data
    ''' cells, multiple areas, shape, then missing format. A failed check shows a message, sets Chk
    ''' to True and returns False. An exception is logged and returns False, and any other outcome
    ''' returns True.
    ''' </summary>
    Private Function DataCheck(ByVal textbox As String, ByVal combobox As String) As Boolean
        ' The range is resolved through the add-in's current Excel application, so an address
        ' without a sheet name refers to the active sheet.
        Dim XLapp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim WSsource As Excel.Range = Nothing
        Dim WSrowcol As Excel.Range = Nothing
        Dim WSF As Excel.WorksheetFunction = XLapp.WorksheetFunction
        Dim WSareas As Excel.Areas = Nothing
        Dim XLcolumns As Excel.Range = Nothing
        Dim XLrows As Excel.Range = Nothing
        ' Rcell is assigned on each loop pass and released at the end of that pass. It has no
        ' initial Nothing and is not in the Finally list.
        Dim Rcell As Excel.Range
        Dim Success As Boolean = True
        Try
            ' With the "DEST" marker, an empty address fails here with the destination-specific
            ' message before the generic empty check below can catch it.
            If textbox = "" And combobox = "DEST" Then
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(WSrowcol)
                VELBENO_COM.Release(XLrows)
                VELBENO_COM.Release(XLcolumns)
                VELBENO_COM.Release(WSareas)
                VELBENO_COM.Release(WSsource)
                VELBENO_COM.Release(WSF)

                Chk = True
                Return False
            End If
            ' Any marker other than "X" requires an address, so past this point every non-"X" call
            ' has a non-empty textbox. With "X", an empty address passes every later step. For
            ' example, DataCheck("", "X") skips each branch below and returns True, because every
            ' branch either needs a non-empty textbox or excludes "X" and "DEST".
            If ((textbox = "")) And combobox <> "X" Then
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(WSrowcol)
                VELBENO_COM.Release(XLrows)
                VELBENO_COM.Release(XLcolumns)
                VELBENO_COM.Release(WSareas)
                VELBENO_COM.Release(WSsource)
                VELBENO_COM.Release(WSF)

                Chk = True
                Return False
            End If
            If textbox <> "" Then
                ' An address Excel cannot parse makes this call throw, so the Catch takes over and
                ' the method returns False with no message and Chk unchanged.
                WSsource = XLapp.Range(textbox)
                If TypeName(WSsource) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(WSrowcol)
                    VELBENO_COM.Release(XLrows)
                    VELBENO_COM.Release(XLcolumns)
                    VELBENO_COM.Release(WSareas)
                    VELBENO_COM.Release(WSsource)
                    VELBENO_COM.Release(WSF)

                    Chk = True
                    Return False
                End If
            End If

            ' Only data entries reach this loop. WSsource is set here, because any call other than
            ' "X" or "DEST" with an empty address has already returned.
            If combobox <> "DEST" And combobox <> "X" Then
                WSrowcol = WSsource.Cells
                ' Indexing a Range by one number walks it row by row, so for "B2:C3", n = 1 to 4
                ' gives B2, C2, B3 and C3. Blank cells are not text, so IsText lets them through,
                ' but a single text cell anywhere rejects the whole range.
                For n As Integer = 1 To WSrowcol.Count
                    Rcell = WSsource(n)
                    If WSF.IsText(Rcell.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        ' The current cell is released before leaving, because the return skips
                        ' the release at the bottom of the loop.
                        VELBENO_COM.Release(Rcell)
                        VELBENO_COM.Release(WSrowcol)
                        VELBENO_COM.Release(XLrows)
                        VELBENO_COM.Release(XLcolumns)
                        VELBENO_COM.Release(WSareas)
                        VELBENO_COM.Release(WSsource)
                        VELBENO_COM.Release(WSF)

                        Chk = True
                        Return False
                    End If
                    ' Releasing each cell on every pass keeps COM references from building up
                    ' across large ranges.
                    VELBENO_COM.Release(Rcell)
                Next
            End If

            If textbox <> "" Then
                ' Areas counts the separate blocks in an address. "A1:A5" has 1 and passes, while
                ' "A1:A5,C1:C5" has 2 and is rejected. This step applies to "X" and "DEST" entries
                ' as well as data entries.
                WSareas = WSsource.Areas
                If WSareas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(WSrowcol)
                    VELBENO_COM.Release(XLrows)
                    VELBENO_COM.Release(XLcolumns)
                    VELBENO_COM.Release(WSareas)
                    VELBENO_COM.Release(WSsource)
                    VELBENO_COM.Release(WSF)

                    Chk = True
                    Return False
                End If
            End If

            If textbox <> "" Then
                ' The destination must be exactly one cell. Or rejects as soon as either count
                ' exceeds 1, so "B2" passes, while "B2:C2" (2 columns) and "B2:B3" (2 rows) fail.
                If combobox = "DEST" Then
                    XLcolumns = WSsource.Columns
                    XLrows = WSsource.Rows
                    If XLcolumns.Count > 1 Or XLrows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        VELBENO_COM.Release(WSrowcol)
                        VELBENO_COM.Release(XLrows)
                        VELBENO_COM.Release(XLcolumns)
                        VELBENO_COM.Release(WSareas)
                        VELBENO_COM.Release(WSsource)
                        VELBENO_COM.Release(WSF)

                        Chk = True
                        Return False
                    End If
                Else
                    XLcolumns = WSsource.Columns
                    XLrows = WSsource.Rows
                    ' Data and axis ranges must be a single row or a single column. And rejects
                    ' only when both counts exceed 1, so "A1:A10" (1 column), "A1:F1" (1 row) and
                    ' a single cell pass, while "A1:B10" fails.
                    If XLcolumns.Count > 1 And XLrows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        VELBENO_COM.Release(WSrowcol)
                        VELBENO_COM.Release(XLrows)
                        VELBENO_COM.Release(XLcolumns)
                        VELBENO_COM.Release(WSareas)
                        VELBENO_COM.Release(WSsource)
                        VELBENO_COM.Release(WSF)

                        Chk = True
                        Return False
                    End If
                End If
            End If

            ' Only an empty combobox argument fails this step. "X" is not empty and "DEST" is
            ' excluded, so both markers pass.
            If combobox <> "DEST" Then
                If combobox = "" Then
                    MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(WSrowcol)
                    VELBENO_COM.Release(XLrows)
                    VELBENO_COM.Release(XLcolumns)
                    VELBENO_COM.Release(WSareas)
                    VELBENO_COM.Release(WSsource)
                    VELBENO_COM.Release(WSF)

                    Chk = True
                    Return False
                End If
            End If
        Catch ex As Exception
            ' An exception is logged rather than shown to the user, and it leaves Chk as it was.
            Log.Error(ex, "Error during creation of column chart - after create button")
            Success = False
        Finally
            ' Finally runs on every exit, including the early Returns above, and hands all six
            ' locals to Release whether or not they were assigned.
            VELBENO_COM.Release(WSrowcol)
            VELBENO_COM.Release(XLrows)
            VELBENO_COM.Release(XLcolumns)
            VELBENO_COM.Release(WSareas)
            VELBENO_COM.Release(WSsource)
            VELBENO_COM.Release(WSF)
        End Try
        ' The method reaches this line after every check passes, returning True, or after the
        ' Catch, returning False.
        Return Success
    End Function
    ''' <summary>
    ''' Validates the pivot-table inputs. It returns False with no message when RadioPivot is
    ''' unchecked, so a False result alone does not mean the user saw an error. When RadioPivot is
    ''' checked, it tests the pivot name, front column name, front format, back column name and back
    ''' format in that order. It stops at the first empty one, shows a message, sets Chk to True and
    ''' returns False. If all five are filled, it returns True.
    ''' </summary>
    Private Function PivotCheck() As Boolean
        Dim Success As Boolean = True
        Try
            ' This non-pivot False carries no message and leaves Chk unchanged.
            If Not RadioPivot.Checked Then
                Success = False
            End If
            If RadioPivot.Checked Then
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Success = False
                    Chk = True
                    Return Success
                End If
                ' Front and back column names share MsgPivotDataEmpty, and front and back formats
                ' share MsgPivotFormatEmpty, so the message does not say which side is missing.
                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Success = False
                    Chk = True
                    Return Success
                End If
                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Success = False
                    Chk = True
                    Return Success
                End If

                If CbxDataBackColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Success = False
                    Chk = True
                    Return Success
                End If
                If CbxDataBackPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Success = False
                    Chk = True
                    Return Success
                End If
            End If
        Catch ex As Exception
            ' The Catch only logs, so the method returns whatever value Success held when the
            ' exception occurred.
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        Return Success
    End Function
#End Region

End Class
