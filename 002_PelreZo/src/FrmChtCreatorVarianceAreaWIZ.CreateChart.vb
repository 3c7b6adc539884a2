' Handles the wizard's Create button. It validates what the user entered on the form against the
' active Excel workbook, then builds a variance area chart through VELBENO_Charts. Control passes
' through a protection check, a cell-count check and a pivot or non-pivot branch. Each branch
' validates with DataCheck and MarkerCheck, packs up to four front, back and axis ranges into
' positional arguments, and picks VarianceAreaZeroLine or VarianceAreaStandard from ChartTypeName.
' Any failed check leaves the Try early, so the Finally block always restores
' VELBENO_Language.isSpecialProcedureOn and screen updating and releases the COM references. The
' form field Chk is set on some early exits and reset at the end.
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorVarianceAreaWIZ
    Inherits Form

#Region "Methods"


    ''' <summary>
    ''' Every early exit uses Exit Try rather than Exit Sub, so cleanup in Finally and the END log
    ''' entry still run after a failed check.
    ''' </summary>
    Private Sub BtnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCreate.Click

        ' Paired with the END entry after the Try block, so each click leaves a begin and an end
        ' record in the log.
        Log.InfoExtended("BEG", NameOf(BtnCreate_Click), 1141)

        ' The workbook and sheet are taken from the active window. Only the protection check and
        ' the final Release use them. Range addresses typed on the form are resolved later through
        ' xlApp.Range.
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim xlWb As Excel.Workbook = xlApp.ActiveWorkbook
        Dim xlSheet As Excel.Worksheet = xlApp.ActiveSheet
        ' These two are declared outside the Try so the Finally block can release whichever range
        ' reference is still held if an exception interrupts one of the counts below.
        Dim xlRange As Excel.Range = Nothing
        Dim xlChildRange As Excel.Range = Nothing

        Try
            ' Raised before any workbook access and lowered only in Finally, so it stays set for
            ' exactly the duration of this procedure on every path.
            VELBENO_Language.isSpecialProcedureOn = True

            ' VB's Or evaluates all five protection flags. If any one of them is set, no chart is
            ' attempted.
            If xlWb.ProtectWindows Or xlWb.ProtectStructure Or xlSheet.ProtectContents Or
                xlSheet.ProtectDrawingObjects Or xlSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            'px controllo se sono stati inseriti tutti i punti

            If Not RadioPivot.Checked Then
                ' The standard-mode pre-check counts every non-empty range box, whether or not its
                ' check box is ticked. Example: front A1:A5 and A6:A8 give 8, back B1:B6 gives 6,
                ' and the maximum is 8. An axis of C1:C10 (10 cells) is then rejected.
                Dim frontCellCount As Integer = 0
                Dim axisCellCount As Integer = 0
                Dim backCellCount As Integer = 0
                Dim maxValueCellCount As Integer = 0

                If TxtFront1.Text <> "" Then
                    ' An address that Excel cannot parse throws here and ends in the Catch block's
                    ' generic error message.
                    xlRange = xlApp.Range(TxtFront1.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    ' Each reference is dropped right after its count, so only one range is held
                    ' at a time.
                    xlRange = Nothing
                End If

                If TxtFront2.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront2.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtFront3.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront3.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtFront4.Text <> "" Then
                    xlRange = xlApp.Range(TxtFront4.Text)
                    frontCellCount = frontCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtBack1.Text <> "" Then
                    xlRange = xlApp.Range(TxtBack1.Text)
                    backCellCount = backCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtBack2.Text <> "" Then
                    xlRange = xlApp.Range(TxtBack2.Text)
                    backCellCount = backCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtBack3.Text <> "" Then
                    xlRange = xlApp.Range(TxtBack3.Text)
                    backCellCount = backCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtBack4.Text <> "" Then
                    xlRange = xlApp.Range(TxtBack4.Text)
                    backCellCount = backCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                ' The axis may be as long as the larger of the two value series, but not longer.
                maxValueCellCount = Math.Max(frontCellCount, backCellCount)

                If TxtXaxis1.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis1.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis2.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis2.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis3.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis3.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                If TxtXaxis4.Text <> "" Then
                    xlRange = xlApp.Range(TxtXaxis4.Text)
                    axisCellCount = axisCellCount + xlRange.Count
                    xlRange = Nothing
                End If

                ' An axis equal to or shorter than the larger series passes. Only a strictly
                ' longer axis stops creation.
                If axisCellCount > maxValueCellCount Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

            End If

            ' When the destination lies inside a pivot table, nothing is created and the code
            ' jumps to the Else branch near the end.
            If Not VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                ' The calculation sheet is created before the mode-specific validation, so it
                ' exists even if a later check exits. Screen updating is switched off here and
                ' switched back on unconditionally in Finally.
                VELBENO_CalculationSheet.Create()
                xlApp.ScreenUpdating = False

                ' Determine the variance logic.
                Dim varianceType As String
                ' Neutral is the fallback when neither the positive nor the negative option is
                ' chosen.
                If RadioVarPositive.Checked Then
                    varianceType = "Good"
                ElseIf RadioVarNegative.Checked Then
                    varianceType = "Bad"
                Else
                    varianceType = "Neutral"
                End If

                If RadioPivot.Checked Then

                    ' Pivot mode validates the pivot source, then the destination (tagged "DEST"),
                    ' then any enabled marker formats. The first failure stops.
                    If Not PivotCheck() Then
                        Exit Try
                    End If

                    If Not DataCheck(TxtDest.Text, "DEST") Then
                        Exit Try
                    End If

                    If CheckPivotMarkersFront.Checked Then
                        If Not MarkerCheck(CbxPivotMarkersFormatFront.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckPivotMarkersBack.Checked Then
                        If Not MarkerCheck(CbxPivotMarkersFormatBack.Text) Then
                            Exit Try
                        End If
                    End If

                    ' The lazy pattern captures the text inside each pair of square brackets in
                    ' the selected pivot name. A name such as "Sales [3] [7]" gives firstnum "3"
                    ' and secondnum "7".
                    Dim pattern = "\[(.*?)\]"
                    Dim match = Regex.Matches(CbxDataPivotName.Text, pattern)

                    ' The name must contain at least two bracketed parts. With fewer, match(1)
                    ' raises an index exception that the Catch block reports as a creation error.
                    Dim firstnum As String = match(0).Groups(1).Value
                    Dim secondnum As String = match(1).Groups(1).Value

                    Dim lookupfield1 As String = CbxDataFrontColumnName.Text
                    Dim lookupfield2 As String = CbxDataBackColumnName.Text

                    ' SelectedIndex is -1 when no marker format is chosen, and then the series'
                    ' data format index is used instead. Example: marker combo unselected and
                    ' front data format index 2 give formatindex1 = 2.
                    Dim formatindex1 As Integer
                    If CbxPivotMarkersFormatFront.SelectedIndex = -1 Then
                        formatindex1 = CbxDataFrontPivotFormat.SelectedIndex
                    Else
                        formatindex1 = CbxPivotMarkersFormatFront.SelectedIndex
                    End If
                    Dim formatindex2 As Integer
                    If CbxPivotMarkersFormatBack.SelectedIndex = -1 Then
                        formatindex2 = CbxDataBackPivotFormat.SelectedIndex
                    Else
                        formatindex2 = CbxPivotMarkersFormatBack.SelectedIndex
                    End If

                    ' ChartTypeName is a form member. Only "ZERO" and "STANDARD" produce a chart;
                    ' any other value falls through without creating anything.
                    Select Case ChartTypeName


                        Case "ZERO"
                            ' Pivot mode describes one front and one back series, so a single flag
                            ' and format index fill all four per-series marker slots, and the data
                            ' format fills the extra index slots. True marks pivot mode, and the
                            ' bracket values and lookup columns follow it.
                            VELBENO_Charts.VarianceAreaZeroLine(TxtDest.Text, TxtFront1.Text, TxtBack1.Text, CbxDataFrontPivotFormat.SelectedIndex,
                                       CbxDataBackPivotFormat.SelectedIndex,
                                                            varianceType, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, formatindex1, formatindex1, formatindex1, formatindex1,
                                                            CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex,
                                                            CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex,
                                                            TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                            TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True, firstnum, secondnum, lookupfield1, lookupfield2,
                                                            CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)

                        Case "STANDARD"
                            ' Unlike the zero-line call, the standard chart also takes the
                            ' color-under-chart option and a separate set of four back marker
                            ' flags and formats.
                            VELBENO_Charts.VarianceAreaStandard(TxtDest.Text, TxtFront1.Text, TxtBack1.Text, CbxDataFrontPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex,
                                                            varianceType, CheckColorUnderChart.Checked, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, CheckPivotMarkersFront.Checked, formatindex1, formatindex1, formatindex1, formatindex1,
                                                            CheckPivotMarkersBack.Checked, CheckPivotMarkersBack.Checked, CheckPivotMarkersBack.Checked, CheckPivotMarkersBack.Checked, formatindex2, formatindex2, formatindex2, formatindex2,
                                                            CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex,
                                                            CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex,
                                                            TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text,
                                                            TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True, firstnum, secondnum, lookupfield1, lookupfield2,
                                                            CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                    End Select


                Else 'NOT PIVOT

                    ' The first front and back ranges are always validated. Ranges 2 to 4 are
                    ' validated only when their check box is ticked. The combo text is passed as
                    ' DataCheck's second argument, axis ranges use "X" and the destination uses
                    ' "DEST".
                    If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then
                        Exit Try
                    End If

                    If CheckFront2.Checked Then
                        If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckFront3.Checked Then
                        If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckFront4.Checked Then
                        If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then
                            Exit Try
                        End If
                    End If

                    If Not DataCheck(TxtBack1.Text, CbxBack1.Text) Then
                        Exit Try
                    End If

                    If CheckBack2.Checked Then
                        If Not DataCheck(TxtBack2.Text, CbxBack2.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckBack3.Checked Then
                        If Not DataCheck(TxtBack3.Text, CbxBack3.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckBack4.Checked Then
                        If Not DataCheck(TxtBack4.Text, CbxBack4.Text) Then
                            Exit Try
                        End If
                    End If

                    ' Validation order is front, back, axis, destination, then markers. The user
                    ' sees only the first problem found.
                    If CheckAxis1.Checked Then
                        If Not DataCheck(TxtXaxis1.Text, "X") Then
                            Exit Try
                        End If
                    End If
                    If CheckAxis2.Checked Then
                        If Not DataCheck(TxtXaxis2.Text, "X") Then
                            Exit Try
                        End If
                    End If
                    If CheckAxis3.Checked Then
                        If Not DataCheck(TxtXaxis3.Text, "X") Then
                            Exit Try
                        End If
                    End If
                    If CheckAxis4.Checked Then
                        If Not DataCheck(TxtXaxis4.Text, "X") Then
                            Exit Try
                        End If
                    End If

                    If Not DataCheck(TxtDest.Text, "DEST") Then
                        Exit Try
                    End If

                    ' A marker format is checked only for series whose marker box is ticked.
                    If CheckMarkersFront1.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersFront1.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersFront2.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersFront2.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersFront3.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersFront3.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersFront4.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersFront4.Text) Then
                            Exit Try
                        End If
                    End If

                    If CheckMarkersBack1.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersBack1.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersBack2.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersBack2.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersBack3.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersBack3.Text) Then
                            Exit Try
                        End If
                    End If
                    If CheckMarkersBack4.Checked Then
                        If Not MarkerCheck(CbxFormatMarkersBack4.Text) Then
                            Exit Try
                        End If
                    End If

                    ' From here on only ticked ranges count, unlike the pre-check above. Example:
                    ' front A1:A12 (12 cells) against back B1:B6 plus B7:B12 (12 cells) passes,
                    ' while 12 against 10 stops.
                    xlRange = xlApp.Range(TxtFront1.Text)
                    xlChildRange = xlRange.Cells
                    Dim frontCellTotal As Integer = xlChildRange.Count
                    xlChildRange = Nothing
                    xlRange = Nothing
                    If CheckFront2.Checked Then
                        xlRange = xlApp.Range(TxtFront2.Text)
                        xlChildRange = xlRange.Cells
                        frontCellTotal = frontCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If
                    If CheckFront3.Checked Then
                        xlRange = xlApp.Range(TxtFront3.Text)
                        xlChildRange = xlRange.Cells
                        frontCellTotal = frontCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If
                    If CheckFront4.Checked Then
                        xlRange = xlApp.Range(TxtFront4.Text)
                        xlChildRange = xlRange.Cells
                        frontCellTotal = frontCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If

                    xlRange = xlApp.Range(TxtBack1.Text)
                    xlChildRange = xlRange.Cells
                    Dim backCellTotal As Integer = xlChildRange.Count
                    xlChildRange = Nothing
                    xlRange = Nothing
                    If CheckBack2.Checked Then
                        xlRange = xlApp.Range(TxtBack2.Text)
                        xlChildRange = xlRange.Cells
                        backCellTotal = backCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If
                    If CheckBack3.Checked Then
                        xlRange = xlApp.Range(TxtBack3.Text)
                        xlChildRange = xlRange.Cells
                        backCellTotal = backCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If
                    If CheckBack4.Checked Then
                        xlRange = xlApp.Range(TxtBack4.Text)
                        xlChildRange = xlRange.Cells
                        backCellTotal = backCellTotal + xlChildRange.Count
                        xlChildRange = Nothing
                        xlRange = Nothing
                    End If

                    ' Front and back need the same total cell count, because the variance is drawn
                    ' between them.
                    If frontCellTotal <> backCellTotal Then
                        MsgBox(VELBENO_Language.MsgTextBoxNotEqualVarCellsNumber, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        ' Chk is set before leaving, but the Finally block sets it back to False.
                        Chk = True
                        Exit Try
                    End If

                    ' These lists compact the chosen items so the positional arguments always fill
                    ' from the first slot. Slots with nothing assigned keep their default: Nothing
                    ' for strings, 0 for integers and False for booleans.
                    Dim listfront As New List(Of String)
                    Dim listback As New List(Of String)

                    Dim listremotefrontindex As New List(Of Integer)
                    Dim listremotebackindex As New List(Of Integer)

                    Dim listfrontmarker As New List(Of Boolean) 'xla
                    Dim listbackmarker As New List(Of Boolean) 'xla

                    Dim listfrontmarkerindex As New List(Of Integer)
                    Dim listbackmarkerindex As New List(Of Integer)

                    Dim listxaxis As New List(Of String)

                    listfront.Add(TxtFront1.Text)
                    ' Inclusion needs both a ticked box and a non-empty address. If Front2 is
                    ' skipped but Front3 is ticked, Front3's address becomes frontrange2.
                    If CheckFront2.Checked And TxtFront2.Text <> "" Then
                        listfront.Add(TxtFront2.Text)
                    End If
                    If CheckFront3.Checked And TxtFront3.Text <> "" Then
                        listfront.Add(TxtFront3.Text)
                    End If
                    If CheckFront4.Checked And TxtFront4.Text <> "" Then
                        listfront.Add(TxtFront4.Text)
                    End If
                    Dim frontrange1 As String
                    Dim frontrange2 As String
                    Dim frontrange3 As String
                    Dim frontrange4 As String
                    ' Copies list entries into the four fixed variables by position. The loop runs
                    ' only as far as the list length, so unused ranges stay Nothing.
                    For i As Integer = 1 To listfront.Count
                        Select Case i
                            Case 1
                                frontrange1 = listfront.Item(0)
                            Case 2
                                frontrange2 = listfront.Item(1)
                            Case 3
                                frontrange3 = listfront.Item(2)
                            Case 4
                                frontrange4 = listfront.Item(3)
                        End Select
                    Next

                    listback.Add(TxtBack1.Text)
                    If CheckBack2.Checked And TxtBack2.Text <> "" Then
                        listback.Add(TxtBack2.Text)
                    End If
                    If CheckBack3.Checked And TxtBack3.Text <> "" Then
                        listback.Add(TxtBack3.Text)
                    End If
                    If CheckBack4.Checked And TxtBack4.Text <> "" Then
                        listback.Add(TxtBack4.Text)
                    End If
                    Dim backrange1 As String
                    Dim backrange2 As String
                    Dim backrange3 As String
                    Dim backrange4 As String
                    For i As Integer = 1 To listback.Count
                        Select Case i
                            Case 1
                                backrange1 = listback.Item(0)
                            Case 2
                                backrange2 = listback.Item(1)
                            Case 3
                                backrange3 = listback.Item(2)
                            Case 4
                                backrange4 = listback.Item(3)
                        End Select
                    Next

                    ' Only the combo's own selection decides inclusion here, not the matching
                    ' check box. Example: CbxFront1 = 1, CbxFront2 unselected and CbxFront3 = 4
                    ' give remotefrontindex1 = 1 and remotefrontindex2 = 4, while indexes 3 and 4
                    ' stay 0.
                    If CbxFront1.SelectedIndex >= 0 Then
                        listremotefrontindex.Add(CbxFront1.SelectedIndex)
                    End If
                    If CbxFront2.SelectedIndex >= 0 Then
                        listremotefrontindex.Add(CbxFront2.SelectedIndex)
                    End If
                    If CbxFront3.SelectedIndex >= 0 Then
                        listremotefrontindex.Add(CbxFront3.SelectedIndex)
                    End If
                    If CbxFront4.SelectedIndex >= 0 Then
                        listremotefrontindex.Add(CbxFront4.SelectedIndex)
                    End If
                    Dim remotefrontindex1 As Integer
                    Dim remotefrontindex2 As Integer
                    Dim remotefrontindex3 As Integer
                    Dim remotefrontindex4 As Integer
                    For i As Integer = 1 To listremotefrontindex.Count
                        Select Case i
                            Case 1
                                remotefrontindex1 = listremotefrontindex.Item(0)
                            Case 2
                                remotefrontindex2 = listremotefrontindex.Item(1)
                            Case 3
                                remotefrontindex3 = listremotefrontindex.Item(2)
                            Case 4
                                remotefrontindex4 = listremotefrontindex.Item(3)
                        End Select
                    Next

                    ' Back indexes are compacted the same way, independently of the front ones.
                    If CbxBack1.SelectedIndex >= 0 Then
                        listremotebackindex.Add(CbxBack1.SelectedIndex)
                    End If
                    If CbxBack2.SelectedIndex >= 0 Then
                        listremotebackindex.Add(CbxBack2.SelectedIndex)
                    End If
                    If CbxBack3.SelectedIndex >= 0 Then
                        listremotebackindex.Add(CbxBack3.SelectedIndex)
                    End If
                    If CbxBack4.SelectedIndex >= 0 Then
                        listremotebackindex.Add(CbxBack4.SelectedIndex)
                    End If
                    Dim remotebackindex1 As Integer
                    Dim remotebackindex2 As Integer
                    Dim remotebackindex3 As Integer
                    Dim remotebackindex4 As Integer
                    For i As Integer = 1 To listremotebackindex.Count
                        Select Case i
                            Case 1
                                remotebackindex1 = listremotebackindex.Item(0)
                            Case 2
                                remotebackindex2 = listremotebackindex.Item(1)
                            Case 3
                                remotebackindex3 = listremotebackindex.Item(2)
                            Case 4
                                remotebackindex4 = listremotebackindex.Item(3)
                        End Select
                    Next

                    ' Only True values are added, so the result is a run of True flags at the
                    ' front. Example: markers 2 and 4 ticked give frontmarker1 and frontmarker2
                    ' True and the other two False.
                    If CheckMarkersFront1.Checked Then
                        listfrontmarker.Add(CheckMarkersFront1.Checked)
                    End If
                    If CheckMarkersFront2.Checked Then
                        listfrontmarker.Add(CheckMarkersFront2.Checked)
                    End If
                    If CheckMarkersFront3.Checked Then
                        listfrontmarker.Add(CheckMarkersFront3.Checked)
                    End If
                    If CheckMarkersFront4.Checked Then
                        listfrontmarker.Add(CheckMarkersFront4.Checked)
                    End If
                    Dim frontmarker1 As Boolean
                    Dim frontmarker2 As Boolean
                    Dim frontmarker3 As Boolean
                    Dim frontmarker4 As Boolean
                    For i As Integer = 1 To listfrontmarker.Count
                        Select Case i
                            Case 1
                                frontmarker1 = listfrontmarker.Item(0)
                            Case 2
                                frontmarker2 = listfrontmarker.Item(1)
                            Case 3
                                frontmarker3 = listfrontmarker.Item(2)
                            Case 4
                                frontmarker4 = listfrontmarker.Item(3)
                        End Select
                    Next

                    ' Back marker flags are compacted the same way. Only the standard chart call
                    ' reads them.
                    If CheckMarkersBack1.Checked Then
                        listbackmarker.Add(CheckMarkersBack1.Checked)
                    End If
                    If CheckMarkersBack2.Checked Then
                        listbackmarker.Add(CheckMarkersBack2.Checked)
                    End If
                    If CheckMarkersBack3.Checked Then
                        listbackmarker.Add(CheckMarkersBack3.Checked)
                    End If
                    If CheckMarkersBack4.Checked Then
                        listbackmarker.Add(CheckMarkersBack4.Checked)
                    End If
                    Dim backmarker1 As Boolean
                    Dim backmarker2 As Boolean
                    Dim backmarker3 As Boolean
                    Dim backmarker4 As Boolean
                    For i As Integer = 1 To listbackmarker.Count
                        Select Case i
                            Case 1
                                backmarker1 = listbackmarker.Item(0)
                            Case 2
                                backmarker2 = listbackmarker.Item(1)
                            Case 3
                                backmarker3 = listbackmarker.Item(2)
                            Case 4
                                backmarker4 = listbackmarker.Item(3)

                        End Select
                    Next

                    ' A selected marker format is collected whether or not its marker box is
                    ' ticked.
                    If CbxFormatMarkersFront1.SelectedIndex >= 0 Then
                        listfrontmarkerindex.Add(CbxFormatMarkersFront1.SelectedIndex)
                    End If
                    If CbxFormatMarkersFront2.SelectedIndex >= 0 Then
                        listfrontmarkerindex.Add(CbxFormatMarkersFront2.SelectedIndex)
                    End If
                    If CbxFormatMarkersFront3.SelectedIndex >= 0 Then
                        listfrontmarkerindex.Add(CbxFormatMarkersFront3.SelectedIndex)
                    End If
                    If CbxFormatMarkersFront4.SelectedIndex >= 0 Then
                        listfrontmarkerindex.Add(CbxFormatMarkersFront4.SelectedIndex)
                    End If
                    Dim frontMarkerFormat1 As Integer = 0
                    Dim frontMarkerFormat2 As Integer = 0
                    Dim frontMarkerFormat3 As Integer = 0
                    Dim frontMarkerFormat4 As Integer = 0
                    ' The loop starts at 0 on purpose. Case 0 first marks all four slots -1, then
                    ' cases 1 to Count overwrite them in order. Example: selected indexes 3 and 5
                    ' give 3, 5, -1, -1. An empty list leaves all four at -1.
                    For i As Integer = 0 To listfrontmarkerindex.Count
                        Select Case i
                            Case 0
                                frontMarkerFormat1 = -1
                                frontMarkerFormat2 = -1
                                frontMarkerFormat3 = -1
                                frontMarkerFormat4 = -1
                            Case 1
                                frontMarkerFormat1 = listfrontmarkerindex.Item(0)
                            Case 2
                                frontMarkerFormat2 = listfrontmarkerindex.Item(1)
                            Case 3
                                frontMarkerFormat3 = listfrontmarkerindex.Item(2)
                            Case 4
                                frontMarkerFormat4 = listfrontmarkerindex.Item(3)
                        End Select
                    Next

                    If CbxFormatMarkersBack1.SelectedIndex >= 0 Then
                        listbackmarkerindex.Add(CbxFormatMarkersBack1.SelectedIndex)
                    End If
                    If CbxFormatMarkersBack2.SelectedIndex >= 0 Then
                        listbackmarkerindex.Add(CbxFormatMarkersBack2.SelectedIndex)
                    End If
                    If CbxFormatMarkersBack3.SelectedIndex >= 0 Then
                        listbackmarkerindex.Add(CbxFormatMarkersBack3.SelectedIndex)
                    End If
                    If CbxFormatMarkersBack4.SelectedIndex >= 0 Then
                        listbackmarkerindex.Add(CbxFormatMarkersBack4.SelectedIndex)
                    End If
                    Dim backMarkerFormat1 As Integer = 0
                    Dim backMarkerFormat2 As Integer = 0
                    Dim backMarkerFormat3 As Integer = 0
                    Dim backMarkerFormat4 As Integer = 0
                    ' Same -1 sentinel scheme for the back marker formats.
                    For i As Integer = 0 To listbackmarkerindex.Count
                        Select Case i
                            Case 0
                                backMarkerFormat1 = -1
                                backMarkerFormat2 = -1
                                backMarkerFormat3 = -1
                                backMarkerFormat4 = -1
                            Case 1
                                backMarkerFormat1 = listbackmarkerindex.Item(0)
                            Case 2
                                backMarkerFormat2 = listbackmarkerindex.Item(1)
                            Case 3
                                backMarkerFormat3 = listbackmarkerindex.Item(2)
                            Case 4
                                backMarkerFormat4 = listbackmarkerindex.Item(3)
                        End Select
                    Next


                    ' Axis addresses are compacted like the ranges. Unused axis parameters stay
                    ' Nothing.
                    If CheckAxis1.Checked And TxtXaxis1.Text <> "" Then
                        listxaxis.Add(TxtXaxis1.Text)
                    End If
                    If CheckAxis2.Checked And TxtXaxis2.Text <> "" Then
                        listxaxis.Add(TxtXaxis2.Text)
                    End If
                    If CheckAxis3.Checked And TxtXaxis3.Text <> "" Then
                        listxaxis.Add(TxtXaxis3.Text)
                    End If
                    If CheckAxis4.Checked And TxtXaxis4.Text <> "" Then
                        listxaxis.Add(TxtXaxis4.Text)
                    End If
                    Dim axisparam1 As String
                    Dim axisparam2 As String
                    Dim axisparam3 As String
                    Dim axisparam4 As String
                    For i As Integer = 1 To listxaxis.Count
                        Select Case i
                            Case 1
                                axisparam1 = listxaxis.Item(0)
                            Case 2
                                axisparam2 = listxaxis.Item(1)
                            Case 3
                                axisparam3 = listxaxis.Item(2)
                            Case 4
                                axisparam4 = listxaxis.Item(3)
                        End Select
                    Next

                    ' Any marker format still -1 takes the data format index in the same slot.
                    ' Continuing the example, slots 3 and 4 become remotefrontindex3 and
                    ' remotefrontindex4, or 0 if those were unset. Slot positions are compacted
                    ' separately in each list, so slot n need not come from the same form row in
                    ' both lists.
                    If frontMarkerFormat1 = -1 Then
                        frontMarkerFormat1 = remotefrontindex1
                    End If
                    If frontMarkerFormat2 = -1 Then
                        frontMarkerFormat2 = remotefrontindex2
                    End If
                    If frontMarkerFormat3 = -1 Then
                        frontMarkerFormat3 = remotefrontindex3
                    End If
                    If frontMarkerFormat4 = -1 Then
                        frontMarkerFormat4 = remotefrontindex4
                    End If
                    If backMarkerFormat1 = -1 Then
                        backMarkerFormat1 = remotebackindex1
                    End If
                    If backMarkerFormat2 = -1 Then
                        backMarkerFormat2 = remotebackindex2
                    End If
                    If backMarkerFormat3 = -1 Then
                        backMarkerFormat3 = remotebackindex3
                    End If
                    If backMarkerFormat4 = -1 Then
                        backMarkerFormat4 = remotebackindex4
                    End If


                    ' Standard mode passes False for the pivot flag, empty strings for both
                    ' bracket values and both lookup fields, and False for grand total, smart sort
                    ' and axis pivot.
                    Select Case ChartTypeName
                        Case "ZERO"
                            ' The zero-line call receives the front marker settings but no back
                            ' marker flags or formats.
                            VELBENO_Charts.VarianceAreaZeroLine(TxtDest.Text, frontrange1, backrange1, remotefrontindex1, remotebackindex1,
                                                            varianceType, frontmarker1, frontmarker2, frontmarker3, frontmarker4,
                                                            frontMarkerFormat1, frontMarkerFormat2, frontMarkerFormat3, frontMarkerFormat4,
                                                            remotefrontindex2, remotefrontindex3, remotefrontindex4,
                                                            remotebackindex2, remotebackindex3, remotebackindex4,
                                                            frontrange2, frontrange3, frontrange4,
                                                            backrange2, backrange3, backrange4,
                                                            axisparam1, axisparam2, axisparam3, axisparam4,
                                                            False, "", "", "", "", False, False, False)

                        Case "STANDARD"
                            VELBENO_Charts.VarianceAreaStandard(TxtDest.Text, frontrange1, backrange1, remotefrontindex1, remotebackindex1,
                                                            varianceType, CheckColorUnderChart.Checked, frontmarker1, frontmarker2, frontmarker3, frontmarker4,
                                                            frontMarkerFormat1, frontMarkerFormat2, frontMarkerFormat3, frontMarkerFormat4, backmarker1, backmarker2, backmarker3, backmarker4,
                                                            backMarkerFormat1, backMarkerFormat2, backMarkerFormat3, backMarkerFormat4,
                                                            remotefrontindex2, remotefrontindex3, remotefrontindex4,
                                                            remotebackindex2, remotebackindex3, remotebackindex4,
                                                            frontrange2, frontrange3, frontrange4,
                                                            backrange2, backrange3, backrange4,
                                                            axisparam1, axisparam2, axisparam3, axisparam4,
                                                            False, "", "", "", "", False, False, False)

                    End Select

                End If

            Else
                ' Reached only when the destination lies in a pivot. Chk is set here, and like
                ' every other path it is reset in Finally.
                Chk = True
            End If

        Catch ex As Exception
            ' Catches every failure in the Try block, including unparsable addresses and too few
            ' bracketed parts in the pivot name, and shows one generic message instead of passing
            ' the exception on.
            Log.Error(ex, "Exception during column chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Finally
            ' Runs after every exit from the Try block, including each early Exit Try.
            VELBENO_Language.isSpecialProcedureOn = False
            ' Set True even on paths that never switched it off, such as the protection exit.
            xlApp.ScreenUpdating = True

            ' Releases the two working range references, which are non-Nothing only if an
            ' exception interrupted a count, then the sheet and workbook taken at the start.
            VELBENO_COM.Release(xlRange)
            VELBENO_COM.Release(xlChildRange)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlWb)
            ' Chk always ends this handler as False, so the True values set before earlier exits
            ' last only until this line.
            Chk = False
        End Try

        ' Reached on every path, because Exit Try resumes after End Try once Finally has run.
        Log.InfoExtended("END", NameOf(BtnCreate_Click), 1786)

    End Sub

#End Region


End Class
