Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Text.RegularExpressions
Imports NLog
Imports ObroVik.MSO
Imports ObroVik.XL

Imports System.Windows.Forms.Integration
Imports System.Windows.Controls
Imports System.Windows

Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every validation failure leaves through Exit Try, never Return. The Finally block therefore
    ''' always clears the special-procedure flag, turns screen updating back on and releases the COM
    ''' references.
    ''' </summary>
    Private Sub BtnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")

        ' These lines run before the Try. A failure here is neither logged by the Catch nor
        ' followed by the Finally.
        Dim myXL As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        ' ActiveWorkbook and ActiveSheet are read once, when the button is pressed. The protection
        ' test below looks only at this workbook and this sheet. It does not look at the sheets
        ' named in the range boxes or in the destination box. If no workbook is open, myWb is
        ' Nothing. Reading ProtectWindows inside the Try then raises an exception, which the Catch
        ' logs and reports.
        Dim myWb As Excel.Workbook = myXL.ActiveWorkbook
        ' Rng is declared outside the Try so the Finally can release it on any path.
        Dim myWs As Excel.Worksheet = myXL.ActiveSheet, Rng As Excel.Range = Nothing
        ' Inside the Try the steps run in this order: the protection test, then the length test
        ' (range mode only), then the pivot-in-selection test, then
        ' VELBENO_CalculationSheet.Create. After that, screen updating is turned off and the
        ' mode-specific validation runs before the chart call. Because Create runs first, it has
        ' already been called when a later DataCheck or MarkerCheck stops the run.
        Try
            ' The flag stays on for the whole run. It is cleared in the Finally on every exit
            ' path, including exceptions.
            VELBENO_Language.isSpecialProcedureOn = True

            'returns an error message if the workbook contains some forms of protection
            If myWb.ProtectWindows Or myWb.ProtectStructure Or myWs.ProtectContents Or myWs.ProtectDrawingObjects Or myWs.ProtectScenarios Then
                ' Leaving here, before ScreenUpdating is turned off, makes no change to the
                ' workbook. Any one of the five protection flags is enough to stop the run.
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE) : Exit Try
            End If

            'checks that the limits of the X axis do not exceed the limits of the serial
            If Not RadioPivot.Checked Then
                ' There is one counter per series group, each summing the cells of up to four
                ' ranges. CntMax and CntXaxis are kept separately for the comparison below.
                Dim Cnt1 As Integer = 0
                ' A counter stays at 0 when all four boxes of its group are empty. Such a group
                ' adds nothing to the maximum taken below.
                Dim Cnt2 As Integer = 0
                Dim Cnt3 As Integer = 0
                Dim Cnt4 As Integer = 0
                Dim Cnt5 As Integer = 0
                Dim Cnt6 As Integer = 0
                ' CntMax is 0 when every series box is empty. Any non-empty axis box then gives
                ' CntXaxis above 0 and is refused with the too-long message. That happens before
                ' DataCheck ever sees the empty first series.
                Dim CntMax As Integer = 0
                ' CntXaxis stays 0 when all four axis boxes are empty. Since 0 is never greater
                ' than CntMax, a chart with no axis ranges always passes the length test.
                Dim CntXaxis As Integer = 0

                ' Counting looks only at whether the text box is empty; the CheckLine boxes play
                ' no part here. Each non-empty address is resolved with Range. An address Excel
                ' can't resolve throws, and the run ends in the Catch with a message.
                If Not TxtLine11.Text = "" Then
                    ' Application.Range resolves an address without a sheet name against the
                    ' active sheet, so "A1:A10" counts cells on whatever sheet is active. If Count
                    ' throws after Range has succeeded, Rng still holds the reference, and only
                    ' the Finally releases it.
                    Rng = myXL.Range(TxtLine11.Text)
                    ' Count counts cells, not rows. "A1:A10" adds 10, but a two-column block
                    ' "A1:B10" adds 20. A two-column series therefore raises its group total twice
                    ' as fast as a one-column series of the same height.
                    Cnt1 = Cnt1 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine12.Text = "" Then
                    ' The second to fourth boxes of a group add to the same counter as the first
                    ' box. The group total is the sum of its ranges, not the longest of them.
                    ' Example: A1:A5 in box 11 and A6:A9 in box 12 give Cnt1 = 5 + 4 = 9.
                    Rng = myXL.Range(TxtLine12.Text)
                    Cnt1 = Cnt1 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine13.Text = "" Then
                    Rng = myXL.Range(TxtLine13.Text)
                    Cnt1 = Cnt1 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine14.Text = "" Then
                    Rng = myXL.Range(TxtLine14.Text)
                    Cnt1 = Cnt1 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Group 2 feeds only Cnt2. Ranges from different groups never add together; they
                ' meet only in the Math.Max below.
                If Not TxtLine21.Text = "" Then
                    Rng = myXL.Range(TxtLine21.Text)
                    Cnt2 = Cnt2 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine22.Text = "" Then
                    Rng = myXL.Range(TxtLine22.Text)
                    Cnt2 = Cnt2 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine23.Text = "" Then
                    Rng = myXL.Range(TxtLine23.Text)
                    Cnt2 = Cnt2 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine24.Text = "" Then
                    Rng = myXL.Range(TxtLine24.Text)
                    Cnt2 = Cnt2 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Group 3 follows the same rule and sums boxes 31 to 34 into Cnt3.
                If Not TxtLine31.Text = "" Then
                    Rng = myXL.Range(TxtLine31.Text)
                    Cnt3 = Cnt3 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine32.Text = "" Then
                    Rng = myXL.Range(TxtLine32.Text)
                    Cnt3 = Cnt3 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine33.Text = "" Then
                    Rng = myXL.Range(TxtLine33.Text)
                    Cnt3 = Cnt3 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine34.Text = "" Then
                    Rng = myXL.Range(TxtLine34.Text)
                    Cnt3 = Cnt3 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Group 4 sums boxes 41 to 44 into Cnt4. Any non-empty text is counted, even when
                ' its CheckLine box is unticked and the series will later be left out of the
                ' chart.
                If Not TxtLine41.Text = "" Then
                    Rng = myXL.Range(TxtLine41.Text)
                    Cnt4 = Cnt4 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine42.Text = "" Then
                    Rng = myXL.Range(TxtLine42.Text)
                    Cnt4 = Cnt4 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine43.Text = "" Then
                    Rng = myXL.Range(TxtLine43.Text)
                    Cnt4 = Cnt4 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine44.Text = "" Then
                    Rng = myXL.Range(TxtLine44.Text)
                    Cnt4 = Cnt4 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Group 5 sums boxes 51 to 54 into Cnt5. An address Excel cannot read in any of
                ' them ends the run in the Catch before the length comparison is reached.
                If Not TxtLine51.Text = "" Then
                    Rng = myXL.Range(TxtLine51.Text)
                    Cnt5 = Cnt5 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine52.Text = "" Then
                    Rng = myXL.Range(TxtLine52.Text)
                    Cnt5 = Cnt5 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine53.Text = "" Then
                    Rng = myXL.Range(TxtLine53.Text)
                    Cnt5 = Cnt5 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine54.Text = "" Then
                    Rng = myXL.Range(TxtLine54.Text)
                    Cnt5 = Cnt5 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Group 6 is the last group. Cnt6 is the innermost argument of the nested Math.Max
                ' below.
                If Not TxtLine61.Text = "" Then
                    Rng = myXL.Range(TxtLine61.Text)
                    Cnt6 = Cnt6 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine62.Text = "" Then
                    Rng = myXL.Range(TxtLine62.Text)
                    Cnt6 = Cnt6 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine63.Text = "" Then
                    Rng = myXL.Range(TxtLine63.Text)
                    Cnt6 = Cnt6 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtLine64.Text = "" Then
                    Rng = myXL.Range(TxtLine64.Text)
                    Cnt6 = Cnt6 + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' CntMax is the cell count of the longest group. Example: group 1 with A1:A10 and
                ' A11:A15 gives 15, group 2 with C1:C12 gives 12, so CntMax = 15. An X axis of
                ' B1:B20 (20 cells) is then rejected.
                CntMax = Math.Max(Cnt1, Math.Max(Cnt2, Math.Max(Cnt3, Math.Max(Cnt4, Math.Max(Cnt5, Cnt6)))))

                ' Like the series counts, the axis count ignores the CheckAxis boxes. An address
                ' typed in an unticked axis box still adds to CntXaxis and can stop the run, even
                ' though that box is later left out of the chart. The four axis boxes are summed:
                ' B1:B10 in box 1 and C1:C10 in box 2 give CntXaxis = 20.
                If Not TxtXaxis1.Text = "" Then
                    Rng = myXL.Range(TxtXaxis1.Text)
                    CntXaxis = CntXaxis + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtXaxis2.Text = "" Then
                    Rng = myXL.Range(TxtXaxis2.Text)
                    CntXaxis = CntXaxis + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtXaxis3.Text = "" Then
                    Rng = myXL.Range(TxtXaxis3.Text)
                    CntXaxis = CntXaxis + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If
                If Not TxtXaxis4.Text = "" Then
                    Rng = myXL.Range(TxtXaxis4.Text)
                    CntXaxis = CntXaxis + Rng.Count : VELBENO_COM.Release(Rng) : Rng = Nothing
                End If

                ' Only an axis strictly longer than the longest group is refused; an equal or
                ' shorter axis passes. In pivot mode this whole check is skipped.
                If CntXaxis > CntMax Then
                    ' The axis is compared only with the longest group. An axis of 15 cells passes
                    ' with groups of 15 and 12 cells, although group 2 is shorter than the axis.
                    ' This exit comes before the calculation-sheet step and before ScreenUpdating
                    ' is turned off.
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE) : Exit Try
                End If
            End If

            'returns an error message if there is a pivot table in the selection
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then Chk = True : Exit Try

            ' "Create" can create the calculation sheet if not present
            VELBENO_CalculationSheet.Create()

            'error management results
            myXL.ScreenUpdating = False

            ' In both branches the first check that returns False ends the run, and every later
            ' check is skipped.
            If Me.RadioPivot.Checked Then

                'Error management and user information
                If PivotCheck() = False Then Exit Try
                ' Pivot mode validates PivotCheck first, then the destination, then only the
                ' markers whose box is ticked.
                If DataCheck(TxtDest.Text, "DEST") = False Then Exit Try
                ' Each line is a nested single-line If. MarkerCheck runs only when that marker box
                ' is ticked, and a False result leaves at once. With boxes 1 and 3 ticked and box
                ' 1 failing, box 3 is never checked. MarkerCheck is given the combo box text, not
                ' its SelectedIndex.
                If Me.CheckPivotMarkers1.Checked Then If MarkerCheck(CbxPivotMarkersFormat1.Text) = False Then Exit Try
                If Me.CheckPivotMarkers2.Checked Then If MarkerCheck(CbxPivotMarkersFormat2.Text) = False Then Exit Try
                If Me.CheckPivotMarkers3.Checked Then If MarkerCheck(CbxPivotMarkersFormat3.Text) = False Then Exit Try
                If Me.CheckPivotMarkers4.Checked Then If MarkerCheck(CbxPivotMarkersFormat4.Text) = False Then Exit Try
                If Me.CheckPivotMarkers5.Checked Then If MarkerCheck(CbxPivotMarkersFormat5.Text) = False Then Exit Try
                If Me.CheckPivotMarkers6.Checked Then If MarkerCheck(CbxPivotMarkersFormat6.Text) = False Then Exit Try

                ' The lazy pattern captures the text between each pair of square brackets,
                ' stopping at the first closing bracket. Only the first two matches are used: "[A]
                ' [B]" gives PivotName1 = "A" and PivotName2 = "B". With fewer than two bracketed
                ' parts, Item(1) throws ArgumentOutOfRangeException. The Catch logs it and no
                ' chart is made.
                Dim Pattern As String = "\[(.*?)\]"
                ' Regex.Matches returns a lazily evaluated collection, so the pattern actually
                ' runs when Item(0) is first read. Text outside the brackets is ignored, and empty
                ' brackets "[]" match with an empty capture. Because each match stops at the first
                ' closing bracket, "[a[b]]" yields a single match with capture "a[b". Item(1) then
                ' throws.
                Dim matchResults As MatchCollection = Regex.Matches(CbxDataPivotName.Text, Pattern)
                ' PivotName1 and PivotName2 go to the chart call right after its True flag. The
                ' six titles follow them. The range branch fills these same eight positions with
                ' empty strings.
                Dim PivotName1 As String = matchResults.Item(0).Groups(1).Value,
                    PivotName2 As String = matchResults.Item(1).Groups(1).Value

                Dim PivotTitle1 As String,
                    PivotTitle2 As String,
                    PivotTitle3 As String,
                    PivotTitle4 As String,
                    PivotTitle5 As String,
                    PivotTitle6 As String

                ' Titles are taken as the raw combo text and this method does not check them. An
                ' empty combo box passes "", the same value the range branch passes in these
                ' positions.
                PivotTitle1 = Me.CbxDataPivotName1.Text
                PivotTitle2 = Me.CbxDataPivotName2.Text
                PivotTitle3 = Me.CbxDataPivotName3.Text
                PivotTitle4 = Me.CbxDataPivotName4.Text
                PivotTitle5 = Me.CbxDataPivotName5.Text
                PivotTitle6 = Me.CbxDataPivotName6.Text

                ' A marker format index of -1 means nothing is selected in that combo box. The
                ' lines below then use the line format of the same series instead. In the pivot
                ' call each of the six values is passed four times, once per slot of its group.
                ' The call reuses the argument layout of the range-based call, with every range
                ' argument left as an empty string.
                Dim PivotFormat1 As Integer = Me.CbxPivotMarkersFormat1.SelectedIndex,
                    PivotFormat2 As Integer = Me.CbxPivotMarkersFormat2.SelectedIndex,
                    PivotFormat3 As Integer = Me.CbxPivotMarkersFormat3.SelectedIndex,
                    PivotFormat4 As Integer = Me.CbxPivotMarkersFormat4.SelectedIndex,
                    PivotFormat5 As Integer = Me.CbxPivotMarkersFormat5.SelectedIndex,
                    PivotFormat6 As Integer = Me.CbxPivotMarkersFormat6.SelectedIndex

                ' After this fallback a PivotFormat value is -1 only when neither the marker nor
                ' the line combo box of that series has a selection.
                If PivotFormat1 = -1 Then PivotFormat1 = Me.CbxDataPivotFormat1.SelectedIndex
                ' Examples of the fallback. If the marker combo of series 2 has no selection (-1)
                ' and its line combo is at index 3, PivotFormat2 becomes 3. If the marker combo is
                ' at index 5, PivotFormat2 stays 5 whatever the line combo holds. The plain line
                ' format arguments of the call use CbxDataPivotFormat directly and are not
                ' affected.
                If PivotFormat2 = -1 Then PivotFormat2 = Me.CbxDataPivotFormat2.SelectedIndex
                If PivotFormat3 = -1 Then PivotFormat3 = Me.CbxDataPivotFormat3.SelectedIndex
                If PivotFormat4 = -1 Then PivotFormat4 = Me.CbxDataPivotFormat4.SelectedIndex
                If PivotFormat5 = -1 Then PivotFormat5 = Me.CbxDataPivotFormat5.SelectedIndex
                If PivotFormat6 = -1 Then PivotFormat6 = Me.CbxDataPivotFormat6.SelectedIndex

                'CHART CREATION
                VELBENO_Charts.Line(Me.TxtDest.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.CbxDataPivotFormat1.SelectedIndex, Me.CbxDataPivotFormat1.SelectedIndex, Me.CbxDataPivotFormat1.SelectedIndex, Me.CbxDataPivotFormat1.SelectedIndex, Me.CbxDataPivotFormat2.SelectedIndex, Me.CbxDataPivotFormat2.SelectedIndex, Me.CbxDataPivotFormat2.SelectedIndex, Me.CbxDataPivotFormat2.SelectedIndex, Me.CbxDataPivotFormat3.SelectedIndex, Me.CbxDataPivotFormat3.SelectedIndex, Me.CbxDataPivotFormat3.SelectedIndex, Me.CbxDataPivotFormat3.SelectedIndex, Me.CbxDataPivotFormat4.SelectedIndex, Me.CbxDataPivotFormat4.SelectedIndex, Me.CbxDataPivotFormat4.SelectedIndex, Me.CbxDataPivotFormat4.SelectedIndex, Me.CbxDataPivotFormat5.SelectedIndex, Me.CbxDataPivotFormat5.SelectedIndex, Me.CbxDataPivotFormat5.SelectedIndex, Me.CbxDataPivotFormat5.SelectedIndex, Me.CbxDataPivotFormat6.SelectedIndex, Me.CbxDataPivotFormat6.SelectedIndex, Me.CbxDataPivotFormat6.SelectedIndex, Me.CbxDataPivotFormat6.SelectedIndex,
                                    Me.CheckPivotMarkers1.Checked, Me.CheckPivotMarkers1.Checked, Me.CheckPivotMarkers1.Checked, Me.CheckPivotMarkers1.Checked,
                                    Me.CheckPivotMarkers2.Checked, Me.CheckPivotMarkers2.Checked, Me.CheckPivotMarkers2.Checked, Me.CheckPivotMarkers2.Checked,
                                    Me.CheckPivotMarkers3.Checked, Me.CheckPivotMarkers3.Checked, Me.CheckPivotMarkers3.Checked, Me.CheckPivotMarkers3.Checked,
                                    Me.CheckPivotMarkers4.Checked, Me.CheckPivotMarkers4.Checked, Me.CheckPivotMarkers4.Checked, Me.CheckPivotMarkers4.Checked,
                                    Me.CheckPivotMarkers5.Checked, Me.CheckPivotMarkers5.Checked, Me.CheckPivotMarkers5.Checked, Me.CheckPivotMarkers5.Checked,
                                    Me.CheckPivotMarkers6.Checked, Me.CheckPivotMarkers6.Checked, Me.CheckPivotMarkers6.Checked, Me.CheckPivotMarkers6.Checked,
                                    PivotFormat1, PivotFormat1, PivotFormat1, PivotFormat1, PivotFormat2, PivotFormat2, PivotFormat2, PivotFormat2,
                                    PivotFormat3, PivotFormat3, PivotFormat3, PivotFormat3, PivotFormat4, PivotFormat4, PivotFormat4, PivotFormat4,
                                    PivotFormat5, PivotFormat5, PivotFormat5, PivotFormat5, PivotFormat6, PivotFormat6, PivotFormat6, PivotFormat6,
                                    "", "", "", "", True, PivotName1, PivotName2,
                                    PivotTitle1, PivotTitle2, PivotTitle3, PivotTitle4, PivotTitle5, PivotTitle6,
                                    Me.CheckGrandTotal.Checked, Me.CheckSmartSort.Checked, Me.CheckAxisPivot.Checked)
                '-----------------------------------------------------------------------------------------

            Else
                'Error management and user information
                If DataCheck(TxtLine11.Text, CbxFormatLine11.Text) = False Then Exit Try
                ' TxtLine11 is checked just above without looking at CheckLine11, so the first
                ' series is always validated. The other ranges are validated only when their box
                ' is ticked.
                If Me.CheckLine12.Checked Then If DataCheck(TxtLine12.Text, CbxFormatLine12.Text) = False Then Exit Try
                ' Here the second argument of DataCheck is the line format combo text of the same
                ' series. The axis checks pass the fixed string "X" in that position, and the
                ' destination check passes "DEST".
                If Me.CheckLine13.Checked Then If DataCheck(TxtLine13.Text, CbxFormatLine13.Text) = False Then Exit Try
                If Me.CheckLine14.Checked Then If DataCheck(TxtLine14.Text, CbxFormatLine14.Text) = False Then Exit Try

                ' In groups 2 to 6 every line is gated by its own CheckLine box. A ticked box with
                ' empty text still goes to DataCheck. Whatever DataCheck returns for it, the later
                ' "Not ... = """ tests keep that empty text out of the series lists.
                If Me.CheckLine21.Checked Then If DataCheck(TxtLine21.Text, CbxFormatLine21.Text) = False Then Exit Try
                If Me.CheckLine22.Checked Then If DataCheck(TxtLine22.Text, CbxFormatLine22.Text) = False Then Exit Try
                If Me.CheckLine23.Checked Then If DataCheck(TxtLine23.Text, CbxFormatLine23.Text) = False Then Exit Try
                If Me.CheckLine24.Checked Then If DataCheck(TxtLine24.Text, CbxFormatLine24.Text) = False Then Exit Try

                If Me.CheckLine31.Checked Then If DataCheck(TxtLine31.Text, CbxFormatLine31.Text) = False Then Exit Try
                If Me.CheckLine32.Checked Then If DataCheck(TxtLine32.Text, CbxFormatLine32.Text) = False Then Exit Try
                If Me.CheckLine33.Checked Then If DataCheck(TxtLine33.Text, CbxFormatLine33.Text) = False Then Exit Try
                If Me.CheckLine34.Checked Then If DataCheck(TxtLine34.Text, CbxFormatLine34.Text) = False Then Exit Try

                If Me.CheckLine41.Checked Then If DataCheck(TxtLine41.Text, CbxFormatLine41.Text) = False Then Exit Try
                If Me.CheckLine42.Checked Then If DataCheck(TxtLine42.Text, CbxFormatLine42.Text) = False Then Exit Try
                If Me.CheckLine43.Checked Then If DataCheck(TxtLine43.Text, CbxFormatLine43.Text) = False Then Exit Try
                If Me.CheckLine44.Checked Then If DataCheck(TxtLine44.Text, CbxFormatLine44.Text) = False Then Exit Try

                If Me.CheckLine51.Checked Then If DataCheck(TxtLine51.Text, CbxFormatLine51.Text) = False Then Exit Try
                If Me.CheckLine52.Checked Then If DataCheck(TxtLine52.Text, CbxFormatLine52.Text) = False Then Exit Try
                If Me.CheckLine53.Checked Then If DataCheck(TxtLine53.Text, CbxFormatLine53.Text) = False Then Exit Try
                If Me.CheckLine54.Checked Then If DataCheck(TxtLine54.Text, CbxFormatLine54.Text) = False Then Exit Try

                If Me.CheckLine61.Checked Then If DataCheck(TxtLine61.Text, CbxFormatLine61.Text) = False Then Exit Try
                If Me.CheckLine62.Checked Then If DataCheck(TxtLine62.Text, CbxFormatLine62.Text) = False Then Exit Try
                If Me.CheckLine63.Checked Then If DataCheck(TxtLine63.Text, CbxFormatLine63.Text) = False Then Exit Try
                If Me.CheckLine64.Checked Then If DataCheck(TxtLine64.Text, CbxFormatLine64.Text) = False Then Exit Try

                ' Marker checks run only after every line check has passed, so a line error is
                ' always reported first. A marker check depends only on its marker box. A ticked
                ' CheckMarkers13 with CheckLine13 unticked is still validated, although its value
                ' is dropped when the lists are built.
                If Me.CheckMarkers11.Checked Then If MarkerCheck(CbxFormatMarkers11.Text) = False Then Exit Try
                If Me.CheckMarkers12.Checked Then If MarkerCheck(CbxFormatMarkers12.Text) = False Then Exit Try
                If Me.CheckMarkers13.Checked Then If MarkerCheck(CbxFormatMarkers13.Text) = False Then Exit Try
                If Me.CheckMarkers14.Checked Then If MarkerCheck(CbxFormatMarkers14.Text) = False Then Exit Try

                If Me.CheckMarkers21.Checked Then If MarkerCheck(CbxFormatMarkers21.Text) = False Then Exit Try
                If Me.CheckMarkers22.Checked Then If MarkerCheck(CbxFormatMarkers22.Text) = False Then Exit Try
                If Me.CheckMarkers23.Checked Then If MarkerCheck(CbxFormatMarkers23.Text) = False Then Exit Try
                If Me.CheckMarkers24.Checked Then If MarkerCheck(CbxFormatMarkers24.Text) = False Then Exit Try

                ' Group 3 markers follow the same gating: ticked box, then MarkerCheck on the
                ' combo text, stopping at the first False.
                If Me.CheckMarkers31.Checked Then If MarkerCheck(CbxFormatMarkers31.Text) = False Then Exit Try
                If Me.CheckMarkers32.Checked Then If MarkerCheck(CbxFormatMarkers32.Text) = False Then Exit Try
                If Me.CheckMarkers33.Checked Then If MarkerCheck(CbxFormatMarkers33.Text) = False Then Exit Try
                If Me.CheckMarkers34.Checked Then If MarkerCheck(CbxFormatMarkers34.Text) = False Then Exit Try

                If Me.CheckMarkers41.Checked Then If MarkerCheck(CbxFormatMarkers41.Text) = False Then Exit Try
                If Me.CheckMarkers42.Checked Then If MarkerCheck(CbxFormatMarkers42.Text) = False Then Exit Try
                If Me.CheckMarkers43.Checked Then If MarkerCheck(CbxFormatMarkers43.Text) = False Then Exit Try
                If Me.CheckMarkers44.Checked Then If MarkerCheck(CbxFormatMarkers44.Text) = False Then Exit Try

                If Me.CheckMarkers51.Checked Then If MarkerCheck(CbxFormatMarkers51.Text) = False Then Exit Try
                If Me.CheckMarkers52.Checked Then If MarkerCheck(CbxFormatMarkers52.Text) = False Then Exit Try
                If Me.CheckMarkers53.Checked Then If MarkerCheck(CbxFormatMarkers53.Text) = False Then Exit Try
                If Me.CheckMarkers54.Checked Then If MarkerCheck(CbxFormatMarkers54.Text) = False Then Exit Try

                ' Group 6 markers are the last marker checks. Only the axis and destination checks
                ' remain after them.
                If Me.CheckMarkers61.Checked Then If MarkerCheck(CbxFormatMarkers61.Text) = False Then Exit Try
                If Me.CheckMarkers62.Checked Then If MarkerCheck(CbxFormatMarkers62.Text) = False Then Exit Try
                If Me.CheckMarkers63.Checked Then If MarkerCheck(CbxFormatMarkers63.Text) = False Then Exit Try
                If Me.CheckMarkers64.Checked Then If MarkerCheck(CbxFormatMarkers64.Text) = False Then Exit Try

                ' Axis ranges are checked with kind "X" and the destination comes last. A bad
                ' destination is therefore reported only after every series, marker and axis check
                ' has passed.
                If CheckAxis1.Checked Then If DataCheck(TxtXaxis1.Text, "X") = False Then Exit Try
                ' Here, unlike the length test, an unticked axis box is skipped even when it holds
                ' text. A bad address in such a box can still stop the run earlier, through the
                ' Range call in the counting code.
                If CheckAxis2.Checked Then If DataCheck(TxtXaxis2.Text, "X") = False Then Exit Try
                If CheckAxis3.Checked Then If DataCheck(TxtXaxis3.Text, "X") = False Then Exit Try
                If CheckAxis4.Checked Then If DataCheck(TxtXaxis4.Text, "X") = False Then Exit Try

                ' The destination is checked last in range mode. Pivot mode checks it directly
                ' after PivotCheck.
                If DataCheck(TxtDest.Text, "DEST") = False Then Exit Try

                ' These slot variables match the fixed argument positions of the VELBENO_Charts.Line
                ' call below. Any slot left unfilled stays Nothing for strings, 0 for integers and
                ' False for booleans, and is passed that way.
                Dim StrLine As New Collections.Generic.List(Of String)
                Dim StrMt11 As String, StrMt12 As String, StrMt13 As String
                Dim StrMt21 As String, StrMt22 As String, StrMt23 As String, StrMt24 As String
                Dim StrMt31 As String, StrMt32 As String, StrMt33 As String, StrMt34 As String
                Dim StrMt41 As String, StrMt42 As String, StrMt43 As String, StrMt44 As String
                Dim StrMt51 As String, StrMt52 As String, StrMt53 As String, StrMt54 As String
                Dim StrMt61 As String, StrMt62 As String, StrMt63 As String, StrMt64 As String
                'used below for retrieve the name of series
                Dim StrNm11 As String, StrNm12 As String, StrNm13 As String
                Dim StrNm21 As String, StrNm22 As String, StrNm23 As String, StrNm24 As String
                Dim StrNm31 As String, StrNm32 As String, StrNm33 As String, StrNm34 As String
                Dim StrNm41 As String, StrNm42 As String, StrNm43 As String, StrNm44 As String
                Dim StrNm51 As String, StrNm52 As String, StrNm53 As String, StrNm54 As String
                Dim StrNm61 As String, StrNm62 As String, StrNm63 As String, StrNm64 As String

                ' Group 1 has three line-format slots, because TxtLine11 and CbxFormatLine11 are
                ' passed to the chart call directly. FmtLn11 to FmtLn13 therefore hold the formats
                ' of the kept boxes among 12 to 14, not of box 11. The StrNm slots of group 1 are
                ' shifted the same way.
                Dim FmtLn11 As Integer, FmtLn12 As Integer, FmtLn13 As Integer
                Dim FmtLn21 As Integer, FmtLn22 As Integer, FmtLn23 As Integer, FmtLn24 As Integer
                Dim FmtLn31 As Integer, FmtLn32 As Integer, FmtLn33 As Integer, FmtLn34 As Integer
                Dim FmtLn41 As Integer, FmtLn42 As Integer, FmtLn43 As Integer, FmtLn44 As Integer
                Dim FmtLn51 As Integer, FmtLn52 As Integer, FmtLn53 As Integer, FmtLn54 As Integer
                Dim FmtLn61 As Integer, FmtLn62 As Integer, FmtLn63 As Integer, FmtLn64 As Integer

                ' Group 1 has four marker-flag slots, unlike its three name and line slots.
                ' CheckPt1 always starts with the state of CheckMarkers11.
                Dim ChkMk11 As Boolean, ChkMk12 As Boolean, ChkMk13 As Boolean, ChkMk14 As Boolean
                Dim ChkMk21 As Boolean, ChkMk22 As Boolean, ChkMk23 As Boolean, ChkMk24 As Boolean
                Dim ChkMk31 As Boolean, ChkMk32 As Boolean, ChkMk33 As Boolean, ChkMk34 As Boolean
                Dim ChkMk41 As Boolean, ChkMk42 As Boolean, ChkMk43 As Boolean, ChkMk44 As Boolean
                Dim ChkMk51 As Boolean, ChkMk52 As Boolean, ChkMk53 As Boolean, ChkMk54 As Boolean
                Dim ChkMk61 As Boolean, ChkMk62 As Boolean, ChkMk63 As Boolean, ChkMk64 As Boolean

                ' Every PatFmt slot is set to -1 by Case 0 of its loop before any list value is
                ' copied in. An unfilled PatFmt slot therefore never keeps the default 0 that
                ' unfilled FmtLn slots keep.
                Dim PatFmt11 As Integer, PatFmt12 As Integer, PatFmt13 As Integer, PatFmt14 As Integer
                Dim PatFmt21 As Integer, PatFmt22 As Integer, PatFmt23 As Integer, PatFmt24 As Integer
                Dim PatFmt31 As Integer, PatFmt32 As Integer, PatFmt33 As Integer, PatFmt34 As Integer
                Dim PatFmt41 As Integer, PatFmt42 As Integer, PatFmt43 As Integer, PatFmt44 As Integer
                Dim PatFmt51 As Integer, PatFmt52 As Integer, PatFmt53 As Integer, PatFmt54 As Integer
                Dim PatFmt61 As Integer, PatFmt62 As Integer, PatFmt63 As Integer, PatFmt64 As Integer

                ' Ctg1 to Ctg4 take the kept axis ranges in box order and go last among the range
                ' arguments of the chart call.
                Dim Ctg1 As String, Ctg2 As String, Ctg3 As String, Ctg4 As String

                'collections defined for easy search values of checked check in error checks
                Dim Line2 As New Collections.Generic.List(Of String)
                ' Line2 to Line6 play for groups 2 to 6 the role that StrLine plays for group 1.
                ' Each holds the kept range texts of its group in box order, with gaps squeezed
                ' out.
                Dim Line3 As New Collections.Generic.List(Of String)
                Dim Line4 As New Collections.Generic.List(Of String)
                Dim Line5 As New Collections.Generic.List(Of String)
                Dim Line6 As New Collections.Generic.List(Of String)
                ' LineFormat lists hold SelectedIndex values. A kept series whose line combo has
                ' no selection contributes -1.
                Dim LineFormat1 As New Collections.Generic.List(Of Integer)
                Dim LineFormat2 As New Collections.Generic.List(Of Integer)
                Dim LineFormat3 As New Collections.Generic.List(Of Integer)
                Dim LineFormat4 As New Collections.Generic.List(Of Integer)
                Dim LineFormat5 As New Collections.Generic.List(Of Integer)
                Dim LineFormat6 As New Collections.Generic.List(Of Integer)
                ' CheckPt lists hold the marker box states. Their lengths match the Line lists,
                ' except that CheckPt1 has one extra leading entry for box 11.
                Dim CheckPt1 As New Collections.Generic.List(Of Boolean)
                Dim CheckPt2 As New Collections.Generic.List(Of Boolean)
                Dim CheckPt3 As New Collections.Generic.List(Of Boolean)
                Dim CheckPt4 As New Collections.Generic.List(Of Boolean)
                Dim CheckPt5 As New Collections.Generic.List(Of Boolean)
                Dim CheckPt6 As New Collections.Generic.List(Of Boolean)
                ' PatFormat lists hold marker combo indexes. As with CheckPt1, PatFormat1 has one
                ' extra leading entry for box 11.
                Dim PatFormat1 As New Collections.Generic.List(Of Integer)
                Dim PatFormat2 As New Collections.Generic.List(Of Integer)
                Dim PatFormat3 As New Collections.Generic.List(Of Integer)
                Dim PatFormat4 As New Collections.Generic.List(Of Integer)
                Dim PatFormat5 As New Collections.Generic.List(Of Integer)
                Dim PatFormat6 As New Collections.Generic.List(Of Integer)
                ' Xaxis holds the axis range texts that are both ticked and non-empty, in box
                ' order.
                Dim Xaxis As New Collections.Generic.List(Of String)

                ' StrLine holds only boxes 12 to 14; TxtLine11 is never added to it. Example:
                ' CheckLine12 unticked and box 13 ticked with "B1:B5" gives StrLine(0) = "B1:B5",
                ' so StrNm11 = "B1:B5".
                If Me.CheckLine12.Checked And Not Me.TxtLine12.Text = "" Then
                    StrLine.Add(Me.TxtLine12.Text)
                End If
                If Me.CheckLine13.Checked And Not Me.TxtLine13.Text = "" Then
                    StrLine.Add(Me.TxtLine13.Text)
                End If
                If Me.CheckLine14.Checked And Not Me.TxtLine14.Text = "" Then
                    StrLine.Add(Me.TxtLine14.Text)
                End If

                ' Example of compaction in group 2. Box 21 is unticked, box 22 is ticked with
                ' C1:C9, box 23 is ticked but empty, and box 24 is ticked with D1:D9. Line2 is
                ' then ["C1:C9", "D1:D9"], so StrNm21 = "C1:C9" and StrNm22 = "D1:D9".
                If Me.CheckLine21.Checked And Not Me.TxtLine21.Text = "" Then
                    Line2.Add(Me.TxtLine21.Text)
                End If
                If Me.CheckLine22.Checked And Not Me.TxtLine22.Text = "" Then
                    Line2.Add(Me.TxtLine22.Text)
                End If
                If Me.CheckLine23.Checked And Not Me.TxtLine23.Text = "" Then
                    Line2.Add(Me.TxtLine23.Text)
                End If
                If Me.CheckLine24.Checked And Not Me.TxtLine24.Text = "" Then
                    Line2.Add(Me.TxtLine24.Text)
                End If

                If Me.CheckLine31.Checked And Not Me.TxtLine31.Text = "" Then
                    Line3.Add(Me.TxtLine31.Text)
                End If
                If Me.CheckLine32.Checked And Not Me.TxtLine32.Text = "" Then
                    Line3.Add(Me.TxtLine32.Text)
                End If
                If Me.CheckLine33.Checked And Not Me.TxtLine33.Text = "" Then
                    Line3.Add(Me.TxtLine33.Text)
                End If
                If Me.CheckLine34.Checked And Not Me.TxtLine34.Text = "" Then
                    Line3.Add(Me.TxtLine34.Text)
                End If

                If Me.CheckLine41.Checked And Not Me.TxtLine41.Text = "" Then
                    Line4.Add(Me.TxtLine41.Text)
                End If
                If Me.CheckLine42.Checked And Not Me.TxtLine42.Text = "" Then
                    Line4.Add(Me.TxtLine42.Text)
                End If
                If Me.CheckLine43.Checked And Not Me.TxtLine43.Text = "" Then
                    Line4.Add(Me.TxtLine43.Text)
                End If
                If Me.CheckLine44.Checked And Not Me.TxtLine44.Text = "" Then
                    Line4.Add(Me.TxtLine44.Text)
                End If

                If Me.CheckLine51.Checked And Not Me.TxtLine51.Text = "" Then
                    Line5.Add(Me.TxtLine51.Text)
                End If
                If Me.CheckLine52.Checked And Not Me.TxtLine52.Text = "" Then
                    Line5.Add(Me.TxtLine52.Text)
                End If
                If Me.CheckLine53.Checked And Not Me.TxtLine53.Text = "" Then
                    Line5.Add(Me.TxtLine53.Text)
                End If
                If Me.CheckLine54.Checked And Not Me.TxtLine54.Text = "" Then
                    Line5.Add(Me.TxtLine54.Text)
                End If

                If Me.CheckLine61.Checked And Not Me.TxtLine61.Text = "" Then
                    Line6.Add(Me.TxtLine61.Text)
                End If
                If Me.CheckLine62.Checked And Not Me.TxtLine62.Text = "" Then
                    Line6.Add(Me.TxtLine62.Text)
                End If
                If Me.CheckLine63.Checked And Not Me.TxtLine63.Text = "" Then
                    Line6.Add(Me.TxtLine63.Text)
                End If
                If Me.CheckLine64.Checked And Not Me.TxtLine64.Text = "" Then
                    Line6.Add(Me.TxtLine64.Text)
                End If

                ' The Select Case copies list positions into the fixed slot variables. A list
                ' never holds more than three items in group 1 or four in the others, since only
                ' that many boxes feed it, so no case is missing.
                For i As Integer = 1 To StrLine.Count
                    ' Because i runs from 1 to Count and Case i reads Item(i - 1), each name slot
                    ' gets the list entry at the same position. There is no Case 4 for group 1,
                    ' since StrLine can hold at most three texts.
                    Select Case i
                        Case 1
                            StrNm11 = StrLine.Item(0)
                        Case 2
                            StrNm12 = StrLine.Item(1)
                        Case 3
                            StrNm13 = StrLine.Item(2)
                    End Select
                Next i
                ' With two kept ranges, Line2.Count is 2, so only StrNm21 and StrNm22 are set, and
                ' StrNm23 and StrNm24 go to the chart call as Nothing. With none kept, the loop
                ' body never runs.
                For i As Integer = 1 To Line2.Count
                    Select Case i
                        Case 1
                            StrNm21 = Line2.Item(0)
                        Case 2
                            StrNm22 = Line2.Item(1)
                        Case 3
                            StrNm23 = Line2.Item(2)
                        Case 4
                            StrNm24 = Line2.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To Line3.Count
                    Select Case i
                        Case 1
                            StrNm31 = Line3.Item(0)
                        Case 2
                            StrNm32 = Line3.Item(1)
                        Case 3
                            StrNm33 = Line3.Item(2)
                        Case 4
                            StrNm34 = Line3.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To Line4.Count
                    Select Case i
                        Case 1
                            StrNm41 = Line4.Item(0)
                        Case 2
                            StrNm42 = Line4.Item(1)
                        Case 3
                            StrNm43 = Line4.Item(2)
                        Case 4
                            StrNm44 = Line4.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To Line5.Count
                    Select Case i
                        Case 1
                            StrNm51 = Line5.Item(0)
                        Case 2
                            StrNm52 = Line5.Item(1)
                        Case 3
                            StrNm53 = Line5.Item(2)
                        Case 4
                            StrNm54 = Line5.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To Line6.Count
                    Select Case i
                        Case 1
                            StrNm61 = Line6.Item(0)
                        Case 2
                            StrNm62 = Line6.Item(1)
                        Case 3
                            StrNm63 = Line6.Item(2)
                        Case 4
                            StrNm64 = Line6.Item(3)
                    End Select
                Next i

                ' A line format joins the list under the same condition as its series name, so
                ' each format slot belongs to the series in the same name slot.
                If Me.CheckLine12.Checked And Not Me.TxtLine12.Text = "" Then LineFormat1.Add(Me.CbxFormatLine12.SelectedIndex)
                ' Formats are added under the same test as the range texts, so LineFormat1 stays
                ' the same length as StrLine and in the same order. A kept series with no line
                ' selection yields -1 here. A slot with no kept series stays 0 after the copy
                ' loop.
                If Me.CheckLine13.Checked And Not Me.TxtLine13.Text = "" Then LineFormat1.Add(Me.CbxFormatLine13.SelectedIndex)
                If Me.CheckLine14.Checked And Not Me.TxtLine14.Text = "" Then LineFormat1.Add(Me.CbxFormatLine14.SelectedIndex)

                If Me.CheckLine21.Checked And Not Me.TxtLine21.Text = "" Then LineFormat2.Add(Me.CbxFormatLine21.SelectedIndex)
                If Me.CheckLine22.Checked And Not Me.TxtLine22.Text = "" Then LineFormat2.Add(Me.CbxFormatLine22.SelectedIndex)
                If Me.CheckLine23.Checked And Not Me.TxtLine23.Text = "" Then LineFormat2.Add(Me.CbxFormatLine23.SelectedIndex)
                If Me.CheckLine24.Checked And Not Me.TxtLine24.Text = "" Then LineFormat2.Add(Me.CbxFormatLine24.SelectedIndex)

                If Me.CheckLine31.Checked And Not Me.TxtLine31.Text = "" Then LineFormat3.Add(Me.CbxFormatLine31.SelectedIndex)
                If Me.CheckLine32.Checked And Not Me.TxtLine32.Text = "" Then LineFormat3.Add(Me.CbxFormatLine32.SelectedIndex)
                If Me.CheckLine33.Checked And Not Me.TxtLine33.Text = "" Then LineFormat3.Add(Me.CbxFormatLine33.SelectedIndex)
                If Me.CheckLine34.Checked And Not Me.TxtLine34.Text = "" Then LineFormat3.Add(Me.CbxFormatLine34.SelectedIndex)

                If Me.CheckLine41.Checked And Not Me.TxtLine41.Text = "" Then LineFormat4.Add(Me.CbxFormatLine41.SelectedIndex)
                If Me.CheckLine42.Checked And Not Me.TxtLine42.Text = "" Then LineFormat4.Add(Me.CbxFormatLine42.SelectedIndex)
                If Me.CheckLine43.Checked And Not Me.TxtLine43.Text = "" Then LineFormat4.Add(Me.CbxFormatLine43.SelectedIndex)
                If Me.CheckLine44.Checked And Not Me.TxtLine44.Text = "" Then LineFormat4.Add(Me.CbxFormatLine44.SelectedIndex)

                If Me.CheckLine51.Checked And Not Me.TxtLine51.Text = "" Then LineFormat5.Add(Me.CbxFormatLine51.SelectedIndex)
                If Me.CheckLine52.Checked And Not Me.TxtLine52.Text = "" Then LineFormat5.Add(Me.CbxFormatLine52.SelectedIndex)
                If Me.CheckLine53.Checked And Not Me.TxtLine53.Text = "" Then LineFormat5.Add(Me.CbxFormatLine53.SelectedIndex)
                If Me.CheckLine54.Checked And Not Me.TxtLine54.Text = "" Then LineFormat5.Add(Me.CbxFormatLine54.SelectedIndex)

                If Me.CheckLine61.Checked And Not Me.TxtLine61.Text = "" Then LineFormat6.Add(Me.CbxFormatLine61.SelectedIndex)
                If Me.CheckLine62.Checked And Not Me.TxtLine62.Text = "" Then LineFormat6.Add(Me.CbxFormatLine62.SelectedIndex)
                If Me.CheckLine63.Checked And Not Me.TxtLine63.Text = "" Then LineFormat6.Add(Me.CbxFormatLine63.SelectedIndex)
                If Me.CheckLine64.Checked And Not Me.TxtLine64.Text = "" Then LineFormat6.Add(Me.CbxFormatLine64.SelectedIndex)

                ' FmtLn11 receives LineFormat1(0), the format of the same box whose text went into
                ' StrNm11. Example: boxes 13 and 14 kept with line indexes 2 and 4 give
                ' StrNm11/FmtLn11 = box 13/2 and StrNm12/FmtLn12 = box 14/4.
                For i As Integer = 1 To LineFormat1.Count
                    Select Case i
                        Case 1
                            FmtLn11 = LineFormat1.Item(0)
                        Case 2
                            FmtLn12 = LineFormat1.Item(1)
                        Case 3
                            FmtLn13 = LineFormat1.Item(2)
                    End Select
                Next i
                For i As Integer = 1 To LineFormat2.Count
                    Select Case i
                        Case 1
                            FmtLn21 = LineFormat2.Item(0)
                        Case 2
                            FmtLn22 = LineFormat2.Item(1)
                        Case 3
                            FmtLn23 = LineFormat2.Item(2)
                        Case 4
                            FmtLn24 = LineFormat2.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To LineFormat3.Count
                    Select Case i
                        Case 1
                            FmtLn31 = LineFormat3.Item(0)
                        Case 2
                            FmtLn32 = LineFormat3.Item(1)
                        Case 3
                            FmtLn33 = LineFormat3.Item(2)
                        Case 4
                            FmtLn34 = LineFormat3.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To LineFormat4.Count
                    Select Case i
                        Case 1
                            FmtLn41 = LineFormat4.Item(0)
                        Case 2
                            FmtLn42 = LineFormat4.Item(1)
                        Case 3
                            FmtLn43 = LineFormat4.Item(2)
                        Case 4
                            FmtLn44 = LineFormat4.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To LineFormat5.Count
                    Select Case i
                        Case 1
                            FmtLn51 = LineFormat5.Item(0)
                        Case 2
                            FmtLn52 = LineFormat5.Item(1)
                        Case 3
                            FmtLn53 = LineFormat5.Item(2)
                        Case 4
                            FmtLn54 = LineFormat5.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To LineFormat6.Count
                    Select Case i
                        Case 1
                            FmtLn61 = LineFormat6.Item(0)
                        Case 2
                            FmtLn62 = LineFormat6.Item(1)
                        Case 3
                            FmtLn63 = LineFormat6.Item(2)
                        Case 4
                            FmtLn64 = LineFormat6.Item(3)
                    End Select
                Next i

                ' Each kept series adds the state of its own marker box, so the ChkMk flags follow
                ' the series slots. The first series of group 1 is always kept. Example: with
                ' lines 21 to 24 kept, ticking CheckMarkers22 and CheckMarkers24 gives ChkMk22 =
                ' True and ChkMk24 = True, while ChkMk21 and ChkMk23 stay False.
                CheckPt1.Add(Me.CheckMarkers11.Checked)
                ' Because CheckMarkers11 is added first and StrLine has no entry for box 11,
                ' CheckPt1 position k + 1 pairs with StrLine position k. Example: boxes 12 and 14
                ' kept gives CheckPt1 = [marker 11, marker 12, marker 14]. So ChkMk12 belongs to
                ' StrNm11 (box 12) and ChkMk13 to StrNm12 (box 14).
                If Me.CheckLine12.Checked And Not Me.TxtLine12.Text = "" Then CheckPt1.Add(Me.CheckMarkers12.Checked)
                If Me.CheckLine13.Checked And Not Me.TxtLine13.Text = "" Then CheckPt1.Add(Me.CheckMarkers13.Checked)
                If Me.CheckLine14.Checked And Not Me.TxtLine14.Text = "" Then CheckPt1.Add(Me.CheckMarkers14.Checked)

                If Me.CheckLine21.Checked And Not Me.TxtLine21.Text = "" Then CheckPt2.Add(Me.CheckMarkers21.Checked)
                If Me.CheckLine22.Checked And Not Me.TxtLine22.Text = "" Then CheckPt2.Add(Me.CheckMarkers22.Checked)
                If Me.CheckLine23.Checked And Not Me.TxtLine23.Text = "" Then CheckPt2.Add(Me.CheckMarkers23.Checked)
                If Me.CheckLine24.Checked And Not Me.TxtLine24.Text = "" Then CheckPt2.Add(Me.CheckMarkers24.Checked)

                If Me.CheckLine31.Checked And Not Me.TxtLine31.Text = "" Then CheckPt3.Add(Me.CheckMarkers31.Checked)
                If Me.CheckLine32.Checked And Not Me.TxtLine32.Text = "" Then CheckPt3.Add(Me.CheckMarkers32.Checked)
                If Me.CheckLine33.Checked And Not Me.TxtLine33.Text = "" Then CheckPt3.Add(Me.CheckMarkers33.Checked)
                If Me.CheckLine34.Checked And Not Me.TxtLine34.Text = "" Then CheckPt3.Add(Me.CheckMarkers34.Checked)

                If Me.CheckLine41.Checked And Not Me.TxtLine41.Text = "" Then CheckPt4.Add(Me.CheckMarkers41.Checked)
                If Me.CheckLine42.Checked And Not Me.TxtLine42.Text = "" Then CheckPt4.Add(Me.CheckMarkers42.Checked)
                If Me.CheckLine43.Checked And Not Me.TxtLine43.Text = "" Then CheckPt4.Add(Me.CheckMarkers43.Checked)
                If Me.CheckLine44.Checked And Not Me.TxtLine44.Text = "" Then CheckPt4.Add(Me.CheckMarkers44.Checked)

                If Me.CheckLine51.Checked And Not Me.TxtLine51.Text = "" Then CheckPt5.Add(Me.CheckMarkers51.Checked)
                If Me.CheckLine52.Checked And Not Me.TxtLine52.Text = "" Then CheckPt5.Add(Me.CheckMarkers52.Checked)
                If Me.CheckLine53.Checked And Not Me.TxtLine53.Text = "" Then CheckPt5.Add(Me.CheckMarkers53.Checked)
                If Me.CheckLine54.Checked And Not Me.TxtLine54.Text = "" Then CheckPt5.Add(Me.CheckMarkers54.Checked)

                If Me.CheckLine61.Checked And Not Me.TxtLine61.Text = "" Then CheckPt6.Add(Me.CheckMarkers61.Checked)
                If Me.CheckLine62.Checked And Not Me.TxtLine62.Text = "" Then CheckPt6.Add(Me.CheckMarkers62.Checked)
                If Me.CheckLine63.Checked And Not Me.TxtLine63.Text = "" Then CheckPt6.Add(Me.CheckMarkers63.Checked)
                If Me.CheckLine64.Checked And Not Me.TxtLine64.Text = "" Then CheckPt6.Add(Me.CheckMarkers64.Checked)

                ' After this loop, each ChkMk slot holds the marker box state of the series in the
                ' same slot, and slots beyond the kept series stay False.
                For i As Integer = 1 To CheckPt1.Count
                    Select Case i
                        Case 1
                            ChkMk11 = CheckPt1.Item(0)
                        Case 2
                            ChkMk12 = CheckPt1.Item(1)
                        Case 3
                            ChkMk13 = CheckPt1.Item(2)
                        Case 4
                            ' Case 4 exists here for group 1, unlike in the name loop, because
                            ' CheckPt1 can hold four entries: box 11 plus up to three of boxes 12
                            ' to 14.
                            ChkMk14 = CheckPt1.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To CheckPt2.Count
                    Select Case i
                        Case 1
                            ChkMk21 = CheckPt2.Item(0)
                        Case 2
                            ChkMk22 = CheckPt2.Item(1)
                        Case 3
                            ChkMk23 = CheckPt2.Item(2)
                        Case 4
                            ChkMk24 = CheckPt2.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To CheckPt3.Count
                    Select Case i
                        Case 1
                            ChkMk31 = CheckPt3.Item(0)
                        Case 2
                            ChkMk32 = CheckPt3.Item(1)
                        Case 3
                            ChkMk33 = CheckPt3.Item(2)
                        Case 4
                            ChkMk34 = CheckPt3.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To CheckPt4.Count
                    Select Case i
                        Case 1
                            ChkMk41 = CheckPt4.Item(0)
                        Case 2
                            ChkMk42 = CheckPt4.Item(1)
                        Case 3
                            ChkMk43 = CheckPt4.Item(2)
                        Case 4
                            ChkMk44 = CheckPt4.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To CheckPt5.Count
                    Select Case i
                        Case 1
                            ChkMk51 = CheckPt5.Item(0)
                        Case 2
                            ChkMk52 = CheckPt5.Item(1)
                        Case 3
                            ChkMk53 = CheckPt5.Item(2)
                        Case 4
                            ChkMk54 = CheckPt5.Item(3)
                    End Select
                Next i
                For i As Integer = 1 To CheckPt6.Count
                    Select Case i
                        Case 1
                            ChkMk61 = CheckPt6.Item(0)
                        Case 2
                            ChkMk62 = CheckPt6.Item(1)
                        Case 3
                            ChkMk63 = CheckPt6.Item(2)
                        Case 4
                            ChkMk64 = CheckPt6.Item(3)
                    End Select
                Next i

                ' Marker formats follow the series slots in the same way; a kept series without a
                ' selection adds -1, which the fallback further down replaces.
                PatFormat1.Add(Me.CbxFormatMarkers11.SelectedIndex)
                ' The leading CbxFormatMarkers11 entry shifts group 1 by one slot, as in CheckPt1.
                ' PatFmt12 then belongs to the series in StrNm11 and FmtLn11.
                If Me.CheckLine12.Checked And Not Me.TxtLine12.Text = "" Then PatFormat1.Add(Me.CbxFormatMarkers12.SelectedIndex)
                If Me.CheckLine13.Checked And Not Me.TxtLine13.Text = "" Then PatFormat1.Add(Me.CbxFormatMarkers13.SelectedIndex)
                If Me.CheckLine14.Checked And Not Me.TxtLine14.Text = "" Then PatFormat1.Add(Me.CbxFormatMarkers14.SelectedIndex)

                If Me.CheckLine21.Checked And Not Me.TxtLine21.Text = "" Then PatFormat2.Add(Me.CbxFormatMarkers21.SelectedIndex)
                If Me.CheckLine22.Checked And Not Me.TxtLine22.Text = "" Then PatFormat2.Add(Me.CbxFormatMarkers22.SelectedIndex)
                If Me.CheckLine23.Checked And Not Me.TxtLine23.Text = "" Then PatFormat2.Add(Me.CbxFormatMarkers23.SelectedIndex)
                If Me.CheckLine24.Checked And Not Me.TxtLine24.Text = "" Then PatFormat2.Add(Me.CbxFormatMarkers24.SelectedIndex)

                If Me.CheckLine31.Checked And Not Me.TxtLine31.Text = "" Then PatFormat3.Add(Me.CbxFormatMarkers31.SelectedIndex)
                If Me.CheckLine32.Checked And Not Me.TxtLine32.Text = "" Then PatFormat3.Add(Me.CbxFormatMarkers32.SelectedIndex)
                If Me.CheckLine33.Checked And Not Me.TxtLine33.Text = "" Then PatFormat3.Add(Me.CbxFormatMarkers33.SelectedIndex)
                If Me.CheckLine34.Checked And Not Me.TxtLine34.Text = "" Then PatFormat3.Add(Me.CbxFormatMarkers34.SelectedIndex)

                If Me.CheckLine41.Checked And Not Me.TxtLine41.Text = "" Then PatFormat4.Add(Me.CbxFormatMarkers41.SelectedIndex)
                If Me.CheckLine42.Checked And Not Me.TxtLine42.Text = "" Then PatFormat4.Add(Me.CbxFormatMarkers42.SelectedIndex)
                If Me.CheckLine43.Checked And Not Me.TxtLine43.Text = "" Then PatFormat4.Add(Me.CbxFormatMarkers43.SelectedIndex)
                If Me.CheckLine44.Checked And Not Me.TxtLine44.Text = "" Then PatFormat4.Add(Me.CbxFormatMarkers44.SelectedIndex)

                If Me.CheckLine51.Checked And Not Me.TxtLine51.Text = "" Then PatFormat5.Add(Me.CbxFormatMarkers51.SelectedIndex)
                If Me.CheckLine52.Checked And Not Me.TxtLine52.Text = "" Then PatFormat5.Add(Me.CbxFormatMarkers52.SelectedIndex)
                If Me.CheckLine53.Checked And Not Me.TxtLine53.Text = "" Then PatFormat5.Add(Me.CbxFormatMarkers53.SelectedIndex)
                If Me.CheckLine54.Checked And Not Me.TxtLine54.Text = "" Then PatFormat5.Add(Me.CbxFormatMarkers54.SelectedIndex)

                If Me.CheckLine61.Checked And Not Me.TxtLine61.Text = "" Then PatFormat6.Add(Me.CbxFormatMarkers61.SelectedIndex)
                If Me.CheckLine62.Checked And Not Me.TxtLine62.Text = "" Then PatFormat6.Add(Me.CbxFormatMarkers62.SelectedIndex)
                If Me.CheckLine63.Checked And Not Me.TxtLine63.Text = "" Then PatFormat6.Add(Me.CbxFormatMarkers63.SelectedIndex)
                If Me.CheckLine64.Checked And Not Me.TxtLine64.Text = "" Then PatFormat6.Add(Me.CbxFormatMarkers64.SelectedIndex)

                ' The loop starts at 0, so Case 0 first sets all four marker formats of the group
                ' to -1, meaning "none chosen". Cases 1 to n then overwrite only as many slots as
                ' the list holds. Example: with lines 21 and 22 kept and only CbxFormatMarkers22
                ' selected, at index 2, PatFmt22 = 2 while PatFmt21, PatFmt23 and PatFmt24 stay -1.
                ' The fallback further down tests for exactly this -1.
                For i As Integer = 0 To PatFormat1.Count
                    ' PatFormat1 always has at least the box 11 entry, so this loop runs at least
                    ' through Case 1. With only box 11 kept, i goes 0 then 1: all four slots
                    ' become -1, and then PatFmt11 takes marker 11's index.
                    Select Case i
                        Case 0
                            PatFmt11 = -1
                            PatFmt12 = -1
                            PatFmt13 = -1
                            PatFmt14 = -1
                        Case 1
                            PatFmt11 = PatFormat1.Item(0)
                        Case 2
                            PatFmt12 = PatFormat1.Item(1)
                        Case 3
                            PatFmt13 = PatFormat1.Item(2)
                        Case 4
                            PatFmt14 = PatFormat1.Item(3)
                    End Select
                Next i
                ' Groups 2 to 6 repeat the group 1 pattern: reset all four slots to -1, then fill
                ' from the compacted list.
                For i As Integer = 0 To PatFormat2.Count
                    Select Case i
                        Case 0
                            PatFmt21 = -1
                            PatFmt22 = -1
                            PatFmt23 = -1
                            PatFmt24 = -1
                        Case 1
                            PatFmt21 = PatFormat2.Item(0)
                        Case 2
                            PatFmt22 = PatFormat2.Item(1)
                        Case 3
                            PatFmt23 = PatFormat2.Item(2)
                        Case 4
                            PatFmt24 = PatFormat2.Item(3)
                    End Select
                Next i
                ' For groups 2 to 6 an empty list makes the loop run only Case 0, so all four
                ' slots stay -1. Example: nothing kept in group 3 leaves PatFmt31 to PatFmt34 at
                ' -1. The fallback then copies FmtLn31 to FmtLn34, which are still 0.
                For i As Integer = 0 To PatFormat3.Count
                    Select Case i
                        Case 0
                            PatFmt31 = -1
                            PatFmt32 = -1
                            PatFmt33 = -1
                            PatFmt34 = -1
                        Case 1
                            PatFmt31 = PatFormat3.Item(0)
                        Case 2
                            PatFmt32 = PatFormat3.Item(1)
                        Case 3
                            PatFmt33 = PatFormat3.Item(2)
                        Case 4
                            PatFmt34 = PatFormat3.Item(3)
                    End Select
                Next i
                For i As Integer = 0 To PatFormat4.Count
                    Select Case i
                        Case 0
                            PatFmt41 = -1
                            PatFmt42 = -1
                            PatFmt43 = -1
                            PatFmt44 = -1
                        Case 1
                            PatFmt41 = PatFormat4.Item(0)
                        Case 2
                            PatFmt42 = PatFormat4.Item(1)
                        Case 3
                            PatFmt43 = PatFormat4.Item(2)
                        Case 4
                            PatFmt44 = PatFormat4.Item(3)
                    End Select
                Next i
                For i As Integer = 0 To PatFormat5.Count
                    Select Case i
                        Case 0
                            PatFmt51 = -1
                            PatFmt52 = -1
                            PatFmt53 = -1
                            PatFmt54 = -1
                        Case 1
                            PatFmt51 = PatFormat5.Item(0)
                        Case 2
                            PatFmt52 = PatFormat5.Item(1)
                        Case 3
                            PatFmt53 = PatFormat5.Item(2)
                        Case 4
                            PatFmt54 = PatFormat5.Item(3)
                    End Select
                Next i
                For i As Integer = 0 To PatFormat6.Count
                    Select Case i
                        Case 0
                            PatFmt61 = -1
                            PatFmt62 = -1
                            PatFmt63 = -1
                            PatFmt64 = -1
                        Case 1
                            PatFmt61 = PatFormat6.Item(0)
                        Case 2
                            PatFmt62 = PatFormat6.Item(1)
                        Case 3
                            PatFmt63 = PatFormat6.Item(2)
                        Case 4
                            PatFmt64 = PatFormat6.Item(3)
                    End Select
                Next i

                ' Axis ranges are compacted the same way as the series ranges. Ctg variables
                ' beyond the number kept stay Nothing.
                If Me.CheckAxis1.Checked And Not Me.TxtXaxis1.Text = "" Then
                    ' Unlike the series groups, no axis box is special. Box 1 is dropped like the
                    ' others when it is unticked or empty.
                    Xaxis.Add(Me.TxtXaxis1.Text)
                End If
                If Me.CheckAxis2.Checked And Not Me.TxtXaxis2.Text = "" Then
                    Xaxis.Add(Me.TxtXaxis2.Text)
                End If
                If Me.CheckAxis3.Checked And Not Me.TxtXaxis3.Text = "" Then
                    Xaxis.Add(Me.TxtXaxis3.Text)
                End If
                If Me.CheckAxis4.Checked And Not Me.TxtXaxis4.Text = "" Then
                    Xaxis.Add(Me.TxtXaxis4.Text)
                End If

                ' Ctg1 always receives the first ticked, non-empty axis box, whichever box number
                ' that is.
                For i As Integer = 1 To Xaxis.Count
                    ' Example: CheckAxis1 unticked and CheckAxis3 ticked with "A2:A13" gives Xaxis
                    ' = ["A2:A13"]. Ctg1 = "A2:A13" and Ctg2 to Ctg4 stay Nothing.
                    Select Case i
                        Case 1
                            Ctg1 = Xaxis.Item(0)
                        Case 2
                            Ctg2 = Xaxis.Item(1)
                        Case 3
                            Ctg3 = Xaxis.Item(2)
                        Case 4
                            Ctg4 = Xaxis.Item(3)
                    End Select
                Next i

                'text controls for format of lines and markers not checked
                If PatFmt11 = -1 Then PatFmt11 = Me.CbxFormatLine11.SelectedIndex
                ' Group 1 falls back with an offset of one, matching the extra leading marker
                ' entry. Example: boxes 12 and 13 kept with line indexes 1 and 6 and no marker
                ' formats chosen give PatFmt12 = FmtLn11 = 1 and PatFmt13 = FmtLn12 = 6.
                If PatFmt12 = -1 Then PatFmt12 = FmtLn11
                If PatFmt13 = -1 Then PatFmt13 = FmtLn12
                If PatFmt14 = -1 Then PatFmt14 = FmtLn13

                ' Groups 2 to 6 have no offset: marker slot n falls back to line-format slot n of
                ' the same group.
                If PatFmt21 = -1 Then PatFmt21 = FmtLn21
                If PatFmt22 = -1 Then PatFmt22 = FmtLn22
                If PatFmt23 = -1 Then PatFmt23 = FmtLn23
                If PatFmt24 = -1 Then PatFmt24 = FmtLn24

                ' Example for group 3: box 31 kept with line index 4 and no marker selection gives
                ' PatFmt31 = -1 from the list, then 4 here. If its marker combo were at index 2,
                ' PatFmt31 would stay 2.
                If PatFmt31 = -1 Then PatFmt31 = FmtLn31
                If PatFmt32 = -1 Then PatFmt32 = FmtLn32
                If PatFmt33 = -1 Then PatFmt33 = FmtLn33
                If PatFmt34 = -1 Then PatFmt34 = FmtLn34

                If PatFmt41 = -1 Then PatFmt41 = FmtLn41
                If PatFmt42 = -1 Then PatFmt42 = FmtLn42
                If PatFmt43 = -1 Then PatFmt43 = FmtLn43
                If PatFmt44 = -1 Then PatFmt44 = FmtLn44

                ' A marker slot with no kept series ends up 0 after this fallback, because its
                ' FmtLn slot was never filled.
                If PatFmt51 = -1 Then PatFmt51 = FmtLn51
                If PatFmt52 = -1 Then PatFmt52 = FmtLn52
                If PatFmt53 = -1 Then PatFmt53 = FmtLn53
                If PatFmt54 = -1 Then PatFmt54 = FmtLn54

                If PatFmt61 = -1 Then PatFmt61 = FmtLn61
                If PatFmt62 = -1 Then PatFmt62 = FmtLn62
                If PatFmt63 = -1 Then PatFmt63 = FmtLn63
                If PatFmt64 = -1 Then PatFmt64 = FmtLn64

                'CHART CREATION
                VELBENO_Charts.Line(Me.TxtDest.Text,
                                Me.TxtLine11.Text,
                                StrNm11, StrNm12, StrNm13,
                                StrNm21, StrNm22, StrNm23, StrNm24,
                                StrNm31, StrNm32, StrNm33, StrNm34,
                                StrNm41, StrNm42, StrNm43, StrNm44,
                                StrNm51, StrNm52, StrNm53, StrNm54,
                                StrNm61, StrNm62, StrNm63, StrNm64,
                                Me.CbxFormatLine11.SelectedIndex,
                                FmtLn11, FmtLn12, FmtLn13,
                                FmtLn21, FmtLn22, FmtLn23, FmtLn24,
                                FmtLn31, FmtLn32, FmtLn33, FmtLn34,
                                FmtLn41, FmtLn42, FmtLn43, FmtLn44,
                                FmtLn51, FmtLn52, FmtLn53, FmtLn54,
                                FmtLn61, FmtLn62, FmtLn63, FmtLn64,
                                ChkMk11, ChkMk12, ChkMk13, ChkMk14,
                                ChkMk21, ChkMk22, ChkMk23, ChkMk24,
                                ChkMk31, ChkMk32, ChkMk33, ChkMk34,
                                ChkMk41, ChkMk42, ChkMk43, ChkMk44,
                                ChkMk51, ChkMk52, ChkMk53, ChkMk54,
                                ChkMk61, ChkMk62, ChkMk63, ChkMk64,
                                PatFmt11, PatFmt12, PatFmt13, PatFmt14,
                                PatFmt21, PatFmt22, PatFmt23, PatFmt24,
                                PatFmt31, PatFmt32, PatFmt33, PatFmt34,
                                PatFmt41, PatFmt42, PatFmt43, PatFmt44,
                                PatFmt51, PatFmt52, PatFmt53, PatFmt54,
                                PatFmt61, PatFmt62, PatFmt63, PatFmt64,
                                Ctg1, Ctg2, Ctg3, Ctg4,
                                False, "", "", "", "", "", "", "", "",
                                False, False, False)
            End If
            '-----------------------------------------------------------------------------------------

        Catch ex As Exception
            ' Any exception is logged here and the user is shown a message, including an
            ' unresolvable range address or a missing pivot name part.
            Log.Error(ex, "Exception during line chart creation.")
            ' The message box is modal and runs inside the Catch, before the Finally.
            ' ScreenUpdating is therefore still off, and the special-procedure flag still on,
            ' while the message is shown. Both are reset only after the user closes it.
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' This block runs after every Exit Try as well as after an exception.
            VELBENO_Language.isSpecialProcedureOn = False
            'error management results
            myXL.ScreenUpdating = True
            ' Chk is set True only on the pivot-in-selection exit. Resetting it here means it is
            ' False whenever this method returns. Rng is released and set to Nothing after each
            ' use in the counting code, and is released here on every path.
            VELBENO_COM.Release(Rng) : VELBENO_COM.Release(myWs) : VELBENO_COM.Release(myWb) : Chk = False
        End Try

        ' This line is reached on every path, because the Catch handles every Exception.
        Log.InfoExtended("END")
    End Sub

End Class
