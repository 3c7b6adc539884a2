Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorWaterfallWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the array to create list in cbx when activating form
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        ' Items are appended in this order, so index 0 to 3 match StyleActiveScenario1 to 4;
        ' calling this twice on the same box adds duplicates.
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

    ''' <summary>
    ''' Handles textbox range selection when 'Add'buttions are clicked
    ''' </summary>
    Private Function ClickEvents(textbox As TextBox, destination As Boolean) As Boolean
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlsheet As Excel.Worksheet = Nothing
        Dim xlRange As Excel.Range = Nothing
        Dim xlAreas As Excel.Areas = Nothing
        Dim xlColumn As Excel.Range = Nothing
        Dim xlRow As Excel.Range = Nothing
        Try
            'Setting active workbook
            xlBook = xlApp.ActiveWorkbook
            ' With no workbook open ActiveWorkbook is Nothing, this throws, and the Catch and
            ' Finally simply show the form again.
            Dim bookname As String = xlBook.Name
            'Handling of focus selection on workbook
            Dim processes As Process() = Process.GetProcessesByName("excel")
            Dim p As Process
            For Each p In processes
                ' LastIndexOf returns -1 when the name has no "/", so the whole workbook name is
                ' matched against each Excel window title; every matching window is brought
                ' forward in turn, so the input box opens over the workbook being edited.
                If (p.MainWindowTitle.Contains(bookname.Substring(bookname.LastIndexOf("/") + 1))) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If
            Next

            'Handling of form visibility and input box opening
            Visible = False
            If destination Then
                ' With type 8 the input box returns a Range; on Cancel it returns False instead,
                ' the assignment throws, and the empty Catch leaves the textbox unchanged before
                ' Finally shows the form again.
                xlRange = xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE,
                                         textbox.Text, , , , , 8)
            Else
                xlRange = xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE,
                                         textbox.Text, , , , , 8)
            End If

            'Set objects for release
            xlsheet = xlRange.Worksheet
            xlAreas = xlRange.Areas

            'Handling of multiselect range
            If xlAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(xlsheet)
                VELBENO_COM.Release(xlBook)
                Return True
            End If

            'Set objects for columns and rows
            xlColumn = xlRange.Columns
            xlRow = xlRange.Rows

            'Handling of selection for destination textbox
            If destination Then
                'Handling of selected columns and rows
                If xlColumn.Count > 1 Or xlRow.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRow)
                    VELBENO_COM.Release(xlColumn)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(xlsheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If

            Else
                'Handling of selected columns and rows
                If xlColumn.Count > 1 And xlRow.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRow)
                    VELBENO_COM.Release(xlColumn)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(xlsheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If
            End If

            'Add selected range to textbox
            textbox.Text = ("'" & xlsheet.Name.Replace("'", "''") & "'!" & xlRange.Address(, , Excel.XlReferenceStyle.xlA1))

        Catch ex As Exception

        Finally
            'Release all handled objects
            VELBENO_COM.Release(xlRow)
            VELBENO_COM.Release(xlColumn)
            VELBENO_COM.Release(xlAreas)
            VELBENO_COM.Release(xlRange)
            VELBENO_COM.Release(xlsheet)
            VELBENO_COM.Release(xlBook)

            'Activating of form
            Visible = True
            BtnCreate.Focus()
        End Try

        ' True only when a selection was rejected with a message; success, Cancel and any other
        ' exception all return False, so False does not mean the textbox was filled.
        Return False
    End Function

#Region "CbxFront"
    ''' <summary>
    ''' Button for each combobox opens input dialog for selecting range 
    ''' for the front and top section each X and Y axis data series selection
    ''' For the destination range selected are columns and rows validation
    ''' With the other boxes are multirange and row/column validation processed
    ''' </summary>
    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        ' The return value of ClickEvents is ignored here; this Catch logs only exceptions that
        ' escape its Finally.
        Try
            'Btn add text to input box
            ClickEvents(TxtFront1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnFrontAdd2_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtFront2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnFrontAdd3_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtFront3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnFrontAdd4_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtFront4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtXaxis1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd2_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtXaxis2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd3_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtXaxis3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtXaxis4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The destination uses the single-cell rule instead of the one row or one column rule used for
    ''' series and axis ranges.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            'Btn add text to input box
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub
#End Region

