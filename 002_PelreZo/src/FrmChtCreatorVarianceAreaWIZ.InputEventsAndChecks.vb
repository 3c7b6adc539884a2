' Drives the wizard's input panes and checks them before a variance area chart is built. Row
' checkboxes unlock or lock their text box, combo box and buttons, and clear them when locked.
' Marker checkboxes do the same for their marker format combo. KeyPress handlers stop typing in
' the listed combo boxes, so those values come only from their lists. DataCheck, PivotCheck and
' MarkerCheck each return False on bad input after showing a message box, and all three set the
' shared Chk flag to True on every rejection path they detect.
#Region "Imports"
Imports Microsoft.Office.Interop
#End Region

Partial Public Class FrmChtCreatorVarianceAreaWIZ
    Inherits System.Windows.Forms.Form

#Region "Logger using NLog"

    ''' <summary>
    ''' One shared NLog logger for the whole form class; the handlers and checks below report caught
    ''' exceptions through it instead of rethrowing.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#End Region

#Region "Declarations and Variables"
    ''' <summary>
    ''' Shared rejection flag; every validation path below that shows a message sets it to True and
    ''' never resets it, so reading and clearing it is left to the caller. Locals named Chk in
    ''' PivotCheck and MarkerCheck shadow it, which is why those functions qualify it with the class
    ''' name.
    ''' </summary>
    Private Shared Chk As Boolean
#End Region

#Region "Controls"
#End Region

#Region "Event Handlers for Front Back Forms"
    ''' <summary>
    ''' When checked, unlocks back row 2's text box, combo box, add and cancel buttons, and its
    ''' marker checkbox. The marker format combo stays disabled until the marker checkbox itself is
    ''' checked. When unchecked, it disables those controls and empties their values, so a hidden
    ''' row keeps no stale input.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack2.CheckedChanged
        Try
            If CheckBack2.Checked = True Then
                TxtBack2.Enabled = True
                CbxBack2.Enabled = True
                BtnBackAdd2.Enabled = True
                BtnBackCancel2.Enabled = True
                CheckMarkersBack2.Enabled = True
            Else
                TxtBack2.Enabled = False
                ' Text is cleared as well as disabled, because a disabled box would still expose
                ' its old reference to any code that reads it.
                TxtBack2.Text = ""
                CbxBack2.Enabled = False
                CbxBack2.ResetText()
                BtnBackAdd2.Enabled = False
                BtnBackCancel2.Enabled = False
                ' Unchecking the marker checkbox before disabling it raises
                ' CheckMarkersBack2_CheckedChanged if it was checked. That handler disables and
                ' clears the format combo, and the three lines after this one leave the combo in
                ' the same state either way.
                CheckMarkersBack2.Checked = False
                CheckMarkersBack2.Enabled = False
                ' SelectedIndex -1 drops the list selection, and Text is then set to empty so no
                ' typed or leftover text stays visible.
                CbxFormatMarkersBack2.SelectedIndex = -1
                CbxFormatMarkersBack2.Text = ""
                CbxFormatMarkersBack2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same enable and clear pattern as back row 2, applied to back row 3's controls and its marker
    ''' checkbox and format combo.
    ''' </summary>
    Private Sub CheckBack3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack3.CheckedChanged
        Try
            If CheckBack3.Checked = True Then
                TxtBack3.Enabled = True
                CbxBack3.Enabled = True
                BtnBackAdd3.Enabled = True
                BtnBackCancel3.Enabled = True
                CheckMarkersBack3.Enabled = True
            Else
                TxtBack3.Enabled = False
                TxtBack3.Text = ""
                CbxBack3.Enabled = False
                CbxBack3.ResetText()
                BtnBackAdd3.Enabled = False
                BtnBackCancel3.Enabled = False
                CheckMarkersBack3.Checked = False
                CheckMarkersBack3.Enabled = False
                CbxFormatMarkersBack3.SelectedIndex = -1
                CbxFormatMarkersBack3.Text = ""
                CbxFormatMarkersBack3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack3_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same enable and clear pattern as back row 2, applied to back row 4's controls and its marker
    ''' checkbox and format combo.
    ''' </summary>
    Private Sub CheckBack4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBack4.CheckedChanged
        Try
            If CheckBack4.Checked = True Then
                TxtBack4.Enabled = True
                CbxBack4.Enabled = True
                BtnBackAdd4.Enabled = True
                BtnBackCancel4.Enabled = True
                CheckMarkersBack4.Enabled = True
            Else
                TxtBack4.Enabled = False
                TxtBack4.Text = ""
                CbxBack4.Enabled = False
                CbxBack4.ResetText()
                BtnBackAdd4.Enabled = False
                BtnBackCancel4.Enabled = False
                CheckMarkersBack4.Checked = False
                CheckMarkersBack4.Enabled = False
                CbxFormatMarkersBack4.SelectedIndex = -1
                CbxFormatMarkersBack4.Text = ""
                CbxFormatMarkersBack4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the first axis reference box and its add and cancel buttons. Unchecking empties the
    ''' reference text, so a later read of TxtXaxis1 gets an empty string rather than an old
    ''' address.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            If CheckAxis1.Checked = True Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                TxtXaxis1.Enabled = False
                ' Clearing here means an unchecked axis row always hands an empty string to
                ' anything that reads it.
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle and clear as axis row 1, for axis row 2.
    ''' </summary>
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

    ''' <summary>
    ''' Same toggle and clear as axis row 1, for axis row 3.
    ''' </summary>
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

    ''' <summary>
    ''' Same toggle and clear as axis row 1, for axis row 4.
    ''' </summary>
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
    ''' Enables the front row 1 marker format combo only while markers are wanted. Unchecking clears
    ''' both selection and text, so MarkerCheck on this combo's text then sees an empty string.
    ''' Unlike the row handlers, there is no Try block here.
    ''' </summary>
    Private Sub CheckMarkersFront1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersFront1.CheckedChanged
        If CheckMarkersFront1.Checked = True Then
            CbxFormatMarkersFront1.Enabled = True
        Else
            CbxFormatMarkersFront1.Enabled = False
            ' Both SelectedIndex and Text are reset; -1 removes the list selection and the empty
            ' Text covers any text left in the edit portion.
            CbxFormatMarkersFront1.SelectedIndex = -1
            CbxFormatMarkersFront1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle as front row 1, for front row 2.
    ''' </summary>
    Private Sub CheckMarkersFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersFront2.CheckedChanged
        If CheckMarkersFront2.Checked = True Then
            CbxFormatMarkersFront2.Enabled = True
        Else
            CbxFormatMarkersFront2.Enabled = False
            CbxFormatMarkersFront2.SelectedIndex = -1
            CbxFormatMarkersFront2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle as front row 1, for front row 3.
    ''' </summary>
    Private Sub CheckMarkersFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersFront3.CheckedChanged
        If CheckMarkersFront3.Checked = True Then
            CbxFormatMarkersFront3.Enabled = True
        Else
            CbxFormatMarkersFront3.Enabled = False
            CbxFormatMarkersFront3.SelectedIndex = -1
            CbxFormatMarkersFront3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle as front row 1, for front row 4.
    ''' </summary>
    Private Sub CheckMarkersFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersFront4.CheckedChanged
        If CheckMarkersFront4.Checked = True Then
            CbxFormatMarkersFront4.Enabled = True
        Else
            CbxFormatMarkersFront4.Enabled = False
            CbxFormatMarkersFront4.SelectedIndex = -1
            CbxFormatMarkersFront4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle as the front rows, for back row 1's combo.
    ''' </summary>
    Private Sub CheckMarkersBack1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersBack1.CheckedChanged
        If CheckMarkersBack1.Checked = True Then
            CbxFormatMarkersBack1.Enabled = True
        Else
            CbxFormatMarkersBack1.Enabled = False
            CbxFormatMarkersBack1.SelectedIndex = -1
            CbxFormatMarkersBack1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Also runs as a side effect when CheckBack2_CheckedChanged unchecks this box, so the format
    ''' combo is cleared by both paths.
    ''' </summary>
    Private Sub CheckMarkersBack2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersBack2.CheckedChanged
        If CheckMarkersBack2.Checked = True Then
            CbxFormatMarkersBack2.Enabled = True
        Else
            CbxFormatMarkersBack2.Enabled = False
            CbxFormatMarkersBack2.SelectedIndex = -1
            CbxFormatMarkersBack2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle, for back row 3. It is also triggered when CheckBack3 unchecks
    ''' this box.
    ''' </summary>
    Private Sub CheckMarkersBack3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersBack3.CheckedChanged
        If CheckMarkersBack3.Checked = True Then
            CbxFormatMarkersBack3.Enabled = True
        Else
            CbxFormatMarkersBack3.Enabled = False
            CbxFormatMarkersBack3.SelectedIndex = -1
            CbxFormatMarkersBack3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same marker format toggle, for back row 4. It is also triggered when CheckBack4 unchecks
    ''' this box.
    ''' </summary>
    Private Sub CheckMarkersBack4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarkersBack4.CheckedChanged
        If CheckMarkersBack4.Checked = True Then
            CbxFormatMarkersBack4.Enabled = True
        Else
            CbxFormatMarkersBack4.Enabled = False
            CbxFormatMarkersBack4.SelectedIndex = -1
            CbxFormatMarkersBack4.Text = ""
        End If
    End Sub

#End Region

#Region "Event Handlers for UI_ComboBoxes"

    ''' <summary>
    ''' Marking every KeyPress as handled discards typed characters, so the combo's text changes
    ''' only by picking from its list. Navigation keys such as the arrows do not raise KeyPress, so
    ''' keyboard selection still works.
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
    ''' The pivot format, column name and pivot name combos block typing in the same way.
    ''' PivotCheck's empty-text tests therefore only fail when nothing was selected.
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

    ''' <summary>
    ''' Marker format combos also reject typed text, so MarkerCheck sees either a list entry or the
    ''' empty string left by the marker handlers.
    ''' </summary>
    Private Sub CbxFormatMarkersFront1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersFront1.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersFront2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersFront2.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersFront3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersFront3.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersFront4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersFront4.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersBack1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersBack1.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersBack2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersBack2.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersBack3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersBack3.KeyPress
        e.Handled = True

    End Sub

    Private Sub CbxFormatMarkersBack4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkersBack4.KeyPress
        e.Handled = True

    End Sub

#End Region

#Region "Regular Functions CheckData"
    ''' <summary>
    ''' Validates one range address typed by the user (textbox) against the rule set picked by the
    ''' combobox string. "DEST" requires a non-empty, single-cell reference. "X" allows an empty
    ''' address. Any other value requires a non-empty, single-area, one-dimensional range with no
    ''' text cells and a non-empty combobox value. Each rejection shows a message, sets the shared
    ''' Chk to True and returns False. An exception, such as Excel failing to resolve the address,
    ''' is logged and also returns False, but leaves the shared Chk untouched.
    ''' </summary>
    Private Function DataCheck(ByVal textbox As String, ByVal combobox As String) As Boolean

        ' The Excel application comes from the add-in's current instance; the address is resolved
        ' against it, so references are read relative to whatever workbook and sheet Excel has
        ' active.
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim target As Excel.Range = Nothing
        Dim cell As Excel.Range = Nothing
        Dim wksFunctions As Excel.WorksheetFunction = xlApp.WorksheetFunction
        Dim checkAreas As Excel.Areas = Nothing
        Dim checkColumns As Excel.Range = Nothing
        Dim checkRows As Excel.Range = Nothing
        Dim Chk1 As Boolean

        ' Chk1 stays True unless an exception occurs; every validation failure returns False
        ' directly from inside the Try instead.
        Chk1 = True

        Try

            ' For "DEST" an empty address fails with its own message, before the general empty
            ' check below is reached.
            If textbox = "" And combobox = "DEST" Then
                MsgBox(VELBENO_Language.MsgTextDEST, vbInformation, VELBENO_Language.MsgBoxTITLE)

                'Free objects
                PelreZo.VELBENO_COM.Release(cell)
                PelreZo.VELBENO_COM.Release(checkRows)
                PelreZo.VELBENO_COM.Release(checkColumns)
                PelreZo.VELBENO_COM.Release(checkAreas)
                PelreZo.VELBENO_COM.Release(target)
                PelreZo.VELBENO_COM.Release(wksFunctions)
                Chk = True
                Return False

            ElseIf textbox = "" And combobox <> "X" Then
                    ' Any other non-"X" value also needs an address. With "X", an empty address
                    ' skips every range check below and reaches only the final combobox test,
                    ' which "X" passes.
                    MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Free objects
                    PelreZo.VELBENO_COM.Release(cell)
                    PelreZo.VELBENO_COM.Release(checkRows)
                    PelreZo.VELBENO_COM.Release(checkColumns)
                    PelreZo.VELBENO_COM.Release(checkAreas)
                    PelreZo.VELBENO_COM.Release(target)
                    PelreZo.VELBENO_COM.Release(wksFunctions)
                    Chk = True
                    Return False
            End If

            'Datacheck for not possible referencecode
            If textbox <> "" Then
                ' Range on the application resolves the text as an Excel reference. An unparsable
                ' address throws here and goes to the Catch, not to the message below.
                target = xlApp.Range(textbox)

                'Type definition
                If TypeName(target) <> "Range" Then
                    ' The type-name test rejects a resolved object that is not a Range, with the
                    ' range-check message.
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Free objects
                    PelreZo.VELBENO_COM.Release(cell)
                    PelreZo.VELBENO_COM.Release(checkRows)
                    PelreZo.VELBENO_COM.Release(checkColumns)
                    PelreZo.VELBENO_COM.Release(checkAreas)
                    PelreZo.VELBENO_COM.Release(target)
                    PelreZo.VELBENO_COM.Release(wksFunctions)
                    Chk = True
                    Return False
                End If
            End If

            'Datacheck for text input
            If combobox <> "DEST" And combobox <> "X" Then
                ' Reaching this block means target is set: an empty address only gets past the
                ' first checks with "X", and "X" skips this block. "DEST" ranges are not scanned
                ' for text.
                cell = target.Cells

                ' Each cell wrapper from the enumeration is a separate COM object, so it is
                ' released both on the early return and at the end of each pass.
                For Each cel As Excel.Range In cell
                    ' WorksheetFunction.IsText is True only for text values, so blank and numeric
                    ' cells pass; one text cell anywhere in the range rejects the whole input.
                    If wksFunctions.IsText(cel.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, vbInformation, VELBENO_Language.MsgBoxTITLE)

                        'Free objects
                        PelreZo.VELBENO_COM.Release(cel)
                        PelreZo.VELBENO_COM.Release(cell)
                        PelreZo.VELBENO_COM.Release(checkRows)
                        PelreZo.VELBENO_COM.Release(checkColumns)
                        PelreZo.VELBENO_COM.Release(checkAreas)
                        PelreZo.VELBENO_COM.Release(target)
                        PelreZo.VELBENO_COM.Release(wksFunctions)
                        Chk = True
                        Return False
                    End If

                    PelreZo.VELBENO_COM.Release(cel)
                Next
            End If

            'Datacheck for multiple ranges - textbox
            If textbox <> "" Then
                ' Areas counts comma-separated blocks; for example "A1:A3,C1:C3" has 2 areas and
                ' is rejected, while "A1:C3" has 1.
                checkAreas = target.Areas

                If checkAreas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    'Free objects
                    PelreZo.VELBENO_COM.Release(cell)
                    PelreZo.VELBENO_COM.Release(checkRows)
                    PelreZo.VELBENO_COM.Release(checkColumns)
                    PelreZo.VELBENO_COM.Release(checkAreas)
                    PelreZo.VELBENO_COM.Release(target)
                    PelreZo.VELBENO_COM.Release(wksFunctions)
                    Chk = True
                    Return False
                End If
            End If

            'Datacheck for multiple rows and columns
            If textbox <> "" Then
                ' With one area confirmed, Rows and Columns describe a single rectangle. "DEST"
                ' must be exactly one cell: "B2" gives 1 column and 1 row and passes, while
                ' "B2:C2" gives 2 columns and is rejected.
                If combobox = "DEST" Then
                    checkColumns = target.Columns
                    checkRows = target.Rows

                    If (checkColumns.Count <= 1 And checkRows.Count <= 1) Then
                    Else
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        'Free objects
                        PelreZo.VELBENO_COM.Release(cell)
                        PelreZo.VELBENO_COM.Release(checkRows)
                        PelreZo.VELBENO_COM.Release(checkColumns)
                        PelreZo.VELBENO_COM.Release(checkAreas)
                        PelreZo.VELBENO_COM.Release(target)
                        PelreZo.VELBENO_COM.Release(wksFunctions)
                        Chk = True
                        Return False
                    End If
                Else
                    ' Other modes accept a single row or a single column of any length and reject
                    ' only a block. "A1:A5" gives 1 column and 5 rows and passes; "A1:C5" gives 3
                    ' and 5 and is rejected.
                    checkColumns = target.Columns
                    checkRows = target.Rows

                    If checkColumns.Count > 1 And checkRows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                        'Free objects
                        PelreZo.VELBENO_COM.Release(cell)
                        PelreZo.VELBENO_COM.Release(checkRows)
                        PelreZo.VELBENO_COM.Release(checkColumns)
                        PelreZo.VELBENO_COM.Release(checkAreas)
                        PelreZo.VELBENO_COM.Release(target)
                        PelreZo.VELBENO_COM.Release(wksFunctions)
                        Chk = True
                        Return False
                    End If
                End If
            End If

            ' The combobox value is tested last, so an invalid address reports its range message
            ' before a missing format does. An empty value here also went through the text scan
            ' above, because "" is neither "DEST" nor "X".
            If combobox <> "DEST" AndAlso combobox = "" Then
                MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                'Free objects
                PelreZo.VELBENO_COM.Release(cell)
                PelreZo.VELBENO_COM.Release(checkRows)
                PelreZo.VELBENO_COM.Release(checkColumns)
                PelreZo.VELBENO_COM.Release(checkAreas)
                PelreZo.VELBENO_COM.Release(target)
                PelreZo.VELBENO_COM.Release(wksFunctions)
                Chk = True
                Return False
            End If

        Catch ex As Exception
            ' Exceptions end in False without a message box, so the user sees nothing on this
            ' path.
            Log.Error(ex, "Error during creation of column chart - after create button")
            Chk1 = False
        Finally
            ' Free objects
            PelreZo.VELBENO_COM.Release(cell)
            PelreZo.VELBENO_COM.Release(checkRows)
            PelreZo.VELBENO_COM.Release(checkColumns)
            PelreZo.VELBENO_COM.Release(checkAreas)
            PelreZo.VELBENO_COM.Release(target)
            PelreZo.VELBENO_COM.Release(wksFunctions)
        End Try

        ' True only when every applicable check passed without an exception.
        Return Chk1

    End Function

    ''' <summary>
    ''' Returns True only when the pivot option is selected and all five pivot combos have a value.
    ''' An unselected pivot option also yields False, but without a message and without touching the
    ''' shared flag, so False alone does not mean the input was rejected.
    ''' </summary>
    Private Function PivotCheck() As Boolean
        Dim Chk As Boolean
        Chk = True

        Try
            'Check for pivot used or not
            If RadioPivot.Checked = False Then
                ' A non-pivot form returns False here; the later pivot block is skipped because
                ' RadioPivot is still unchecked.
                Chk = False
            End If

            'Check mandatory items on form before chart creation - pivot frame
            If RadioPivot.Checked = True Then
                ' The fields are checked in a fixed order (pivot name, front column, front format,
                ' back column, back format), and only the first empty one is reported.
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = False
                    ' Qualified with the class name because the local Chk shadows the shared flag;
                    ' this marks the rejection for the caller.
                    FrmChtCreatorVarianceAreaWIZ.Chk = True
                    Return Chk
                End If
                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = False
                    FrmChtCreatorVarianceAreaWIZ.Chk = True
                    Return Chk
                End If
                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = False
                    FrmChtCreatorVarianceAreaWIZ.Chk = True
                    Return Chk
                End If
                If CbxDataBackColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = False
                    FrmChtCreatorVarianceAreaWIZ.Chk = True
                    Return Chk
                End If
                If CbxDataBackPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = False
                    FrmChtCreatorVarianceAreaWIZ.Chk = True
                    Return Chk
                End If
            End If

        Catch ex As Exception
            ' An exception is logged but Chk keeps its last value. On the pivot path that value is
            ' still True, so an error while checking counts as a pass.
            Log.Error(ex, "Error in PivotCheck function")
        End Try

        ' Reached after all five pivot fields were non-empty (True) or for a non-pivot form
        ' (False).
        Return Chk
    End Function

    ''' <summary>
    ''' Rejects an empty marker format string with the same message used for an empty pivot format.
    ''' The argument is expected to be a marker format combo's text, which the marker handlers reset
    ''' to empty when markers are switched off.
    ''' </summary>
    Private Function MarkerCheck(ByVal combobox As String) As Boolean
        Dim Chk As Boolean
        Chk = True

        Try
            ' Only the empty string fails; because typing into the marker combos is blocked, any
            ' non-empty value came from the list.
            If combobox = "" Then
                MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Chk = False
                FrmChtCreatorVarianceAreaWIZ.Chk = True
                Return Chk
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in MarkerCheck function")
        End Try

        Return Chk
    End Function

#End Region

End Class
