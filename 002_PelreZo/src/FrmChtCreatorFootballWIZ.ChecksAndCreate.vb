Imports NLog
Imports System.Text.RegularExpressions

Imports Microsoft.Office.Interop


Partial Public Class FrmChtCreatorFootballWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True once a check has shown its message, so the caller does not show a second one.
    ''' </summary>
    Private Shared Chk As Boolean

    ''' <summary>
    ''' Checks one input box as the sibling wizards do. kind is the style text of a low range (its
    ''' combo text, empty when no style is chosen), "HIGH" for a high range (numbers, no style),
    ''' "X" for an axis range and "DEST" for the destination cell. Shows the message and returns
    ''' False at the first fault.
    ''' </summary>
    Private Function DataCheck(textbox As String, kind As String) As Boolean
        ' The Excel objects are declared before the Try so that the Finally block can reach each
        ' of them, whichever check ended the run.
        Dim ThisApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim TestRange As Excel.Range = Nothing
        Dim TestCells As Excel.Range = Nothing
        Dim TestCell As Excel.Range = Nothing
        Dim TestAreas As Excel.Areas = Nothing
        Dim TestColumns As Excel.Range = Nothing
        Dim TestRows As Excel.Range = Nothing
        Dim wsFunction As Excel.WorksheetFunction = ThisApp.WorksheetFunction
        ' Message stays empty while the checks pass. The first failing check sets it and leaves
        ' with Exit Try, so each call shows at most one message.
        Dim Message As String = ""
        Try
            ' An empty DEST box gets its own message and any other kind gets the empty-box
            ' message. X sets none, so an empty axis box passes; for example, DataCheck("", "X")
            ' returns True.
            If textbox = "" Then
                If kind = "DEST" Then
                    Message = VELBENO_Language.MsgTextDEST
                ElseIf kind <> "X" Then
                    Message = VELBENO_Language.MsgTextBoxEmpty
                End If
                Exit Try
            End If

            ' Range(textbox) throws when Excel does not accept the text as an address. The Catch
            ' below turns that into the MsgRangeCheck message.
            TestRange = ThisApp.Range(textbox)
            If TypeName(TestRange) <> "Range" Then
                Message = VELBENO_Language.MsgRangeCheck
                Exit Try
            End If

            ' Low and high ranges must hold numbers only.
            If kind <> "DEST" And kind <> "X" Then
                ' Each cell is tested with the worksheet IsText function, and the first text cell
                ' ends the check. For example, "B2:B5" with a label in B3 fails at index 2.
                TestCells = TestRange.Cells
                For Res As Integer = 1 To TestCells.Count
                    TestCell = TestRange.Item(Res)
                    If wsFunction.IsText(TestCell.Value) Then
                        Message = VELBENO_Language.MsgTextCheck
                        Exit Try
                    End If
                    ' Each cell is released inside the loop, so at most the last cell read is
                    ' still held when the loop stops.
                    VELBENO_COM.Release(TestCell)
                Next
            End If

            ' More than one area means a multi-part address such as "A1:A3,C1:C3", which is
            ' refused for every kind.
            TestAreas = TestRange.Areas
            If TestAreas.Count > 1 Then
                Message = VELBENO_Language.MsgTextBoxArea
                Exit Try
            End If

            ' DEST must be a single cell. Other kinds may be one row or one column, and only a
            ' block with more than one of each fails. For example, "A1:C1" passes as data but
            ' fails as the destination, and "A1:B2" fails both.
            TestColumns = TestRange.Columns
            TestRows = TestRange.Rows
            If kind = "DEST" Then
                If TestColumns.Count > 1 Or TestRows.Count > 1 Then
                    Message = VELBENO_Language.MsgTextBoxColRow
                    Exit Try
                End If
            ElseIf TestColumns.Count > 1 And TestRows.Count > 1 Then
                Message = VELBENO_Language.MsgTextBoxColRow
                Exit Try
            End If

            ' A low range needs the scenario style of its columns.
            If kind = "" Then
                ' This is reached only after every range check has passed. For a low range, kind
                ' is the style combo's text, so an empty kind means no style was picked.
                Message = VELBENO_Language.MsgFormatCheck
            End If
        Catch ex As Exception
            ' Any error during the checks is logged and shown to the user as a range fault rather
            ' than being rethrown.
            Log.Error(ex, "Error during creation of football chart - after create button")
            Message = VELBENO_Language.MsgRangeCheck
        Finally
            VELBENO_COM.Release(TestCell)
            VELBENO_COM.Release(TestCells)
            VELBENO_COM.Release(TestRows)
            VELBENO_COM.Release(TestColumns)
            VELBENO_COM.Release(TestAreas)
            VELBENO_COM.Release(TestRange)
            VELBENO_COM.Release(wsFunction)
        End Try

        ' Chk is set before returning False to record that a message has already been shown.
        If Message <> "" Then
            MsgBox(Message, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Chk = True
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' In pivot mode a pivot table, a low and a high data field and the style must be chosen.
    ''' </summary>
    Private Function PivotCheck() As Boolean
        ' The conditions are tested in order, so only the first missing choice is reported: the
        ' pivot table first, then either data field, then the style.
        Dim Message As String = ""
        If CbxDataPivotName.Text = "" Then
            Message = VELBENO_Language.MsgPivotTableNameEmpty
        ElseIf CbxDataFrontColumnName.Text = "" Or CbxDataBackColumnName.Text = "" Then
            Message = VELBENO_Language.MsgPivotDataEmpty
        ElseIf CbxDataFrontPivotFormat.Text = "" Then
            Message = VELBENO_Language.MsgPivotFormatEmpty
        End If
        If Message <> "" Then
            MsgBox(Message, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Chk = True
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Creates the football-field chart the wizard was opened for: FOOTHOR for "HORIZONTAL",
    ''' FOOTVER for "VERTICAL". The ranges, or the pivot fields, are checked first; any fault shows
    ''' its message and draws nothing.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Dim ThisApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim ThisBook As Excel.Workbook = ThisApp.ActiveWorkbook
        Dim ThisSheet As Excel.Worksheet = ThisApp.ActiveSheet
        Dim TestRange As Excel.Range = Nothing

        Try
            ' The flag is raised for the whole creation and cleared in Finally, so it is set only
            ' while this handler runs.
            VELBENO_Language.isSpecialProcedureOn = True

            ' Any workbook or sheet protection flag stops creation before any range is read.
            If ThisBook.ProtectWindows Or ThisBook.ProtectStructure Or ThisSheet.ProtectContents Or ThisSheet.ProtectDrawingObjects Or ThisSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            ' In range mode the cell counts of the filled boxes are summed per group. For example,
            ' a low series of A1:A5 plus A7:A9 gives 8 and a high series of B1:B6 gives 6, so a
            ' 9-cell axis is refused while an 8-cell axis passes.
            If Not RadioPivot.Checked Then
                ' The axis may not have more cells than the longer of the low and high data.
                Dim LowCounter As Integer = 0
                Dim HighCounter As Integer = 0
                Dim AxisCounter As Integer = 0
                For Each Address As String In {TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text}
                    ' These boxes are read whether or not their series is ticked. An address Excel
                    ' rejects throws here, before DataCheck runs, and lands in the outer Catch
                    ' with the creation error message.
                    If Address <> "" Then TestRange = ThisApp.Range(Address) : LowCounter += TestRange.Count : VELBENO_COM.Release(TestRange)
                Next
                For Each Address As String In {TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text}
                    If Address <> "" Then TestRange = ThisApp.Range(Address) : HighCounter += TestRange.Count : VELBENO_COM.Release(TestRange)
                Next
                For Each Address As String In {TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text}
                    If Address <> "" Then TestRange = ThisApp.Range(Address) : AxisCounter += TestRange.Count : VELBENO_COM.Release(TestRange)
                Next
                If AxisCounter > Math.Max(LowCounter, HighCounter) Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The destination text is passed to isPivotInSelection before its own DataCheck. When
            ' that returns True, nothing is drawn.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                Exit Try
            End If

            ' Checks run pair by pair, low before high, for each ticked series, then the ticked
            ' axes, then the destination in both modes. The first False stops the whole creation.
            If RadioPivot.Checked Then
                If Not PivotCheck() Then Exit Try
            Else
                ' Series 1 is always checked; series 2 to 4 are checked only when their box is
                ' ticked.
                If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then Exit Try
                If Not DataCheck(TxtBack1.Text, "HIGH") Then Exit Try
                If CheckFront2.Checked Then
                    If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then Exit Try
                    If Not DataCheck(TxtBack2.Text, "HIGH") Then Exit Try
                End If
                If CheckFront3.Checked Then
                    If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then Exit Try
                    If Not DataCheck(TxtBack3.Text, "HIGH") Then Exit Try
                End If
                If CheckFront4.Checked Then
                    If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then Exit Try
                    If Not DataCheck(TxtBack4.Text, "HIGH") Then Exit Try
                End If
                If CheckAxis1.Checked Then
                    If Not DataCheck(TxtXaxis1.Text, "X") Then Exit Try
                End If
                If CheckAxis2.Checked Then
                    If Not DataCheck(TxtXaxis2.Text, "X") Then Exit Try
                End If
                If CheckAxis3.Checked Then
                    If Not DataCheck(TxtXaxis3.Text, "X") Then Exit Try
                End If
                If CheckAxis4.Checked Then
                    If Not DataCheck(TxtXaxis4.Text, "X") Then Exit Try
                End If
            End If
            If Not DataCheck(TxtDest.Text, "DEST") Then Exit Try

            ' This runs only after every check has passed. Screen updating is turned off for the
            ' drawing and turned back on in Finally, even if drawing throws.
            VELBENO_CalculationSheet.Create()
            ThisApp.ScreenUpdating = False

            If RadioPivot.Checked Then
                ' "[Sheet][Pivot]": the sheet and the name of the pivot table.
                Dim mc As MatchCollection = Regex.Matches(CbxDataPivotName.Text, "\[(.*?)\]")
                Dim PivotSheet As String = mc(0).Groups(1).Value
                Dim PivotName As String = mc(1).Groups(1).Value
                ' In pivot mode one style index fills every style argument. The range arguments
                ' are empty, and True is passed with the pivot sheet, name and fields.
                Dim Format As Integer = CbxDataFrontPivotFormat.SelectedIndex
                ' Any ChartTypeName other than "VERTICAL" draws the horizontal chart.
                If ChartTypeName = "VERTICAL" Then
                    VELBENO_Charts.FootballVertical(TxtDest.Text, "", Format, "", "", "", "", "", "", "", Format, Format, Format, "", "", "", "", True, PivotSheet, PivotName, CbxDataFrontColumnName.Text, CbxDataBackColumnName.Text, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                Else
                    VELBENO_Charts.FootballHorizontal(TxtDest.Text, "", Format, "", "", "", "", "", "", "", Format, Format, Format, "", "", "", "", True, PivotSheet, PivotName, CbxDataFrontColumnName.Text, CbxDataBackColumnName.Text, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                End If
            Else
                ' In range mode each series passes its own style index, the axis boxes are passed
                ' as typed, and the pivot arguments are empty or False.
                If ChartTypeName = "VERTICAL" Then
                    VELBENO_Charts.FootballVertical(TxtDest.Text, TxtFront1.Text, CbxFront1.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                Else
                    VELBENO_Charts.FootballHorizontal(TxtDest.Text, TxtFront1.Text, CbxFront1.SelectedIndex, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                End If
            End If

        Catch ex As Exception
            ' Any failure while drawing is logged and shown as one generic creation message.
            Log.Error(ex, "Exception during football chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            ThisApp.ScreenUpdating = True
            VELBENO_COM.Release(TestRange)
            VELBENO_COM.Release(ThisSheet)
            VELBENO_COM.Release(ThisBook)
            ' Chk is cleared so the next click starts with no message recorded.
            Chk = False
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Lists the data fields of the chosen pivot table for the low and the high values, and
    ''' enables the pivot options while a pivot table is chosen.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            ' Both field lists are cleared and then filled from the same call, so the low and the
            ' high value are picked from one set of fields.
            Dim FieldList As List(Of String) = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))
            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""
            For Each Field As String In FieldList
                CbxDataFrontColumnName.Items.Add(Field)
                CbxDataBackColumnName.Items.Add(Field)
            Next
            ' An empty selection disables the three pivot options, which are otherwise enabled.
            Dim Chosen As Boolean = CStr(CbxDataPivotName.SelectedItem) <> ""
            CheckAxisPivot.Enabled = Chosen
            CheckGrandTotal.Enabled = Chosen
            CheckSmartSort.Enabled = Chosen
        Catch ex As Exception
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The lists take no typed text: a style or a field can only be picked.
    ''' </summary>
    Private Sub CbxFront4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront4.KeyPress
        ' Setting Handled drops each typed character, so the box's text can change only by picking
        ' an item.
        e.Handled = True
    End Sub

    Private Sub CbxDataFrontPivotFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontPivotFormat.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataFrontColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataFrontColumnName.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxDataBackColumnName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataBackColumnName.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Blocking typing keeps this text to a listed item, and BtnCreate_Click parses that item with
    ''' the "[Sheet][Pivot]" pattern.
    ''' </summary>
    Private Sub CbxDataPivotName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotName.KeyPress
        e.Handled = True
    End Sub

    Private Sub FrmChtCreatorFootballWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the wizard without creating a chart.
            If e.KeyCode = Keys.Escape Then
                Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorFootballWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorFootballWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' True only while this form is open; FormClosed clears it.
        VELBENO_Language.IsFormLoadedVELBENO = True
        ' Focus starts on Create. It is not visible until step 4 is shown, and any effect of
        ' focusing it here rests on form code not in this file.
        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorFootballWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

End Class
