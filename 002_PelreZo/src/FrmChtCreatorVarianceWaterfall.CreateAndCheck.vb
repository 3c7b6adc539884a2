Imports NLog

Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorVarianceWaterfall
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the variance waterfall (horizontal or vertical, as HorBool says): the front ranges
    ''' are the data, the back ranges what they are compared with, the axis ranges the categories,
    ''' the points in ListBoxRight the cumulative totals. Every used range is checked first, and
    ''' the front and back must hold the same number of cells; a fault shows its message and draws
    ''' nothing.
    ''' </summary>
    Private Sub BtnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBook As Excel.Workbook = xlApp.ActiveWorkbook
        Dim xlSheet As Excel.Worksheet = xlApp.ActiveSheet
        ' Declared before the Try so that Finally can release the range last taken from a row if
        ' an exception interrupts the loop.
        Dim xlRng As Excel.Range = Nothing
        Dim fronts() As TextBox = {TxtFront1, TxtFront2, TxtFront3, TxtFront4}
        Dim backs() As TextBox = {TxtBack1, TxtBack2, TxtBack3, TxtBack4}
        Dim frontFormats() As ComboBox = {CbxFront1, CbxFront2, CbxFront3, CbxFront4}
        Dim backFormats() As ComboBox = {CbxBack1, CbxBack2, CbxBack3, CbxBack4}
        ' Row 1 has no check box and is always used; the loop tests slot = 0 with OrElse before
        ' reading Checked, so the Nothing in slot 0 is never touched. Index n holds row n + 1.
        Dim frontChecks() As CheckBox = {Nothing, CheckFront2, CheckFront3, CheckFront4}
        Dim backChecks() As CheckBox = {Nothing, CheckBack2, CheckBack3, CheckBack4}
        Dim axes() As TextBox = {TxtXaxis1, TxtXaxis2, TxtXaxis3, TxtXaxis4}
        Try
            ' Set for the whole creation and reset in Finally, which also runs after every Exit
            ' Try below, so no early return leaves it on.
            VELBENO_Language.isSpecialProcedureOn = True
            If xlBook.ProtectWindows Or xlBook.ProtectStructure Or xlSheet.ProtectContents Or xlSheet.ProtectDrawingObjects Or xlSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            Dim frontTexts(3) As String, backTexts(3) As String
            Dim frontFmt(3) As Integer, backFmt(3) As Integer
            Dim countFront As Integer = 0, countBack As Integer = 0
            For slot As Integer = 0 To 3
                frontTexts(slot) = "" : backTexts(slot) = ""
                If slot = 0 OrElse frontChecks(slot).Checked Then
                    If Not DataCheck(fronts(slot).Text, frontFormats(slot).Text) Then Exit Try
                    frontTexts(slot) = fronts(slot).Text
                    ' The style is passed on as its position in the combo box list, not as its
                    ' text.
                    frontFmt(slot) = frontFormats(slot).SelectedIndex
                    xlRng = xlApp.Range(fronts(slot).Text)
                    ' Counts are summed over rows, so only the totals have to match: Front rows of
                    ' 4 and 3 cells give 7, and Back rows of 7, or of 5 and 2, pass.
                    countFront += xlRng.Count
                    VELBENO_COM.Release(xlRng)
                End If
                If slot = 0 OrElse backChecks(slot).Checked Then
                    If Not DataCheck(backs(slot).Text, backFormats(slot).Text) Then Exit Try
                    backTexts(slot) = backs(slot).Text
                    backFmt(slot) = backFormats(slot).SelectedIndex
                    xlRng = xlApp.Range(backs(slot).Text)
                    countBack += xlRng.Count
                    VELBENO_COM.Release(xlRng)
                End If
                ' Axis rows are optional and are checked only when filled; kind "X" skips the text
                ' and style checks but still demands one area of one row or one column.
                If axes(slot).Text <> "" Then
                    If Not DataCheck(axes(slot).Text, "X") Then Exit Try
                End If
            Next
            If countFront <> countBack Then
                MsgBox(VELBENO_Language.MsgTextBoxNotEqualVarCellsNumber, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If
            ' A destination for which isPivotInSelection returns True ends the click here, before
            ' DataCheck looks at it.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then Exit Try
            If Not DataCheck(TxtDest.Text, "DEST") Then Exit Try

            ' The cumulative totals are the points moved to the right list, numbered from 1.
            Dim chartElementRow As New List(Of Integer)
            ' Left unchecked, an empty list is passed, whatever ListBoxRight still holds.
            If CheckCumulativeTotals.Checked Then
                For Each item In ListBoxRight.Items
                    ' The items are the strings "1" to "n" written by ListBoxFill, so CInt gives
                    ' the point numbers.
                    chartElementRow.Add(CInt(item))
                Next
            End If
            Dim varianceDirection As String = If(RadioIncreaseBad.Checked, "Bad", "Good")

            VELBENO_CalculationSheet.Create()
            ' Screen updating stays off while the chart is drawn; Finally turns it back on on
            ' every path, including a failure.
            xlApp.ScreenUpdating = False
            ' HorBool is the choice made in Sub New. Row 1 goes first, rows 2 to 4 follow from
            ' slots 1 to 3, and CStr turns the check state into "True" or "False".
            If HorBool Then
                VELBENO_Charts.VarianceWaterfallHorizontal(TxtDest.Text, frontTexts(0), backTexts(0), frontFmt(0), backFmt(0),
                    CStr(CheckCumulativeTotals.Checked), varianceDirection, chartElementRow, False,
                    frontTexts(1), frontTexts(2), frontTexts(3), frontFmt(1), frontFmt(2), frontFmt(3),
                    backTexts(1), backTexts(2), backTexts(3), backFmt(1), backFmt(2), backFmt(3),
                    TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
            Else
                VELBENO_Charts.VarianceWaterfallVertical(TxtDest.Text, frontTexts(0), backTexts(0), frontFmt(0), backFmt(0),
                    CStr(CheckCumulativeTotals.Checked), varianceDirection, chartElementRow, False,
                    frontTexts(1), frontTexts(2), frontTexts(3), frontFmt(1), frontFmt(2), frontFmt(3),
                    backTexts(1), backTexts(2), backTexts(3), backFmt(1), backFmt(2), backFmt(3),
                    TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
            End If
        Catch ex As Exception
            ' Failures are only logged; the user gets no message and the Finally steps still run.
            Log.Error(ex, "Exception during variance waterfall chart creation.")
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            xlApp.ScreenUpdating = True
            VELBENO_COM.Release(xlRng)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlBook)
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Checks one box: kind is the style text of a data range (empty when no style is chosen),
    ''' "X" for an axis range and "DEST" for the destination cell. Shows the message and returns
    ''' False at the first fault.
    ''' </summary>
    Private Function DataCheck(ByVal address As String, ByVal kind As String) As Boolean
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim rng As Excel.Range = Nothing
        Dim cell As Excel.Range = Nothing
        Dim areas As Excel.Areas = Nothing
        Dim cols As Excel.Range = Nothing
        Dim rows As Excel.Range = Nothing
        Dim wsFunction As Excel.WorksheetFunction = xlApp.WorksheetFunction
        Dim message As String = ""
        Try
            If address = "" Then
                message = If(kind = "DEST", VELBENO_Language.MsgTextDEST, VELBENO_Language.MsgTextBoxEmpty)
                Exit Try
            End If
            ' An address Excel cannot read throws here and ends in the Catch with MsgRangeCheck.
            rng = xlApp.Range(address)
            ' Only data ranges are scanned for text; axis labels may be text and the destination
            ' cell is not inspected.
            If kind <> "DEST" And kind <> "X" Then
                For i As Integer = 1 To rng.Count
                    cell = rng.Item(i)
                    ' Numbers and empty cells pass; the first text cell stops the scan with
                    ' MsgTextCheck.
                    If wsFunction.IsText(cell.Value) Then
                        message = VELBENO_Language.MsgTextCheck
                        Exit Try
                    End If
                    VELBENO_COM.Release(cell)
                Next
            End If
            areas = rng.Areas
            cols = rng.Columns
            rows = rng.Rows
            ' The checks run in this order and only the first failure is reported: several areas,
            ' then a destination larger than one cell, then a data or axis range both wider and
            ' taller than one cell (A1:B2 fails, A1:A5 passes), and last a data range whose style
            ' box is empty.
            If areas.Count > 1 Then
                message = VELBENO_Language.MsgTextBoxArea
            ElseIf kind = "DEST" And (cols.Count > 1 Or rows.Count > 1) Then
                message = VELBENO_Language.MsgDestBox
            ElseIf kind <> "DEST" And cols.Count > 1 And rows.Count > 1 Then
                message = VELBENO_Language.MsgTextBoxColRow
            ElseIf kind = "" Then
                message = VELBENO_Language.MsgFormatCheck
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in DataCheck")
            message = VELBENO_Language.MsgRangeCheck
        Finally
            VELBENO_COM.Release(rows) : VELBENO_COM.Release(cols) : VELBENO_COM.Release(areas)
            VELBENO_COM.Release(cell) : VELBENO_COM.Release(rng) : VELBENO_COM.Release(wsFunction)
        End Try
        ' An empty message means every check passed; otherwise the one stored message is shown
        ' here.
        If message <> "" Then
            MsgBox(message, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Return False
        End If
        Return True
    End Function

End Class
