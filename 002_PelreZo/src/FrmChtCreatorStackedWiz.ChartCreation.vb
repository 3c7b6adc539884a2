Imports NLog
Imports System.Text.RegularExpressions

Imports Microsoft.Office.Interop


Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the stacked chart the wizard was opened for: "HORIZONTAL" and "HORIZONTAL100" draw
    ''' stacked columns (STACKEDHORSTD), "VERTICAL" and "VERTICAL100" stacked bars
    ''' (STACKEDVERSTD); the "100" variants draw shares of 100 % with the top line. Every ticked
    ''' range, or the pivot fields, is checked first; a fault shows its message and draws nothing.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        ' Logged on entry; the matching END entry is written after the Try, so both appear
        ' whichever path the handler takes.
        Log.InfoExtended("BEG")
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBook As Excel.Workbook = xlApp.ActiveWorkbook
        Dim xlSheet As Excel.Worksheet = xlApp.ActiveSheet
        ' Declared outside the Try so that the Finally can release the last range taken, should a
        ' count throw before its own release.
        Dim testRange As Excel.Range = Nothing

        ' The 24 range boxes, their style combos and ticks, layer by layer; layer 1 slot 1 is
        ' always on.
        Dim layerBoxes() As TextBox = {TxtLayer11, TxtLayer12, TxtLayer13, TxtLayer14, TxtLayer21, TxtLayer22, TxtLayer23, TxtLayer24,
                                       TxtLayer31, TxtLayer32, TxtLayer33, TxtLayer34, TxtLayer41, TxtLayer42, TxtLayer43, TxtLayer44,
                                       TxtLayer51, TxtLayer52, TxtLayer53, TxtLayer54, TxtLayer61, TxtLayer62, TxtLayer63, TxtLayer64}
        Dim formatBoxes() As ComboBox = {CbxFormatLayer11, CbxFormatLayer12, CbxFormatLayer13, CbxFormatLayer14, CbxFormatLayer21, CbxFormatLayer22, CbxFormatLayer23, CbxFormatLayer24,
                                         CbxFormatLayer31, CbxFormatLayer32, CbxFormatLayer33, CbxFormatLayer34, CbxFormatLayer41, CbxFormatLayer42, CbxFormatLayer43, CbxFormatLayer44,
                                         CbxFormatLayer51, CbxFormatLayer52, CbxFormatLayer53, CbxFormatLayer54, CbxFormatLayer61, CbxFormatLayer62, CbxFormatLayer63, CbxFormatLayer64}
        ' Index 0 holds Nothing because slot 11 has no tick; the loop below reads this array only
        ' when i > 0, and AndAlso keeps index 0 from being touched.
        Dim layerChecks() As CheckBox = {Nothing, CheckLayer12, CheckLayer13, CheckLayer14, CheckLayer21, CheckLayer22, CheckLayer23, CheckLayer24,
                                         CheckLayer31, CheckLayer32, CheckLayer33, CheckLayer34, CheckLayer41, CheckLayer42, CheckLayer43, CheckLayer44,
                                         CheckLayer51, CheckLayer52, CheckLayer53, CheckLayer54, CheckLayer61, CheckLayer62, CheckLayer63, CheckLayer64}
        Dim labelChecks() As CheckBox = {CheckLayerLabel1, CheckLayerLabel2, CheckLayerLabel3, CheckLayerLabel4, CheckLayerLabel5, CheckLayerLabel6}
        Dim labelBoxes() As TextBox = {TxtLayerLabel1, TxtLayerLabel2, TxtLayerLabel3, TxtLayerLabel4, TxtLayerLabel5, TxtLayerLabel6}
        Dim pivotFields() As ComboBox = {CbxDataPivotName1, CbxDataPivotName2, CbxDataPivotName3, CbxDataPivotName4, CbxDataPivotName5, CbxDataPivotName6}
        Dim pivotFormats() As ComboBox = {CbxDataPivotFormat1, CbxDataPivotFormat2, CbxDataPivotFormat3, CbxDataPivotFormat4, CbxDataPivotFormat5, CbxDataPivotFormat6}
        Dim pivotChecks() As CheckBox = {Nothing, CheckPivotLine2, CheckPivotLine3, CheckPivotLine4, CheckPivotLine5, CheckPivotLine6}
        Dim pivotLabelChecks() As CheckBox = {CheckPivotLayerLabel1, CheckPivotLayerLabel2, CheckPivotLayerLabel3, CheckPivotLayerLabel4, CheckPivotLayerLabel5, CheckPivotLayerLabel6}
        Dim pivotLabelFormats() As ComboBox = {CbxPivotMarkersFormat1, CbxPivotMarkersFormat2, CbxPivotMarkersFormat3, CbxPivotMarkersFormat4, CbxPivotMarkersFormat5, CbxPivotMarkersFormat6}
        Dim axisBoxes() As TextBox = {TxtXaxis1, TxtXaxis2, TxtXaxis3, TxtXaxis4}
        Dim axisChecks() As CheckBox = {CheckAxis1, CheckAxis2, CheckAxis3, CheckAxis4}

        Try
            ' Raised for the whole run; the Finally lowers it again on every exit, including the
            ' early Exit Try paths.
            VELBENO_Language.isSpecialProcedureOn = True

            ' Any protection on the workbook or the active sheet stops the run before a range is
            ' read or a chart drawn.
            If xlBook.ProtectWindows Or xlBook.ProtectStructure Or xlSheet.ProtectContents Or xlSheet.ProtectDrawingObjects Or xlSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            If Not RadioPivot.Checked Then
                ' The axis may not have more cells than the longest layer.
                Dim longest As Integer = 0
                ' Any box with text counts, ticked or not. Example: layer 1 holds A1:A5 and B1:B5,
                ' giving 10 cells, and layer 2 holds C1:C3, giving 3; longest is 10, so an axis of
                ' 12 cells is rejected.
                For k As Integer = 0 To 5
                    Dim layerCells As Integer = 0
                    For slot As Integer = 0 To 3
                        ' Box index is k * 4 + slot; layer 3, slot 3 (k = 2, slot = 2) is index
                        ' 10, TxtLayer33.
                        If layerBoxes(k * 4 + slot).Text <> "" Then testRange = xlApp.Range(layerBoxes(k * 4 + slot).Text) : layerCells += testRange.Count : VELBENO_COM.Release(testRange)
                    Next
                    longest = Math.Max(longest, layerCells)
                Next
                Dim axisCells As Integer = 0
                For Each box As TextBox In axisBoxes
                    If box.Text <> "" Then testRange = xlApp.Range(box.Text) : axisCells += testRange.Count : VELBENO_COM.Release(testRange)
                Next
                If axisCells > longest Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' A destination inside a pivot table ends the run without drawing; Chk is set here and
            ' cleared again by the Finally.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                Exit Try
            End If

            ' Every slot starts as an empty string, and formats default to 0, so skipped or unused
            ' slots reach the chart call as "" and 0 rather than Nothing. Indexes past 23 and past
            ' 5 are never filled here.
            Dim layers(31) As String
            Dim formats(31) As Integer
            Dim layerLabels(7) As String
            Dim fields(7) As String
            For i As Integer = 0 To 31 : layers(i) = "" : Next
            For k As Integer = 0 To 7 : layerLabels(k) = "" : fields(k) = "" : Next
            Dim pivotSheet As String = "", pivotName As String = ""

            If RadioPivot.Checked Then
                ' The pivot fields are checked first, then the marker style of each label that is
                ' both ticked and enabled.
                If Not PivotCheck() Then Exit Try
                For k As Integer = 0 To 5
                    If pivotLabelChecks(k).Checked AndAlso pivotLabelChecks(k).Enabled Then
                        If Not MarkerCheck(pivotLabelFormats(k).Text) Then Exit Try
                    End If
                Next
                ' "[Sheet][Pivot]": the sheet and the name of the pivot table.
                Dim mc As MatchCollection = Regex.Matches(CbxDataPivotName.Text, "\[(.*?)\]")
                ' The lazy match keeps each bracket pair separate: "[Sales][Pivot1]" gives "Sales"
                ' and "Pivot1". Text with fewer than two pairs makes this indexing throw, and the
                ' Catch shows the creation error.
                pivotSheet = mc(0).Groups(1).Value
                pivotName = mc(1).Groups(1).Value
                For k As Integer = 0 To 5
                    ' Field 1 is always taken; an unticked field 2 to 6 leaves its entry as "".
                    If k > 0 AndAlso Not pivotChecks(k).Checked Then Continue For
                    fields(k) = pivotFields(k).Text
                    ' One pivot style fills all four slots of its layer; k = 1 writes formats 4 to
                    ' 7.
                    For slot As Integer = 0 To 3 : formats(k * 4 + slot) = pivotFormats(k).SelectedIndex : Next
                    ' In pivot mode a layer label is the field name itself.
                    If pivotLabelChecks(k).Checked Then layerLabels(k) = fields(k)
                Next
            Else
                For i As Integer = 0 To 23
                    ' Unticked slots keep "" and format 0. The first slot that fails DataCheck
                    ' ends the run, so earlier slots have no effect.
                    If i > 0 AndAlso Not layerChecks(i).Checked Then Continue For
                    If Not DataCheck(layerBoxes(i).Text, formatBoxes(i).Text) Then Exit Try
                    layers(i) = layerBoxes(i).Text
                    formats(i) = formatBoxes(i).SelectedIndex
                Next
                For a As Integer = 0 To 3
                    If axisChecks(a).Checked Then
                        ' Only ticked axis boxes are checked, but all four texts are still passed
                        ' to the chart call further down.
                        If Not DataCheck(axisBoxes(a).Text, "X") Then Exit Try
                    End If
                Next
                For k As Integer = 0 To 5
                    If labelChecks(k).Checked Then
                        ' Labels go through the same "DEST" check as the destination cell.
                        If Not DataCheck(labelBoxes(k).Text, "DEST") Then Exit Try
                        layerLabels(k) = labelBoxes(k).Text
                    End If
                Next
            End If
            ' The destination is checked last, in both modes, after every layer and label has
            ' passed.
            If Not DataCheck(TxtDest.Text, "DEST") Then Exit Try

            ' Nothing is drawn until every check has passed. ScreenUpdating is switched off here
            ' and switched on again in the Finally, even if drawing throws.
            VELBENO_CalculationSheet.Create()
            xlApp.ScreenUpdating = False

            ' "HORIZONTAL100" and "VERTICAL100" give True; "HORIZONTAL" gives False.
            Dim percent As Boolean = ChartTypeName.EndsWith("100")
            Dim axis() As String = {"", "", "", ""}
            ' In pivot mode the four axis values stay empty strings.
            If Not RadioPivot.Checked Then axis = {TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text}
            ' Only names beginning with "VERTICAL" draw vertically; any other name goes to
            ' StackedHorizontal.
            If ChartTypeName.StartsWith("VERTICAL") Then
                VELBENO_Charts.StackedVertical(TxtDest.Text, layers, formats, layerLabels, axis(0), axis(1), axis(2), axis(3), percent, CheckTotalValues.Checked,
                                               CheckTopLine.Checked, CheckTopLineMarker.Checked, RadioTopLineMarkerLeft.Checked, CheckTopLineLabel.Checked, RadioLayerLabelsLeft.Checked,
                                               RadioPivot.Checked, pivotSheet, pivotName, fields, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
            Else
                VELBENO_Charts.StackedHorizontal(TxtDest.Text, layers, formats, layerLabels, axis(0), axis(1), axis(2), axis(3), percent, CheckTotalValues.Checked,
                                                 CheckTopLine.Checked, CheckTopLineMarker.Checked, RadioTopLineMarkerLeft.Checked, CheckTopLineLabel.Checked, RadioLayerLabelsLeft.Checked,
                                                 RadioPivot.Checked, pivotSheet, pivotName, fields, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
            End If

        Catch ex As Exception
            ' Only exceptions get here; validation failures have already shown their own message
            ' and left through Exit Try.
            Log.Error(ex, "Exception during stacked chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            ' Runs on every path, so Excel never stays with screen updating off after a failed
            ' check or an exception.
            xlApp.ScreenUpdating = True
            ' Releases the last range used by the cell counts; each range is also released inside
            ' the loops right after its count.
            VELBENO_COM.Release(testRange)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlBook)
            ' Chk is False whenever the handler returns, whichever path it took.
            Chk = False
        End Try
        Log.InfoExtended("END")
    End Sub

End Class
