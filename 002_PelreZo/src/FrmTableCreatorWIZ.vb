' Drives a Windows Forms wizard inside an Excel add-in for laying out a table. The user picks a
' destination through Excel's own range InputBox, and option checkboxes resize and move panels to
' show their sub-options. Changing the scenario column counts adds entries to the variance
' checklist. The form hides itself while Excel collects a range and is shown again afterwards.
' Panel heights act as shared state: the variance handlers set them to 90 or 25, and
' VariancePanelsMove reads those exact values to place the gap options. Each event handler catches
' its own exceptions and logs them.
Imports System.Runtime.InteropServices
Imports PelreZo.CorrectDateFormat
Imports Microsoft.Office.Interop
Imports NLog
Imports PelreZo.TableCreatorSub
Imports Application = Microsoft.Office.Interop.Excel.Application

Partial Public Class FrmTableCreatorWIZ
    Inherits System.Windows.Forms.Form

    'Getting DPI for scaling
    Private DPI As Single
    ''' <summary>
    ''' Win32 call that ClickEvents uses to bring the Excel window holding the active workbook to
    ''' the front before the range InputBox opens.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

    ''' <summary>
    ''' Nudges a checkbox by an amount derived from DPI: with DPI 1.25, scaling is (1 - 1.25) * 10 =
    ''' -2.5, so Left grows by 2.5 and Top by 1.25 before CInt rounds them. CInt rounds half to
    ''' even, so Left 10 becomes 12 and Top 10 becomes 11. A DPI of 1 leaves the box where it is.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim scaling As Double = (1 - DPI) * 10

        check.Left = CInt(check.Left - scaling)
        check.Top = CInt(check.Top - (scaling / 2))
    End Sub

    ''' <summary>
    ''' Shared NLog logger named after this class; the Catch blocks of the event handlers write here
    ''' so errors don't reach the user.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Prepares the destination cell by highlighting the current sheet in the workspace
    ''' </summary>
    ''' <param name="textbox"> The textbox to which the result will be outputted</param>
    ''' <param name="destination">
    ''' True = checks for one cell, false = accepts ranges too
    ''' </param>
    Private Function ClickEvents(textbox As TextBox, ByVal destination As Boolean) As Boolean

        ' Returns True only when Excel returned a range that was then rejected with a message,
        ' either for having several areas or for the wrong shape. Success, cancellation and
        ' exceptions all return False. The Finally block runs on every path, including the early
        ' Return True exits, so the released COM objects, the form's visibility and the focus on
        ' BtnCreate are always restored.
        Dim xlApp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Dim xlRangeInput As Excel.Range = Nothing
        Dim xlareas As Excel.Areas = Nothing
        Dim xlColumns As Excel.Range = Nothing
        Dim xlRows As Excel.Range = Nothing

        Try
            xlBook = xlApp.ActiveWorkbook
            Dim bookname As String = xlBook.Name
            'SetForegroundWindow - automaticaly brings focus
            Dim excelProcesses As Process() = Process.GetProcessesByName("excel")
            For Each p As Process In excelProcesses

                ' Keeps the text after the last "/" in the workbook name. When there is no "/",
                ' LastIndexOf gives -1, so Substring(0) keeps the whole name, e.g. "Book1.xlsx".
                ' Every Excel process whose main window title contains that text is brought
                ' forward.
                If p.MainWindowTitle.Contains(bookname.Substring(bookname.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If

            Next

            ' The form is hidden so the user can click cells in the sheet while the InputBox is
            ' open; Finally makes it visible again.
            Visible = False 'hides the UserForm
            If destination Then
                ' Type 8 makes Excel return a Range, and the textbox's current text is offered as
                ' the default. When the user cancels, Excel returns False instead of a Range, the
                ' assignment throws, and the empty Catch leaves the textbox unchanged.
                xlRangeInput =
                    xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE,
                                   textbox.Text, , , , , 8)
            Else
                xlRangeInput =
                           xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE,
                                                 textbox.Text, , , , , 8)
            End If

            xlSheet = xlRangeInput.Worksheet
            xlareas = xlRangeInput.Areas

            ' A multi-area selection such as "A1:A3,C1" has two areas and is always refused,
            ' whichever mode is used.
            If xlareas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(xlareas)
                VELBENO_COM.Release(xlRangeInput)
                VELBENO_COM.Release(xlSheet)
                VELBENO_COM.Release(xlBook)
                Return True
            End If
            xlColumns = xlRangeInput.Columns
            xlRows = xlRangeInput.Rows

            If destination Then
                ' Destination mode accepts only one cell: A1 passes, while A1:B1 fails because it
                ' has 2 columns.
                If xlColumns.Count > 1 Or xlRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRows)
                    VELBENO_COM.Release(xlColumns)
                    VELBENO_COM.Release(xlareas)
                    VELBENO_COM.Release(xlRangeInput)
                    VELBENO_COM.Release(xlSheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If
            Else
                ' Source mode refuses a range only when it has more than one column and more than
                ' one row. A1:A10 and A1:D1 are accepted; A1:B2 is refused.
                If xlColumns.Count > 1 And xlRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRows)
                    VELBENO_COM.Release(xlColumns)
                    VELBENO_COM.Release(xlareas)
                    VELBENO_COM.Release(xlRangeInput)
                    VELBENO_COM.Release(xlSheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If
            End If

            ' Builds a quoted sheet-qualified absolute reference, doubling any apostrophe in the
            ' sheet name. For example, sheet Bob's Data with cell B2 becomes 'Bob''s Data'!$B$2.
            textbox.Text = ("'" & xlSheet.Name.Replace("'", "''") & "'" & "!" & xlRangeInput.Address(, , Excel.XlReferenceStyle.xlA1))

        Catch ex As Exception

        Finally
            VELBENO_COM.Release(xlRows)
            VELBENO_COM.Release(xlColumns)
            VELBENO_COM.Release(xlareas)
            VELBENO_COM.Release(xlRangeInput)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlBook)
            Me.Visible = True 'shows Form again
            BtnCreate.Focus()
        End Try
        Return False
    End Function

    'Click on add-button (destination)
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ' The Boolean result is not used here because ClickEvents has already shown a message
            ' for any rejected selection.
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    'Cancel textbox (destination)
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    Private Sub CheckCategoryLabels_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckCategoryLabels.CheckedChanged
        Try
            ' Expanding this panel from height 30 to 110 pushes PanelSecondDataset down by the
            ' same 80 pixels, from y 50 to y 130. Checking the box also preselects left-side
            ' labels and the column gap; unchecking clears both.
            If CheckCategoryLabels.Checked Then
                PanelCategoryLabels.Size = New Size(300, 110)
                RadioCategoryLabelsLeft.Checked = True
                CheckCategoryColGap.Checked = True
                PanelSecondDataset.Location = New Point(394, 130)
            Else
                PanelCategoryLabels.Size = New Size(300, 30)
                RadioCategoryLabelsLeft.Checked = False
                CheckCategoryColGap.Checked = False
                PanelSecondDataset.Location = New Point(394, 50)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckCategoryLabels_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckSecondDataSet_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckSecondDataSet.CheckedChanged
        Try
            ' The panel grows from 30 to 60 to show the gap option, which is checked by default
            ' and cleared again when the box is unchecked.
            If CheckSecondDataSet.Checked Then
                PanelSecondDataset.Size = New Size(300, 60)
                CheckSecondDataSetGap.Checked = True
            Else
                PanelSecondDataset.Size = New Size(300, 30)
                CheckSecondDataSetGap.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSecondDataSet_CheckedChanged event")
        End Try
    End Sub


    Private Sub CheckAddVarianceAbsolute_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckAddVarianceAbsolute.CheckedChanged
        Try
            If CheckAddVarianceAbsolute.Checked Then
                ' PanelREL sits directly below PanelABS, so it moves by the 65-pixel height
                ' change, from y 42 to y 107.
                PanelABS.Size = New Size(240, 90)
                PanelREL.Location = New Point(9, 107)

            Else
                PanelABS.Size = New Size(240, 25)
                PanelREL.Location = New Point(9, 42)
            End If
            ' The radio is reset on both check and uncheck. VariancePanelsMove must run after the
            ' new height is set because it decides the layout from these heights.
            RadioVarianceAbsoluteNumerical.Checked = True
            VariancePanelsMove()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAddVarianceAbsolute_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAddVarianceRelative_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckAddVarianceRelative.CheckedChanged
        Try
            If CheckAddVarianceRelative.Checked Then
                PanelREL.Size = New Size(240, 90)
            Else
                PanelREL.Size = New Size(240, 25)
            End If
            ' Same reset as the absolute handler; the layout is again recomputed from the panel
            ' heights that were just set.
            RadioVarianceRelativeNumerical.Checked = True
            VariancePanelsMove()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAddVarianceRelative_CheckedChanged event")
        End Try
    End Sub

    Private Sub VariancePanelsMove()

        Try
            ' The four branches cover every mix of the heights 90 and 25. PanelVarGaps sits at y
            ' 204 when both panels are open, 139 when one is open and 74 when neither is, a
            ' 65-pixel step per open panel. Any other height matches no branch and leaves the
            ' layout as it was.
            If PanelABS.Height = 90 And PanelREL.Height = 90 Then
                PanelVarGaps.Location = New Point(9, 204)
                PanelVarList.Visible = True

                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = True
                CheckVarianceGapOuter.Enabled = True
            ElseIf PanelABS.Height = 90 And PanelREL.Height = 25 Then
                PanelVarGaps.Location = New Point(9, 139)
                PanelVarList.Visible = True

                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = True

                CheckVarianceGapInner.Checked = False
            ElseIf PanelABS.Height = 25 And PanelREL.Height = 90 Then
                PanelVarGaps.Location = New Point(9, 139)
                PanelVarList.Visible = True

                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = True

                CheckVarianceGapInner.Checked = False

            ElseIf PanelABS.Height = 25 And PanelREL.Height = 25 Then
                ' With no variance chosen, the variance list is hidden and all three gap options
                ' are disabled and cleared, so no stale selection remains.
                PanelVarGaps.Location = New Point(9, 74)
                PanelVarList.Visible = False
                'buttons disabled
                CheckVarianceGapData.Enabled = False
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = False

                CheckVarianceGapData.Checked = False
                CheckVarianceGapInner.Checked = False
                CheckVarianceGapOuter.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in VariancePanelsMove procedure")
        End Try

    End Sub

    Private Sub LBoxScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles LBoxScenarios.DrawItem
        Try
            ' Index is -1 when the list is empty or nothing is being drawn; there is no item to
            ' render then.
            If e.Index < 0 Then
                Exit Sub
            End If
            e.DrawBackground()
            e.DrawFocusRectangle()
            ' Get the brush to use for drawing the text.
            Dim textBrush As New SolidBrush(e.ForeColor)

            ' Draw the item's text.
            Dim itemFont As New Font(LBoxScenarios.Font.FontFamily, 11)
            e.Graphics.DrawString(LBoxScenarios.Items(e.Index).ToString(),
                        itemFont,
                        textBrush, e.Bounds)

            ' Release the brush.
            textBrush.Dispose()
            ' The brush and font are created on every draw call, so both are disposed here.
            itemFont.Dispose()
        Catch ex As Exception
            Log.Error(ex, "Error in LBoxScenarios_DrawItem event")
        End Try
    End Sub

    Private Sub CheckGrandTotal_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckGrandTotal.CheckedChanged
        Try
            If CheckGrandTotal.Checked Then
                ' Opening the grand total option doubles the panel height to show its gap choice,
                ' which is checked by default.
                PanelGrandTotal.Size = New Size(260, 60)
                CheckGrandTotalGap.Checked = True
            Else
                PanelGrandTotal.Size = New Size(260, 30)
                CheckGrandTotalGap.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckGrandTotal_CheckedChanged event")
        End Try
    End Sub


    Private Sub CheckSampleData_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckSampleData.CheckedChanged
        Try
            If CheckSampleData.Checked Then
                PanelSampleData.Size = New Size(240, 110)
                PanelCreate.Location = New Point(9, 125)
                ' Setting CheckSampleHeader when its state changes fires its handler, which widens
                ' PanelSampleData to 290x135 and moves PanelCreate to y 150. That handler runs
                ' after the size set above, so its values are the ones that remain.
                CheckSampleCategory.Checked = True
                CheckSampleHeader.Checked = True
                CheckSampleNumerical.Checked = True
            Else
                CheckSampleCategory.Checked = False
                CheckSampleHeader.Checked = False
                CheckSampleNumerical.Checked = False
                ' These lines come after the sub-options are cleared because clearing
                ' CheckSampleHeader fires its handler, which sets PanelSampleData to 290x110 and
                ' PanelCreate to y 125. Reversing the order would leave the panel open.
                PanelSampleData.Size = New Size(240, 30)
                PanelCreate.Location = New Point(9, 45)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSampleData_CheckedChanged event")
        End Try
    End Sub


    Private Sub CheckSampleHeader_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckSampleHeader.CheckedChanged
        Try
            If CheckSampleHeader.Checked Then
                ' The header variant row adds 25 pixels, so PanelSampleVar, PanelSampleData,
                ' CheckSampleNumerical and PanelCreate all shift by 25, e.g. PanelCreate moves
                ' from y 125 to y 150.
                PanelSampleVar.Size = New Size(290, 50)
                PanelSampleData.Size = New Size(290, 135)
                CheckSampleNumerical.Location = New Point(17, 110)

                PanelCreate.Location = New Point(9, 150)
            Else
                PanelSampleVar.Size = New Size(290, 25)
                PanelSampleData.Size = New Size(290, 110)
                CheckSampleNumerical.Location = New Point(17, 85)
                PanelCreate.Location = New Point(9, 125)

                ' When the header is unchecked its variant is cleared as well, so a hidden option
                ' cannot stay selected.
                CheckSampleHeaderVar.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSampleHeader_CheckedChanged event")
        End Try
    End Sub

    Private Sub UpDownColsScenario1_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario1.ValueChanged
        Try
            ' The strings returned by PopulateCheckedListBox are appended to whatever
            ' CheckedListBoxVariances already holds; this handler does not clear the list first.
            ' The handlers for the other three scenarios do the same.
            Dim variances = PopulateCheckedListBox()
            For Each listboxitem As String In variances
                CheckedListBoxVariances.Items.Add(listboxitem)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario1_ValueChanged event")
        End Try
    End Sub

    Private Sub UpDownColsScenario2_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario2.ValueChanged
        Try
            Dim variances = PopulateCheckedListBox()
            For Each listboxitem As String In variances
                CheckedListBoxVariances.Items.Add(listboxitem)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario2_ValueChanged event")
        End Try
    End Sub

    Private Sub UpDownColsScenario3_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario3.ValueChanged
        Try
            Dim variances = PopulateCheckedListBox()
            For Each listboxitem As String In variances
                CheckedListBoxVariances.Items.Add(listboxitem)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario3_ValueChanged event")
        End Try
    End Sub

    Private Sub UpDownColsScenario4_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario4.ValueChanged
        Try
            Dim variances = PopulateCheckedListBox()
            For Each listboxitem As String In variances
                CheckedListBoxVariances.Items.Add(listboxitem)
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario4_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the other KeyPress handlers below are empty, so keys reach the up-down
    ''' control's default handling unchanged.
    ''' </summary>
    Private Sub UpDownColsScenario1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownColsScenario1.KeyPress

    End Sub

    Private Sub UpDownColsScenario2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownColsScenario2.KeyPress

    End Sub

    Private Sub UpDownColsScenario3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownColsScenario3.KeyPress

    End Sub

    Private Sub UpDownColsScenario4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownColsScenario4.KeyPress

    End Sub

    ''' <summary>
    ''' The row-section KeyPress handlers, one for each of sections 1 to 10, are also empty and
    ''' change no input.
    ''' </summary>
    Private Sub UpDownRowsSection1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection1.KeyPress

    End Sub

    Private Sub UpDownRowsSection2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection2.KeyPress

    End Sub

    Private Sub UpDownRowsSection3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection3.KeyPress

    End Sub

    Private Sub UpDownRowsSection4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection4.KeyPress

    End Sub

    Private Sub UpDownRowsSection5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection5.KeyPress

    End Sub

    Private Sub UpDownRowsSection6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection6.KeyPress

    End Sub

    Private Sub UpDownRowsSection7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection7.KeyPress

    End Sub

    Private Sub UpDownRowsSection8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection8.KeyPress

    End Sub

    Private Sub UpDownRowsSection9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection9.KeyPress

    End Sub

    Private Sub UpDownRowsSection10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownRowsSection10.KeyPress

    End Sub

End Class