#Region "BtnFrontCancel"
    ''' <summary>
    ''' Button for each combobox clears range in textbox 
    ''' for the front and top section each X and Y axis data series selection
    ''' For the destination range selected are columns and rows validation
    ''' With the other boxes are multirange and row/column validation processed
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            ' Only the range text is cleared; the chosen style in the matching combobox is kept.
            TxtFront1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel2_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel2.Click
        Try
            TxtFront2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel2_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        Try
            TxtFront3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub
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
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub
#End Region

#Region "CheckedChanged"
    ''' <summary>
    ''' Activates elements in form and trigers name setting ot form textbox
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try

            'Activates elements in form and trigers name setting ot form textbox
            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
            Else
                ' Unchecking also clears the range and the style, so checking the box again starts
                ' from empty fields.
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
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try

            'Activates elements in form and trigers name setting ot form textbox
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

            'Activates elements in form and trigers name setting ot form textbox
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

    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged
        Try

            'Activates elements in form and trigers name setting ot form textbox
            If CheckAxis1.Checked = True Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                ' Axis rows have no style combobox, so only the range text and its buttons are
                ' toggled.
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

            'Activates elements in form and trigers name setting ot form textbox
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

            'Activates elements in form and trigers name setting ot form textbox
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

            'Activates elements in form and trigers name setting ot form textbox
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
#End Region


#Region "FrontCbx"
    ''' <summary>
    ''' Preventing entering text in combo boxes
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress
        'Preventing entering text
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Typed characters are discarded, so the value can only come from the list items.
    ''' </summary>
    Private Sub CbxFront2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront2.KeyPress
        'Preventing entering text
        e.Handled = True
    End Sub
    Private Sub CbxFront3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront3.KeyPress
        'Preventing entering text
        e.Handled = True
    End Sub
    Private Sub CbxFront4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront4.KeyPress
        'Preventing entering text
        e.Handled = True
    End Sub
    Private Sub CbxDataFrontPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        CbxDataFrontPivotFormat.KeyPress

        'Preventing entering text
        e.Handled = True
    End Sub
    Private Sub CbxDataFrontColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        CbxDataFrontColumnName.KeyPress

        'Preventing entering text
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        'Preventing entering text
        e.Handled = True
    End Sub
#End Region

    ''' <summary>
    ''' Handles data check for multiple cells in worksheet
    ''' </summary>
    ''' <param name="textbox">Textbox to handle</param>
    ''' <param name="combobox">Combobox to handle and check text</param>
    ''' <returns>Boolean value if the check is successful</returns>
    Private Function DataCheck(textbox As String, combobox As String) As Boolean
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim xlRange As Excel.Range = Nothing
        ' All objects start as Nothing so every release path, early return or Finally, can release
        ' them whether or not they were assigned.
        Dim xlRangeSecond As Excel.Range = Nothing
        Dim myWorkSheet As Excel.WorksheetFunction = xlApp.WorksheetFunction
        Dim xlAreas As Excel.Areas = Nothing
        Dim xlColumn As Excel.Range = Nothing
        Dim xlRow As Excel.Range = Nothing
        Dim check As Boolean = True

        Try
            'Handling of empty text box
            If textbox = "" And combobox = "DEST" Then
                'Messagebox to show error for empty combobox
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                'Release all handled objects
                VELBENO_COM.Release(xlRangeSecond)
                VELBENO_COM.Release(xlRow)
                VELBENO_COM.Release(xlColumn)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(myWorkSheet)

                ' Every rejection that shows a message sets Chk and returns False; only the
                ' exception path returns False without setting it.
                Chk = True
                Return False
            End If
            'Handling of empty text box
            If textbox = "" And combobox <> "X" Then
                'Messagebox to show error for empty combobox
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                'Release all handled objects
                VELBENO_COM.Release(xlRangeSecond)
                VELBENO_COM.Release(xlRow)
                VELBENO_COM.Release(xlColumn)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(myWorkSheet)

                Chk = True
                Return False
            End If
            'Continue check if range is added into textbox 
            If textbox <> "" Then
                ' Text that cannot be parsed as an address throws here, which goes to the Catch
                ' and returns False without a message and without setting Chk.
                xlRange = xlApp.Range(textbox)

                'Range check and validation
                If TypeName(xlRange) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Release all handled objects
                    VELBENO_COM.Release(xlRangeSecond)
                    VELBENO_COM.Release(xlRow)
                    VELBENO_COM.Release(xlColumn)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(myWorkSheet)

                    Chk = True
                    Return False
                End If
            End If

            'Handling of empty text box and value in axis destination and series check 
            If combobox <> "DEST" And combobox <> "X" Then
                xlRangeSecond = xlRange.Cells
                ' This scan runs before the multi-area and row/column checks, so a range holding
                ' text reports the text message even if its shape is also invalid.
                For iCtr As Integer = 1 To xlRangeSecond.Count Step 1
                    ' A single index on a Range counts cells across the range, so this visits
                    ' every cell of a one-row or one-column selection in order.
                    Dim rg As Excel.Range = xlRange(iCtr, Type.Missing)

                    'Checking value type of range value
                    If myWorkSheet.IsText(rg.Value(Type.Missing)) Then
                        'Messagebox to show series range type error
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        'Release all handled objects
                        VELBENO_COM.Release(rg)
                        VELBENO_COM.Release(xlRangeSecond)
                        VELBENO_COM.Release(xlRow)
                        VELBENO_COM.Release(xlColumn)
                        VELBENO_COM.Release(xlAreas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(myWorkSheet)

                        Chk = True
                        Return False
                    End If
                    VELBENO_COM.Release(rg)
                Next
            End If

            'Handling of empty textbox for front series and axis selection ad multirange validation in sheet
            If textbox <> "" Then
                xlAreas = xlRange.Areas
                'Checking for multirange selection in worksheet
                If xlAreas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Release all handled objects
                    VELBENO_COM.Release(xlRangeSecond)
                    VELBENO_COM.Release(xlRow)
                    VELBENO_COM.Release(xlColumn)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(myWorkSheet)

                    Chk = True
                    Return False
                End If
            End If

            'Handling of empty text box 
            If textbox <> "" Then

                'Handle if destination box is selected to handle range check
                If combobox = "DEST" Then
                    'Handling of selected columns and rows
                    xlColumn = xlRange.Columns
                    xlRow = xlRange.Rows

                    'Validation of  columns and rows count for destination range
                    If xlColumn.Count > 1 Or xlRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        'Release all handled objects
                        VELBENO_COM.Release(xlRangeSecond)
                        VELBENO_COM.Release(xlRow)
                        VELBENO_COM.Release(xlColumn)
                        VELBENO_COM.Release(xlAreas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(myWorkSheet)

                        Chk = True
                        Return False
                    End If
                Else
                    xlColumn = xlRange.Columns
                    xlRow = xlRange.Rows
                    'Handling of selected columns and rows
                    If xlColumn.Count > 1 And xlRow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        'Release all handled objects
                        VELBENO_COM.Release(xlRangeSecond)
                        VELBENO_COM.Release(xlRow)
                        VELBENO_COM.Release(xlColumn)
                        VELBENO_COM.Release(xlAreas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(myWorkSheet)

                        Chk = True
                        Return False
                    End If
                End If
            End If

            'Handling of empty cb select value
            If combobox <> "DEST" Then
                ' A missing style is reported only after the range checks pass; "X" is never empty
                ' here, so only a series without a selected style fails.
                If combobox = "" Then
                    'Messagebox to show error for empty combobox
                    MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Release all handled objects
                    VELBENO_COM.Release(xlRangeSecond)
                    VELBENO_COM.Release(xlRow)
                    VELBENO_COM.Release(xlColumn)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(myWorkSheet)

                    Chk = True
                    Return False
                End If
            End If

        Catch ex As Exception
            Log.Error(ex, "Error during creation of column chart - after create button")
            ' check stays True when every test passes; it turns False here only when an exception
            ' was thrown.
            check = False
        Finally
            'Release all handled objects
            VELBENO_COM.Release(xlRangeSecond)
            VELBENO_COM.Release(xlRow)
            VELBENO_COM.Release(xlColumn)
            VELBENO_COM.Release(xlAreas)
            VELBENO_COM.Release(xlRange)
            VELBENO_COM.Release(myWorkSheet)

        End Try

        'Return correct range check
        Return check

    End Function

    ''' <summary>
    ''' Handles text box for pivot table to check name and date value 
    ''' </summary>
    Private Function PivotCheck() As Boolean
        Dim check As Boolean = True

        Try
            'Radio button check to validate name and source text box
            If RadioPivot.Checked = False Then
                ' False is returned both when the pivot option is off and when a field is empty;
                ' only the empty-field paths set Chk, which tells the two apart.
                check = False
            End If

            If RadioPivot.Checked = True Then

                'Empty name box value check
                If CbxDataPivotName.Text = "" Then
                    'Messagebox to show error for empty pivot table tested value 
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    check = False

                    Chk = True
                    Return check
                End If

                'Empty source box value check
                If CbxDataFrontColumnName.Text = "" Then
                    'Messagebox to show error for empty pivot table source 
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    check = False

                    Chk = True
                    Return check
                End If

                'Empty name format check
                If CbxDataFrontPivotFormat.Text = "" Then
                    'Messagebox to show error for empty pivot table format date
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    check = False

                    Chk = True
                    Return check
                End If

            End If

        Catch ex As Exception
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        ' If an exception is logged, check keeps the value it had, so a selected pivot option with
        ' no failed field still returns True.
        Return check
    End Function
End Class
