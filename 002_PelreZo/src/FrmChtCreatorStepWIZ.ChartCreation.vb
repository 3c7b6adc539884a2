Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Text.RegularExpressions
Imports ObroVik.MSO
Imports NLog

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    'Create Step Chart
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        ' Validates the dialog's input and draws a step chart, either from the six groups of cell
        ' ranges or from a pivot table. Every failed check ends the handler early, and the Finally
        ' block restores Excel and the flags on every path.
        Log.InfoExtended("BEG", "BtnCreate_Click", 2538)
        ' App, Wkb and Wks are taken when the button is clicked, so every check and lookup below
        ' works on the workbook and sheet that are active at that moment. These three statements
        ' come before the Try. An error raised by them is therefore not caught by the Catch, and
        ' the Finally resets do not run for it.
        Dim App As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        ' With no workbook open, Wkb is Nothing and the protection test below throws into the
        ' catch.
        Dim Wkb As Excel.Workbook = App.ActiveWorkbook
        ' Wks is used only for its three protection flags and for the release in Finally. Every
        ' range address in the handler is resolved through App.Range instead of through Wks.
        Dim Wks As Excel.Worksheet = App.ActiveSheet
        ' Rng is the one shared holder for every App.Range lookup in the counting block. It starts
        ' as Nothing, so Finally has a defined value to pass to Release even when no lookup runs,
        ' as in pivot mode.
        Dim Rng As Excel.Range = Nothing

        ' Everything from the protection test to the chart call runs inside this one Try. A COM
        ' error, a failed address lookup or a missing regex match at any step lands in the single
        ' Catch, and the Finally block then restores the shared flags and screen updating.
        Try
            'Check sheet generally
            VELBENO_Language.isSpecialProcedureOn = True
            ' VB's Or evaluates every operand, so all five protection properties are read, and any
            ' one of them being set stops the handler before anything is counted or created. Exit
            ' Sub inside the Try still runs the Finally block.
            If Wkb.ProtectWindows Or Wkb.ProtectStructure Or Wks.ProtectContents Or Wks.ProtectDrawingObjects Or Wks.ProtectScenarios Then
                ' The protection message uses the Information style and the add-in's shared title
                ' text. After it the handler returns without creating the calculation sheet and
                ' without switching screen updating off.
                VB.MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                ' isSpecialProcedureOn was set to True just before the protection test. This Exit
                ' Sub still passes through Finally, which sets it back to False and releases Wks
                ' and Wkb.
                Exit Sub
            End If
            ' The length comparison between series and axis runs only in range mode. In pivot mode
            ' none of the range or axis text fields are read here, and control goes straight to
            ' the pivot-in-selection test on the destination text.
            If Not RadioPivot.Checked Then
                ' Each count is the total number of cells across the group's up to four ranges.
                ' The count is read from the text fields whether or not the line's checkbox is
                ' ticked. Range.Count counts cells, so a two-column range of ten rows adds 20.
                Dim rowCount11 As Integer = 0
                ' Each group of four fields has its own running total. rowCount11 sums fields 11
                ' to 14, rowCount21 sums fields 21 to 24, and so on up to rowCount61, so the
                ' groups are measured independently of one another.
                Dim rowCount21 As Integer = 0
                ' Groups are never added together. Two groups of 10 cells each give a maximum of
                ' 10, not 20, because only the largest single total is compared with the axis.
                Dim rowCount31 As Integer = 0
                Dim rowCount41 As Integer = 0
                Dim rowCount51 As Integer = 0
                Dim rowCount61 As Integer = 0
                ' maxRows is assigned only after all six totals are complete. When every series
                ' field is empty it stays 0, and then any non-empty axis field is enough to exceed
                ' it.
                Dim maxRows As Integer = 0
                ' rowCountXAxis collects the cells of all four axis fields into one number, so an
                ' axis split over several ranges is compared as one combined length.
                Dim rowCountXAxis As Integer = 0
                ' Not applies to the whole comparison, so only an exactly empty field is skipped.
                ' A field holding spaces or any other text is passed to App.Range as it stands.
                If Not TxtLine11.Text = "" Then
                    ' App.Range parses the address text. Text that Excel cannot resolve throws,
                    ' and the catch below logs it and shows a message.
                    Rng = App.Range(TxtLine11.Text)
                    ' The total for group 1 grows by each non-empty field in turn. For example,
                    ' A1:A10 in field 11 and B1:B5 in field 12 give rowCount11 = 15.
                    rowCount11 = rowCount11 + Rng.Count
                    ' Rng is cleared after each use, so Finally holds a live reference only if a
                    ' failure happens between the assignment and this line.
                    Rng = Nothing
                End If
                ' The second field of group 1 adds to the same counter as the first. The four
                ' fields of a group are never compared with each other; only their sum takes part
                ' in the maximum.
                If Not TxtLine12.Text = "" Then
                    Rng = App.Range(TxtLine12.Text)
                    rowCount11 = rowCount11 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine13.Text = "" Then
                    Rng = App.Range(TxtLine13.Text)
                    rowCount11 = rowCount11 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine14.Text = "" Then
                    Rng = App.Range(TxtLine14.Text)
                    rowCount11 = rowCount11 + Rng.Count
                    Rng = Nothing
                End If

                ' Groups 2 to 6 are counted the same way as group 1.
                If Not TxtLine21.Text = "" Then
                    ' Group 2 keeps its own total in rowCount21. A lookup failure here ends the
                    ' count in the Catch, and no length message is shown for it.
                    Rng = App.Range(TxtLine21.Text)
                    rowCount21 = rowCount21 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine22.Text = "" Then
                    Rng = App.Range(TxtLine22.Text)
                    rowCount21 = rowCount21 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine23.Text = "" Then
                    Rng = App.Range(TxtLine23.Text)
                    rowCount21 = rowCount21 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine24.Text = "" Then
                    Rng = App.Range(TxtLine24.Text)
                    rowCount21 = rowCount21 + Rng.Count
                    Rng = Nothing
                End If

                ' Group 3 follows the same pattern. Its total only matters if it turns out to be
                ' the largest of the six.
                If Not TxtLine31.Text = "" Then
                    Rng = App.Range(TxtLine31.Text)
                    rowCount31 = rowCount31 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine32.Text = "" Then
                    Rng = App.Range(TxtLine32.Text)
                    rowCount31 = rowCount31 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine33.Text = "" Then
                    Rng = App.Range(TxtLine33.Text)
                    rowCount31 = rowCount31 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine34.Text = "" Then
                    Rng = App.Range(TxtLine34.Text)
                    rowCount31 = rowCount31 + Rng.Count
                    Rng = Nothing
                End If

                ' For group 4, an empty field adds nothing to rowCount41, and a group with all
                ' four fields empty ends with a total of 0.
                If Not TxtLine41.Text = "" Then
                    Rng = App.Range(TxtLine41.Text)
                    rowCount41 = rowCount41 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine42.Text = "" Then
                    Rng = App.Range(TxtLine42.Text)
                    rowCount41 = rowCount41 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine43.Text = "" Then
                    Rng = App.Range(TxtLine43.Text)
                    rowCount41 = rowCount41 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine44.Text = "" Then
                    Rng = App.Range(TxtLine44.Text)
                    rowCount41 = rowCount41 + Rng.Count
                    Rng = Nothing
                End If

                ' Group 5 totals into rowCount51 under the same rule of exactly empty fields being
                ' skipped.
                If Not TxtLine51.Text = "" Then
                    Rng = App.Range(TxtLine51.Text)
                    rowCount51 = rowCount51 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine52.Text = "" Then
                    Rng = App.Range(TxtLine52.Text)
                    rowCount51 = rowCount51 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine53.Text = "" Then
                    Rng = App.Range(TxtLine53.Text)
                    rowCount51 = rowCount51 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine54.Text = "" Then
                    Rng = App.Range(TxtLine54.Text)
                    rowCount51 = rowCount51 + Rng.Count
                    Rng = Nothing
                End If

                ' Group 6 is the last group counted before the maximum of the six totals is taken.
                If Not TxtLine61.Text = "" Then
                    Rng = App.Range(TxtLine61.Text)
                    rowCount61 = rowCount61 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine62.Text = "" Then
                    Rng = App.Range(TxtLine62.Text)
                    rowCount61 = rowCount61 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine63.Text = "" Then
                    Rng = App.Range(TxtLine63.Text)
                    rowCount61 = rowCount61 + Rng.Count
                    Rng = Nothing
                End If
                If Not TxtLine64.Text = "" Then
                    Rng = App.Range(TxtLine64.Text)
                    rowCount61 = rowCount61 + Rng.Count
                    Rng = Nothing
                End If

                'determine highest row count
                maxRows = System.Math.Max(rowCount11, System.Math.Max(rowCount21, System.Math.Max(rowCount31, System.Math.Max(rowCount41, System.Math.Max(rowCount51, rowCount61)))))

                'check X-Axis
                If Not TxtXaxis1.Text = "" Then
                    ' maxRows is the largest group total; totals of 12, 8 and 0 give 12. The X
                    ' axis ranges are totaled the same way as the groups.
                    Rng = App.Range(TxtXaxis1.Text)
                    rowCountXAxis = rowCountXAxis + Rng.Count
                    Rng = Nothing
                End If
                ' Axis fields are totaled whether or not CheckAxis1 to CheckAxis4 are ticked. An
                ' unticked axis field that still holds text therefore counts toward the length
                ' limit.
                If Not TxtXaxis2.Text = "" Then
                    Rng = App.Range(TxtXaxis2.Text)
                    rowCountXAxis = rowCountXAxis + Rng.Count
                    Rng = Nothing
                End If
                ' The third axis field adds to the same combined axis total as the first two.
                If Not TxtXaxis3.Text = "" Then
                    Rng = App.Range(TxtXaxis3.Text)
                    rowCountXAxis = rowCountXAxis + Rng.Count
                    Rng = Nothing
                End If
                ' After the fourth axis field, rowCountXAxis holds the cells of every non-empty
                ' axis field. For example, 6 and 4 cells give 10.
                If Not TxtXaxis4.Text = "" Then
                    Rng = App.Range(TxtXaxis4.Text)
                    rowCountXAxis = rowCountXAxis + Rng.Count
                    Rng = Nothing
                End If
                ' An axis longer than the largest group stops creation, while an equal or shorter
                ' axis passes. Example: maxRows 12 with axis ranges of 10 and 3 cells gives 13 and
                ' shows the message.
                If rowCountXAxis > maxRows Then
                    ' Only an axis longer than the largest group triggers this message. An axis
                    ' shorter than the series is not reported here.
                    VB.MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    ' This exit happens before VELBENO_CalculationSheet.Create runs and before
                    ' screen updating is switched off. On this path the workbook has not been
                    ' changed by the handler.
                    Exit Sub
                End If
            End If

            'Check pivot table availability
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                ' When isPivotInSelection is true for the destination text, only Chk is set and no
                ' chart is built in either mode. Finally sets Chk back to False before the handler
                ' returns.
                Chk = True
            Else
                'Create calculation sheet
                VELBENO_CalculationSheet.Create()
                ' Create runs before any data, marker or destination check below, so it has
                ' already run when one of those checks stops the handler. Screen updating is
                ' switched off only on this path, but Finally sets it to True on every exit.
                App.ScreenUpdating = False

                ' Each check below returns False to stop the handler. The Finally block still
                ' restores screen updating and the flags.
                If RadioPivot.Checked = True Then
                    'PivotTable
                    If Not PivotCheck() Then Exit Sub
                    ' PivotCheck runs first and the destination check second. If PivotCheck
                    ' returns False, DataCheck is never called. The destination text was already
                    ' passed to isPivotInSelection before either of these checks.
                    If Not DataCheck(TxtDest.Text, "DEST") Then Exit Sub

                    ' A marker format is validated only for groups whose marker box is ticked. The
                    ' index of an unticked group's marker format is still read below.
                    If CheckPivotMarkers1.Checked Then
                        ' MarkerCheck receives the combo box text rather than its index. Whatever
                        ' text stands in the box, typed or selected, is what gets validated.
                        If Not MarkerCheck(CbxPivotMarkersFormat1.Text) Then Exit Sub
                    End If

                    If CheckPivotMarkers2.Checked Then
                        ' Checks stop at the first group that fails. Once one MarkerCheck returns
                        ' False, the later groups are not validated.
                        If Not MarkerCheck(CbxPivotMarkersFormat2.Text) Then Exit Sub
                    End If

                    If CheckPivotMarkers3.Checked Then
                        ' Groups 3 to 6 follow the same rule: a ticked marker box sends its format
                        ' text to MarkerCheck, and an unticked one is skipped.
                        If Not MarkerCheck(CbxPivotMarkersFormat3.Text) Then Exit Sub
                    End If

                    If CheckPivotMarkers4.Checked Then
                        If Not MarkerCheck(CbxPivotMarkersFormat4.Text) Then Exit Sub
                    End If

                    If CheckPivotMarkers5.Checked Then
                        If Not MarkerCheck(CbxPivotMarkersFormat5.Text) Then Exit Sub
                    End If

                    If CheckPivotMarkers6.Checked Then
                        ' Group 6 is the last marker check. After it the pivot settings are read
                        ' with no further validation of the field names or data formats.
                        If Not MarkerCheck(CbxPivotMarkersFormat6.Text) Then Exit Sub
                    End If

                    'Get settings
                    'Lines
                    Dim Pattern As String = "\[(.*?)\]"
                    ' The pattern is non-greedy, so each bracketed part is captured on its own.
                    ' The text "[A] x [B]" gives Tbl11 = "A" and Tbl12 = "B", rather than one
                    ' match "A] x [B". With fewer than two bracketed parts, Matches(1) throws and
                    ' the handler ends in the catch with a message. Bracketed parts beyond the
                    ' second are ignored.
                    Dim Matches As MatchCollection = Regex.Matches(CbxDataPivotName.Text, Pattern)
                    ' Tbl11 takes the first bracketed part of the selected pivot name and Tbl12
                    ' the second. Both are passed to StepChart as the two table name arguments
                    ' that follow the Boolean.
                    Dim Tbl11 As String = Matches(0).Groups(1).Value
                    Dim Tbl12 As String = Matches(1).Groups(1).Value
                    ' Field names are read as the combo box text. An empty box therefore passes an
                    ' empty name to StepChart without any check in this handler.
                    Dim Fld11 As String = CbxDataPivotName1.Text
                    Dim Fld12 As String = CbxDataPivotName2.Text
                    Dim Fld13 As String = CbxDataPivotName3.Text
                    Dim Fld14 As String = CbxDataPivotName4.Text
                    Dim Fld15 As String = CbxDataPivotName5.Text
                    Dim Fld16 As String = CbxDataPivotName6.Text

                    ' Marker format indexes are read for every group, whether or not its marker
                    ' box is ticked. SelectedIndex is -1 when nothing is selected, and that value
                    ' triggers the fallback below.
                    Dim fmt11 As Integer = CbxPivotMarkersFormat1.SelectedIndex
                    Dim fmt12 As Integer = CbxPivotMarkersFormat2.SelectedIndex
                    Dim fmt13 As Integer = CbxPivotMarkersFormat3.SelectedIndex
                    Dim fmt14 As Integer = CbxPivotMarkersFormat4.SelectedIndex
                    Dim fmt15 As Integer = CbxPivotMarkersFormat5.SelectedIndex
                    Dim fmt16 As Integer = CbxPivotMarkersFormat6.SelectedIndex
                    ' A pivot group with no marker format selected (-1) takes its data format
                    ' instead. Example: an unselected marker box 2 and data format 2 at index 3
                    ' give fmt12 = 3. When both are unselected the value stays -1.
                    If fmt11 = -1 Then fmt11 = CbxDataPivotFormat1.SelectedIndex
                    ' The fallback uses the same data format index that the StepChart call passes
                    ' as the group's number format. An unselected marker format therefore ends up
                    ' equal to that number format.
                    If fmt12 = -1 Then fmt12 = CbxDataPivotFormat2.SelectedIndex
                    If fmt13 = -1 Then fmt13 = CbxDataPivotFormat3.SelectedIndex
                    If fmt14 = -1 Then fmt14 = CbxDataPivotFormat4.SelectedIndex
                    If fmt15 = -1 Then fmt15 = CbxDataPivotFormat5.SelectedIndex
                    If fmt16 = -1 Then fmt16 = CbxDataPivotFormat6.SelectedIndex

                    ' Arguments are positional, in this order: destination, 24 range strings, 24
                    ' number formats, 24 marker flags, 24 marker formats, four axis strings, a
                    ' Boolean, two table names, six field names and three option flags. The range
                    ' mode call below keeps the same layout, with False, empty pivot names and
                    ' three False flags. Here the ranges and axes are empty, and each group's
                    ' value fills all four slots of that group.
                    VELBENO_Charts.StepChart(TxtDest.Text, "", "", "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "", "", "",
                                         CbxDataPivotFormat1.SelectedIndex,
                                          CbxDataPivotFormat1.SelectedIndex,
                                          CbxDataPivotFormat1.SelectedIndex,
                                          CbxDataPivotFormat1.SelectedIndex,
                                         CbxDataPivotFormat2.SelectedIndex,
                                          CbxDataPivotFormat2.SelectedIndex,
                                          CbxDataPivotFormat2.SelectedIndex,
                                          CbxDataPivotFormat2.SelectedIndex,
                                         CbxDataPivotFormat3.SelectedIndex,
                                          CbxDataPivotFormat3.SelectedIndex,
                                          CbxDataPivotFormat3.SelectedIndex,
                                          CbxDataPivotFormat3.SelectedIndex,
                                         CbxDataPivotFormat4.SelectedIndex,
                                          CbxDataPivotFormat4.SelectedIndex,
                                          CbxDataPivotFormat4.SelectedIndex,
                                          CbxDataPivotFormat4.SelectedIndex,
                                         CbxDataPivotFormat5.SelectedIndex,
                                          CbxDataPivotFormat5.SelectedIndex,
                                          CbxDataPivotFormat5.SelectedIndex,
                                          CbxDataPivotFormat5.SelectedIndex,
                                         CbxDataPivotFormat6.SelectedIndex,
                                          CbxDataPivotFormat6.SelectedIndex,
                                          CbxDataPivotFormat6.SelectedIndex,
                                          CbxDataPivotFormat6.SelectedIndex,
                                         CheckPivotMarkers1.Checked, CheckPivotMarkers1.Checked, CheckPivotMarkers1.Checked, CheckPivotMarkers1.Checked,
                                         CheckPivotMarkers2.Checked, CheckPivotMarkers2.Checked, CheckPivotMarkers2.Checked, CheckPivotMarkers2.Checked,
                                         CheckPivotMarkers3.Checked, CheckPivotMarkers3.Checked, CheckPivotMarkers3.Checked, CheckPivotMarkers3.Checked,
                                         CheckPivotMarkers4.Checked, CheckPivotMarkers4.Checked, CheckPivotMarkers4.Checked, CheckPivotMarkers4.Checked,
                                         CheckPivotMarkers5.Checked, CheckPivotMarkers5.Checked, CheckPivotMarkers5.Checked, CheckPivotMarkers5.Checked,
                                         CheckPivotMarkers6.Checked, CheckPivotMarkers6.Checked, CheckPivotMarkers6.Checked, CheckPivotMarkers6.Checked,
                                         fmt11, fmt11, fmt11, fmt11,
                                         fmt12, fmt12, fmt12, fmt12,
                                         fmt13, fmt13, fmt13, fmt13,
                                         fmt14, fmt14, fmt14, fmt14,
                                         fmt15, fmt15, fmt15, fmt15,
                                         fmt16, fmt16, fmt16, fmt16,
                                         "", "", "", "", True,
                                         Tbl11, Tbl12, Fld11, Fld12, Fld13, Fld14, Fld15, Fld16,
                                         CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)

                Else
                    'Source range
                    If Not DataCheck(TxtLine11.Text, CbxFormatLine11.Text) Then Exit Sub
                    ' TxtLine11 was validated just above without any checkbox test, so group 1's
                    ' first field is always checked. Fields 12 to 14 are checked only when ticked,
                    ' so an unticked field that holds text is not validated.
                    If CheckLine12.Checked Then
                        If Not DataCheck(TxtLine12.Text, CbxFormatLine12.Text) Then Exit Sub
                    End If
                    ' The order of checks decides which message the user sees first. A bad field
                    ' 13 is reported before any problem in group 2.
                    If CheckLine13.Checked Then
                        If Not DataCheck(TxtLine13.Text, CbxFormatLine13.Text) Then Exit Sub
                    End If
                    If CheckLine14.Checked Then
                        If Not DataCheck(TxtLine14.Text, CbxFormatLine14.Text) Then Exit Sub
                    End If

                    ' Unlike group 1, group 2 starts with its own checkbox. A whole group is left
                    ' out of validation when all four of its fields are unticked.
                    If CheckLine21.Checked Then
                        If Not DataCheck(TxtLine21.Text, CbxFormatLine21.Text) Then Exit Sub
                    End If
                    If CheckLine22.Checked Then
                        If Not DataCheck(TxtLine22.Text, CbxFormatLine22.Text) Then Exit Sub
                    End If
                    If CheckLine23.Checked Then
                        If Not DataCheck(TxtLine23.Text, CbxFormatLine23.Text) Then Exit Sub
                    End If
                    If CheckLine24.Checked Then
                        If Not DataCheck(TxtLine24.Text, CbxFormatLine24.Text) Then Exit Sub
                    End If

                    ' Group 3's fields are validated against their own number format text under
                    ' the same ticked-only rule.
                    If CheckLine31.Checked Then
                        If Not DataCheck(TxtLine31.Text, CbxFormatLine31.Text) Then Exit Sub
                    End If
                    If CheckLine32.Checked Then
                        If Not DataCheck(TxtLine32.Text, CbxFormatLine32.Text) Then Exit Sub
                    End If
                    If CheckLine33.Checked Then
                        If Not DataCheck(TxtLine33.Text, CbxFormatLine33.Text) Then Exit Sub
                    End If
                    If CheckLine34.Checked Then
                        If Not DataCheck(TxtLine34.Text, CbxFormatLine34.Text) Then Exit Sub
                    End If

                    ' Group 4 follows the same rule. A failure ends the handler, with the
                    ' calculation sheet already created above.
                    If CheckLine41.Checked Then
                        If Not DataCheck(TxtLine41.Text, CbxFormatLine41.Text) Then Exit Sub
                    End If
                    If CheckLine42.Checked Then
                        If Not DataCheck(TxtLine42.Text, CbxFormatLine42.Text) Then Exit Sub
                    End If
                    If CheckLine43.Checked Then
                        If Not DataCheck(TxtLine43.Text, CbxFormatLine43.Text) Then Exit Sub
                    End If
                    If CheckLine44.Checked Then
                        If Not DataCheck(TxtLine44.Text, CbxFormatLine44.Text) Then Exit Sub
                    End If

                    ' Group 5 is validated the same way, in field order 51 to 54.
                    If CheckLine51.Checked Then
                        If Not DataCheck(TxtLine51.Text, CbxFormatLine51.Text) Then Exit Sub
                    End If
                    If CheckLine52.Checked Then
                        If Not DataCheck(TxtLine52.Text, CbxFormatLine52.Text) Then Exit Sub
                    End If
                    If CheckLine53.Checked Then
                        If Not DataCheck(TxtLine53.Text, CbxFormatLine53.Text) Then Exit Sub
                    End If
                    If CheckLine54.Checked Then
                        If Not DataCheck(TxtLine54.Text, CbxFormatLine54.Text) Then Exit Sub
                    End If

                    ' Group 6 is the last range group validated before the marker checks begin.
                    If CheckLine61.Checked Then
                        If Not DataCheck(TxtLine61.Text, CbxFormatLine61.Text) Then Exit Sub
                    End If
                    If CheckLine62.Checked Then
                        If Not DataCheck(TxtLine62.Text, CbxFormatLine62.Text) Then Exit Sub
                    End If
                    If CheckLine63.Checked Then
                        If Not DataCheck(TxtLine63.Text, CbxFormatLine63.Text) Then Exit Sub
                    End If
                    If CheckLine64.Checked Then
                        If Not DataCheck(TxtLine64.Text, CbxFormatLine64.Text) Then Exit Sub
                    End If

                    'Marker check
                    If CheckMarkers11.Checked Then
                        ' Marker format text is validated only for ticked marker boxes, and all 24
                        ' boxes take part, including slot 11.
                        If Not MarkerCheck(CbxFormatMarkers11.Text) Then Exit Sub
                    End If
                    ' Marker boxes are tested on their own and not through the CheckLine boxes. A
                    ' ticked marker box with a bad format stops the handler even when its range
                    ' field is unticked or empty.
                    If CheckMarkers12.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers12.Text) Then Exit Sub
                    End If
                    If CheckMarkers13.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers13.Text) Then Exit Sub
                    End If
                    If CheckMarkers14.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers14.Text) Then Exit Sub
                    End If

                    ' Group 2's marker checks begin with slot 21, each gated only by its own
                    ' CheckMarkers box.
                    If CheckMarkers21.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers21.Text) Then Exit Sub
                    End If
                    If CheckMarkers22.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers22.Text) Then Exit Sub
                    End If
                    If CheckMarkers23.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers23.Text) Then Exit Sub
                    End If
                    If CheckMarkers24.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers24.Text) Then Exit Sub
                    End If

                    ' Group 3's marker checks follow in slot order, so the first failing slot
                    ' decides the message.
                    If CheckMarkers31.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers31.Text) Then Exit Sub
                    End If
                    If CheckMarkers32.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers32.Text) Then Exit Sub
                    End If
                    If CheckMarkers33.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers33.Text) Then Exit Sub
                    End If
                    If CheckMarkers34.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers34.Text) Then Exit Sub
                    End If

                    ' Group 4's marker checks follow the same per-slot pattern.
                    If CheckMarkers41.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers41.Text) Then Exit Sub
                    End If
                    If CheckMarkers42.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers42.Text) Then Exit Sub
                    End If
                    If CheckMarkers43.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers43.Text) Then Exit Sub
                    End If
                    If CheckMarkers44.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers44.Text) Then Exit Sub
                    End If

                    ' Group 5's marker checks follow the same per-slot pattern.
                    If CheckMarkers51.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers51.Text) Then Exit Sub
                    End If
                    If CheckMarkers52.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers52.Text) Then Exit Sub
                    End If
                    If CheckMarkers53.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers53.Text) Then Exit Sub
                    End If
                    If CheckMarkers54.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers54.Text) Then Exit Sub
                    End If

                    ' Group 6 ends the marker checks. Axis and destination checks run only if
                    ' every ticked marker box passed.
                    If CheckMarkers61.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers61.Text) Then Exit Sub
                    End If
                    If CheckMarkers62.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers62.Text) Then Exit Sub
                    End If
                    If CheckMarkers63.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers63.Text) Then Exit Sub
                    End If
                    If CheckMarkers64.Checked Then
                        If Not MarkerCheck(CbxFormatMarkers64.Text) Then Exit Sub
                    End If

                    'X-Axis
                    If CheckAxis1.Checked Then
                        ' Only ticked axis ranges are validated here, whereas the length check
                        ' above totaled all four axis fields.
                        If Not DataCheck(TxtXaxis1.Text, "X") Then Exit Sub
                    End If
                    ' Axis fields are validated in order 1 to 4, and only after every range and
                    ' marker check has passed.
                    If CheckAxis2.Checked Then
                        If Not DataCheck(TxtXaxis2.Text, "X") Then Exit Sub
                    End If
                    If CheckAxis3.Checked Then
                        If Not DataCheck(TxtXaxis3.Text, "X") Then Exit Sub
                    End If
                    ' The fourth axis field is the last one checked. The destination check then
                    ' runs as the final gate before the settings are gathered.
                    If CheckAxis4.Checked Then
                        If Not DataCheck(TxtXaxis4.Text, "X") Then Exit Sub
                    End If

                    'Destination range
                    If Not DataCheck(TxtDest.Text, "DEST") Then Exit Sub

                    'Get settings
                    Dim rng12 As String
                    ' The slot variables below get no initial value. Unfilled String slots are
                    ' Nothing, Integer slots are 0, and Boolean slots are False. StepChart
                    ' receives those defaults for every slot the compacted lists do not reach.
                    Dim rng13 As String
                    Dim rng14 As String
                    Dim rng21 As String
                    Dim rng22 As String
                    Dim rng23 As String
                    Dim rng24 As String
                    Dim rng31 As String
                    Dim rng32 As String
                    Dim rng33 As String
                    Dim rng34 As String
                    Dim rng41 As String
                    Dim rng42 As String
                    Dim rng43 As String
                    Dim rng44 As String
                    Dim rng51 As String
                    Dim rng52 As String
                    Dim rng53 As String
                    Dim rng54 As String
                    Dim rng61 As String
                    Dim rng62 As String
                    Dim rng63 As String
                    Dim rng64 As String

                    ' No fmt11 is declared in this branch, because group 1's first number format
                    ' comes straight from CbxFormatLine11 in the call. Names such as fmt12 repeat
                    ' names from the pivot branch, but each branch of the If has its own block
                    ' scope, so they do not clash.
                    Dim fmt21 As Integer
                    Dim fmt31 As Integer
                    Dim fmt41 As Integer
                    Dim fmt51 As Integer
                    Dim fmt61 As Integer
                    Dim fmt12 As Integer
                    Dim fmt13 As Integer
                    Dim fmt14 As Integer
                    Dim fmt22 As Integer
                    Dim fmt23 As Integer
                    Dim fmt24 As Integer
                    Dim fmt32 As Integer
                    Dim fmt33 As Integer
                    Dim fmt34 As Integer
                    Dim fmt42 As Integer
                    Dim fmt43 As Integer
                    Dim fmt44 As Integer
                    Dim fmt52 As Integer
                    Dim fmt53 As Integer
                    Dim fmt54 As Integer
                    Dim fmt62 As Integer
                    Dim fmt63 As Integer
                    Dim fmt64 As Integer

                    ' mkr11 is declared here, unlike rng11 and fmt11. Group 1's marker list starts
                    ' with CheckMarkers11, so that list fills four slots instead of three.
                    Dim mkr11 As Boolean
                    Dim mkr21 As Boolean
                    Dim mkr31 As Boolean
                    Dim mkr41 As Boolean
                    Dim mkr51 As Boolean
                    Dim mkr61 As Boolean
                    Dim mkr12 As Boolean
                    Dim mkr13 As Boolean
                    Dim mkr14 As Boolean
                    Dim mkr22 As Boolean
                    Dim mkr23 As Boolean
                    Dim mkr24 As Boolean
                    Dim mkr32 As Boolean
                    Dim mkr33 As Boolean
                    Dim mkr34 As Boolean
                    Dim mkr42 As Boolean
                    Dim mkr43 As Boolean
                    Dim mkr44 As Boolean
                    Dim mkr52 As Boolean
                    Dim mkr53 As Boolean
                    Dim mkr54 As Boolean
                    Dim mkr62 As Boolean
                    Dim mkr63 As Boolean
                    Dim mkr64 As Boolean

                    ' Every fmtMkr slot is set to -1 by the loops below and then either filled or
                    ' replaced by the fallback. Their declared default of 0 is never what
                    ' StepChart receives directly.
                    Dim fmtMkr11 As Integer
                    Dim fmtMkr21 As Integer
                    Dim fmtMkr31 As Integer
                    Dim fmtMkr41 As Integer
                    Dim fmtMkr51 As Integer
                    Dim fmtMkr61 As Integer
                    Dim fmtMkr12 As Integer
                    Dim fmtMkr13 As Integer
                    Dim fmtMkr14 As Integer
                    Dim fmtMkr22 As Integer
                    Dim fmtMkr23 As Integer
                    Dim fmtMkr24 As Integer
                    Dim fmtMkr32 As Integer
                    Dim fmtMkr33 As Integer
                    Dim fmtMkr34 As Integer
                    Dim fmtMkr42 As Integer
                    Dim fmtMkr43 As Integer
                    Dim fmtMkr44 As Integer
                    Dim fmtMkr52 As Integer
                    Dim fmtMkr53 As Integer
                    Dim fmtMkr54 As Integer
                    Dim fmtMkr62 As Integer
                    Dim fmtMkr63 As Integer
                    Dim fmtMkr64 As Integer

                    ' xAxis1 to xAxis4 stay Nothing unless the axis loop further down assigns
                    ' them.
                    Dim xAxis1 As String
                    Dim xAxis2 As String
                    Dim xAxis3 As String
                    Dim xAxis4 As String

                    ' Create the lists
                    ' Letter/Range
                    Dim lst11 As New List(Of String)
                    ' lst11 collects only fields 12 to 14, because TxtLine11 is passed to
                    ' StepChart on its own. It therefore holds at most three entries, while lst21
                    ' to lst61 can hold up to four.
                    Dim lst21 As New List(Of String)
                    Dim lst31 As New List(Of String)
                    Dim lst41 As New List(Of String)
                    Dim lst51 As New List(Of String)
                    Dim lst61 As New List(Of String)
                    ' Number format
                    Dim lstFormats1 As New List(Of Integer)
                    ' lstFormats1 likewise leaves out CbxFormatLine11 and holds at most three
                    ' indexes. The lists for groups 2 to 6 hold up to four.
                    Dim lstFormats2 As New List(Of Integer)
                    Dim lstFormats3 As New List(Of Integer)
                    Dim lstFormats4 As New List(Of Integer)
                    Dim lstFormats5 As New List(Of Integer)
                    Dim lstFormats6 As New List(Of Integer)
                    ' Marker check
                    Dim lstMarkers1 As New List(Of Boolean)
                    ' lstMarkers1 and lstMFormats1 differ from the range and number format lists.
                    ' They begin with the slot 11 value, so they can hold four entries.
                    Dim lstMarkers2 As New List(Of Boolean)
                    Dim lstMarkers3 As New List(Of Boolean)
                    Dim lstMarkers4 As New List(Of Boolean)
                    Dim lstMarkers5 As New List(Of Boolean)
                    Dim lstMarkers6 As New List(Of Boolean)
                    ' Marker format
                    Dim lstMFormats1 As New List(Of Integer)
                    ' The marker format lists hold SelectedIndex values. An entry can be -1 when a
                    ' kept field's marker box has no selection.
                    Dim lstMFormats2 As New List(Of Integer)
                    Dim lstMFormats3 As New List(Of Integer)
                    Dim lstMFormats4 As New List(Of Integer)
                    Dim lstMFormats5 As New List(Of Integer)
                    Dim lstMFormats6 As New List(Of Integer)
                    ' Axis List
                    Dim lstAxis As New List(Of String)

                    'Fill up the lists
                    ' Letter/Range
                    If CheckLine12.Checked And TxtLine12.Text <> "" Then lst11.Add(TxtLine12.Text)
                    ' VB's And evaluates both sides, so the text is read even when the box is
                    ' unticked. A field is kept only when it is ticked and its text is not exactly
                    ' empty.
                    If CheckLine13.Checked And TxtLine13.Text <> "" Then lst11.Add(TxtLine13.Text)
                    If CheckLine14.Checked And TxtLine14.Text <> "" Then lst11.Add(TxtLine14.Text)

                    ' Group 2's list begins with field 21 under the same ticked-and-non-empty
                    ' rule. Its first kept field can be any of 21 to 24.
                    If CheckLine21.Checked And TxtLine21.Text <> "" Then lst21.Add(TxtLine21.Text)
                    If CheckLine22.Checked And TxtLine22.Text <> "" Then lst21.Add(TxtLine22.Text)
                    If CheckLine23.Checked And TxtLine23.Text <> "" Then lst21.Add(TxtLine23.Text)
                    If CheckLine24.Checked And TxtLine24.Text <> "" Then lst21.Add(TxtLine24.Text)

                    If CheckLine31.Checked And TxtLine31.Text <> "" Then lst31.Add(TxtLine31.Text)
                    If CheckLine32.Checked And TxtLine32.Text <> "" Then lst31.Add(TxtLine32.Text)
                    If CheckLine33.Checked And TxtLine33.Text <> "" Then lst31.Add(TxtLine33.Text)
                    If CheckLine34.Checked And TxtLine34.Text <> "" Then lst31.Add(TxtLine34.Text)

                    If CheckLine41.Checked And TxtLine41.Text <> "" Then lst41.Add(TxtLine41.Text)
                    If CheckLine42.Checked And TxtLine42.Text <> "" Then lst41.Add(TxtLine42.Text)
                    If CheckLine43.Checked And TxtLine43.Text <> "" Then lst41.Add(TxtLine43.Text)
                    If CheckLine44.Checked And TxtLine44.Text <> "" Then lst41.Add(TxtLine44.Text)

                    If CheckLine51.Checked And TxtLine51.Text <> "" Then lst51.Add(TxtLine51.Text)
                    If CheckLine52.Checked And TxtLine52.Text <> "" Then lst51.Add(TxtLine52.Text)
                    If CheckLine53.Checked And TxtLine53.Text <> "" Then lst51.Add(TxtLine53.Text)
                    If CheckLine54.Checked And TxtLine54.Text <> "" Then lst51.Add(TxtLine54.Text)

                    ' A field that passed validation but is empty is still dropped here, so
                    ' validation and collection do not always agree on which fields are used.
                    If CheckLine61.Checked And TxtLine61.Text <> "" Then lst61.Add(TxtLine61.Text)
                    If CheckLine62.Checked And TxtLine62.Text <> "" Then lst61.Add(TxtLine62.Text)
                    If CheckLine63.Checked And TxtLine63.Text <> "" Then lst61.Add(TxtLine63.Text)
                    If CheckLine64.Checked And TxtLine64.Text <> "" Then lst61.Add(TxtLine64.Text)

                    ' Example: with field 12 unticked and fields 13 and 14 ticked, lst11 holds the
                    ' texts of 13 and 14. rng12 then gets field 13's text, rng13 gets field 14's,
                    ' and rng14 stays Nothing. An empty list makes the loop run zero times.
                    For i As Integer = 1 To lst11.Count
                        Select Case i
                            Case 1
                                rng12 = lst11(0)
                            Case 2
                                rng13 = lst11(1)
                            Case 3
                                rng14 = lst11(2)
                        End Select
                    Next i
                    ' Example: if only field 23 is kept in group 2, rng21 receives TxtLine23's
                    ' text and rng22 to rng24 stay Nothing. StepChart sees that range in the
                    ' group's first slot.
                    For i As Integer = 1 To lst21.Count
                        Select Case i
                            Case 1
                                rng21 = lst21(0)
                            Case 2
                                rng22 = lst21(1)
                            Case 3
                                rng23 = lst21(2)
                            Case 4
                                rng24 = lst21(3)
                        End Select
                    Next i
                    ' The Select Case has no Case Else because each list is built from four fields
                    ' and can never exceed four entries.
                    For i As Integer = 1 To lst31.Count
                        Select Case i
                            Case 1
                                rng31 = lst31(0)
                            Case 2
                                rng32 = lst31(1)
                            Case 3
                                rng33 = lst31(2)
                            Case 4
                                rng34 = lst31(3)
                        End Select
                    Next i
                    ' Group 4 closes up the same way. For example, fields 42 and 44 kept give
                    ' rng41 and rng42.
                    For i As Integer = 1 To lst41.Count
                        Select Case i
                            Case 1
                                rng41 = lst41(0)
                            Case 2
                                rng42 = lst41(1)
                            Case 3
                                rng43 = lst41(2)
                            Case 4
                                rng44 = lst41(3)
                        End Select
                    Next i
                    ' Group 5 fills its slots from the front in list order.
                    For i As Integer = 1 To lst51.Count
                        Select Case i
                            Case 1
                                rng51 = lst51(0)
                            Case 2
                                rng52 = lst51(1)
                            Case 3
                                rng53 = lst51(2)
                            Case 4
                                rng54 = lst51(3)
                        End Select
                    Next i
                    ' After group 6, every rng slot holds either a kept field's text or Nothing.
                    ' No empty strings are passed for unused slots.
                    For i As Integer = 1 To lst61.Count
                        Select Case i
                            Case 1
                                rng61 = lst61(0)
                            Case 2
                                rng62 = lst61(1)
                            Case 3
                                rng63 = lst61(2)
                            Case 4
                                rng64 = lst61(3)
                        End Select
                    Next i

                    'Formats
                    If CheckLine12.Checked And TxtLine12.Text <> "" Then lstFormats1.Add(CbxFormatLine12.SelectedIndex)
                    ' Formats use the same ticked-and-non-empty test as the ranges. lstFormats1
                    ' therefore has the same length and order as lst11, and each compacted format
                    ' lines up with its compacted range.
                    If CheckLine13.Checked And TxtLine13.Text <> "" Then lstFormats1.Add(CbxFormatLine13.SelectedIndex)
                    If CheckLine14.Checked And TxtLine14.Text <> "" Then lstFormats1.Add(CbxFormatLine14.SelectedIndex)

                    ' Group 2's format indexes are collected under the same rule, so they line up
                    ' with lst21 entry for entry.
                    If CheckLine21.Checked And TxtLine21.Text <> "" Then lstFormats2.Add(CbxFormatLine21.SelectedIndex)
                    If CheckLine22.Checked And TxtLine22.Text <> "" Then lstFormats2.Add(CbxFormatLine22.SelectedIndex)
                    If CheckLine23.Checked And TxtLine23.Text <> "" Then lstFormats2.Add(CbxFormatLine23.SelectedIndex)
                    If CheckLine24.Checked And TxtLine24.Text <> "" Then lstFormats2.Add(CbxFormatLine24.SelectedIndex)

                    If CheckLine31.Checked And TxtLine31.Text <> "" Then lstFormats3.Add(CbxFormatLine31.SelectedIndex)
                    If CheckLine32.Checked And TxtLine32.Text <> "" Then lstFormats3.Add(CbxFormatLine32.SelectedIndex)
                    If CheckLine33.Checked And TxtLine33.Text <> "" Then lstFormats3.Add(CbxFormatLine33.SelectedIndex)
                    If CheckLine34.Checked And TxtLine34.Text <> "" Then lstFormats3.Add(CbxFormatLine34.SelectedIndex)

                    If CheckLine41.Checked And TxtLine41.Text <> "" Then lstFormats4.Add(CbxFormatLine41.SelectedIndex)
                    If CheckLine42.Checked And TxtLine42.Text <> "" Then lstFormats4.Add(CbxFormatLine42.SelectedIndex)
                    If CheckLine43.Checked And TxtLine43.Text <> "" Then lstFormats4.Add(CbxFormatLine43.SelectedIndex)
                    If CheckLine44.Checked And TxtLine44.Text <> "" Then lstFormats4.Add(CbxFormatLine44.SelectedIndex)

                    If CheckLine51.Checked And TxtLine51.Text <> "" Then lstFormats5.Add(CbxFormatLine51.SelectedIndex)
                    If CheckLine52.Checked And TxtLine52.Text <> "" Then lstFormats5.Add(CbxFormatLine52.SelectedIndex)
                    If CheckLine53.Checked And TxtLine53.Text <> "" Then lstFormats5.Add(CbxFormatLine53.SelectedIndex)
                    If CheckLine54.Checked And TxtLine54.Text <> "" Then lstFormats5.Add(CbxFormatLine54.SelectedIndex)

                    If CheckLine61.Checked And TxtLine61.Text <> "" Then lstFormats6.Add(CbxFormatLine61.SelectedIndex)
                    If CheckLine62.Checked And TxtLine62.Text <> "" Then lstFormats6.Add(CbxFormatLine62.SelectedIndex)
                    If CheckLine63.Checked And TxtLine63.Text <> "" Then lstFormats6.Add(CbxFormatLine63.SelectedIndex)
                    If CheckLine64.Checked And TxtLine64.Text <> "" Then lstFormats6.Add(CbxFormatLine64.SelectedIndex)

                    ' Number formats close up under the same rule as the ranges, so each format
                    ' slot belongs to the range in the same slot. Format slots the list does not
                    ' reach stay 0. CbxFormatLine11 is not in this list and is passed directly.
                    For i As Integer = 1 To lstFormats1.Count
                        ' Example: with only field 14 kept and CbxFormatLine14 at index 2, fmt12 =
                        ' 2 while fmt13 and fmt14 stay 0.
                        Select Case i
                            Case 1
                                fmt12 = lstFormats1(0)
                            Case 2
                                fmt13 = lstFormats1(1)
                            Case 3
                                fmt14 = lstFormats1(2)
                        End Select
                    Next i
                    ' Group 2's formats fill fmt21 onward. An unselected but kept format adds -1,
                    ' which is passed on as it is.
                    For i As Integer = 1 To lstFormats2.Count
                        Select Case i
                            Case 1
                                fmt21 = lstFormats2(0)
                            Case 2
                                fmt22 = lstFormats2(1)
                            Case 3
                                fmt23 = lstFormats2(2)
                            Case 4
                                fmt24 = lstFormats2(3)
                        End Select
                    Next i
                    ' Group 3's formats follow its compacted ranges slot for slot.
                    For i As Integer = 1 To lstFormats3.Count
                        Select Case i
                            Case 1
                                fmt31 = lstFormats3(0)
                            Case 2
                                fmt32 = lstFormats3(1)
                            Case 3
                                fmt33 = lstFormats3(2)
                            Case 4
                                fmt34 = lstFormats3(3)
                        End Select
                    Next i
                    ' Group 4's formats follow its compacted ranges slot for slot.
                    For i As Integer = 1 To lstFormats4.Count
                        Select Case i
                            Case 1
                                fmt41 = lstFormats4(0)
                            Case 2
                                fmt42 = lstFormats4(1)
                            Case 3
                                fmt43 = lstFormats4(2)
                            Case 4
                                fmt44 = lstFormats4(3)
                        End Select
                    Next i
                    ' Group 5's formats follow its compacted ranges slot for slot.
                    For i As Integer = 1 To lstFormats5.Count
                        Select Case i
                            Case 1
                                fmt51 = lstFormats5(0)
                            Case 2
                                fmt52 = lstFormats5(1)
                            Case 3
                                fmt53 = lstFormats5(2)
                            Case 4
                                fmt54 = lstFormats5(3)
                        End Select
                    Next i
                    ' Group 6's formats fill the last four number format slots of the call.
                    For i As Integer = 1 To lstFormats6.Count
                        Select Case i
                            Case 1
                                fmt61 = lstFormats6(0)
                            Case 2
                                fmt62 = lstFormats6(1)
                            Case 3
                                fmt63 = lstFormats6(2)
                            Case 4
                                fmt64 = lstFormats6(3)
                        End Select
                    Next i

                    'Marker check
                    lstMarkers1.Add(CheckMarkers11.Checked)
                    ' lstMarkers1 always starts with CheckMarkers11, whatever CheckLine11 says, so
                    ' mkr11 reflects that box directly. Kept fields 12 to 14 then append their own
                    ' boxes.
                    If CheckLine12.Checked And TxtLine12.Text <> "" Then lstMarkers1.Add(CheckMarkers12.Checked)
                    If CheckLine13.Checked And TxtLine13.Text <> "" Then lstMarkers1.Add(CheckMarkers13.Checked)
                    If CheckLine14.Checked And TxtLine14.Text <> "" Then lstMarkers1.Add(CheckMarkers14.Checked)

                    ' Group 2 has no unconditional first entry. If none of fields 21 to 24 are
                    ' kept, lstMarkers2 is empty and mkr21 to mkr24 stay False.
                    If CheckLine21.Checked And TxtLine21.Text <> "" Then lstMarkers2.Add(CheckMarkers21.Checked)
                    If CheckLine22.Checked And TxtLine22.Text <> "" Then lstMarkers2.Add(CheckMarkers22.Checked)
                    If CheckLine23.Checked And TxtLine23.Text <> "" Then lstMarkers2.Add(CheckMarkers23.Checked)
                    If CheckLine24.Checked And TxtLine24.Text <> "" Then lstMarkers2.Add(CheckMarkers24.Checked)

                    If CheckLine31.Checked And TxtLine31.Text <> "" Then lstMarkers3.Add(CheckMarkers31.Checked)
                    If CheckLine32.Checked And TxtLine32.Text <> "" Then lstMarkers3.Add(CheckMarkers32.Checked)
                    If CheckLine33.Checked And TxtLine33.Text <> "" Then lstMarkers3.Add(CheckMarkers33.Checked)
                    If CheckLine34.Checked And TxtLine34.Text <> "" Then lstMarkers3.Add(CheckMarkers34.Checked)

                    If CheckLine41.Checked And TxtLine41.Text <> "" Then lstMarkers4.Add(CheckMarkers41.Checked)
                    If CheckLine42.Checked And TxtLine42.Text <> "" Then lstMarkers4.Add(CheckMarkers42.Checked)
                    If CheckLine43.Checked And TxtLine43.Text <> "" Then lstMarkers4.Add(CheckMarkers43.Checked)
                    If CheckLine44.Checked And TxtLine44.Text <> "" Then lstMarkers4.Add(CheckMarkers44.Checked)

                    If CheckLine51.Checked And TxtLine51.Text <> "" Then lstMarkers5.Add(CheckMarkers51.Checked)
                    If CheckLine52.Checked And TxtLine52.Text <> "" Then lstMarkers5.Add(CheckMarkers52.Checked)
                    If CheckLine53.Checked And TxtLine53.Text <> "" Then lstMarkers5.Add(CheckMarkers53.Checked)
                    If CheckLine54.Checked And TxtLine54.Text <> "" Then lstMarkers5.Add(CheckMarkers54.Checked)

                    If CheckLine61.Checked And TxtLine61.Text <> "" Then lstMarkers6.Add(CheckMarkers61.Checked)
                    If CheckLine62.Checked And TxtLine62.Text <> "" Then lstMarkers6.Add(CheckMarkers62.Checked)
                    If CheckLine63.Checked And TxtLine63.Text <> "" Then lstMarkers6.Add(CheckMarkers63.Checked)
                    If CheckLine64.Checked And TxtLine64.Text <> "" Then lstMarkers6.Add(CheckMarkers64.Checked)

                    ' Each kept range adds the state of its own marker box, so the flags follow
                    ' the range slots. The first range of group 1 is always kept. With lines 12 to
                    ' 14 kept, ticking CheckMarkers13 and CheckMarkers14 gives mkr13 = mkr14 = True
                    ' while mkr12 stays False.
                    For i As Integer = 1 To lstMarkers1.Count
                        Select Case i
                            Case 1
                                mkr11 = lstMarkers1(0)
                            Case 2
                                mkr12 = lstMarkers1(1)
                            Case 3
                                mkr13 = lstMarkers1(2)
                            Case 4
                                mkr14 = lstMarkers1(3)
                        End Select
                    Next i
                    ' Example: fields 21 and 24 kept, with only CheckMarkers24 ticked, give
                    ' lstMarkers2 = False, True. So mkr21 = False and mkr22 = True.
                    For i As Integer = 1 To lstMarkers2.Count
                        Select Case i
                            Case 1
                                mkr21 = lstMarkers2(0)
                            Case 2
                                mkr22 = lstMarkers2(1)
                            Case 3
                                mkr23 = lstMarkers2(2)
                            Case 4
                                mkr24 = lstMarkers2(3)
                        End Select
                    Next i
                    ' Group 3's marker flags close up with its ranges, so a flag for a dropped
                    ' field never reaches the call.
                    For i As Integer = 1 To lstMarkers3.Count
                        Select Case i
                            Case 1
                                mkr31 = lstMarkers3(0)
                            Case 2
                                mkr32 = lstMarkers3(1)
                            Case 3
                                mkr33 = lstMarkers3(2)
                            Case 4
                                mkr34 = lstMarkers3(3)
                        End Select
                    Next i
                    For i As Integer = 1 To lstMarkers4.Count
                        Select Case i
                            Case 1
                                mkr41 = lstMarkers4(0)
                            Case 2
                                mkr42 = lstMarkers4(1)
                            Case 3
                                mkr43 = lstMarkers4(2)
                            Case 4
                                mkr44 = lstMarkers4(3)
                        End Select
                    Next i
                    For i As Integer = 1 To lstMarkers5.Count
                        Select Case i
                            Case 1
                                mkr51 = lstMarkers5(0)
                            Case 2
                                mkr52 = lstMarkers5(1)
                            Case 3
                                mkr53 = lstMarkers5(2)
                            Case 4
                                mkr54 = lstMarkers5(3)
                        End Select
                    Next i
                    ' After group 6, any slot not reached by its list stays False.
                    For i As Integer = 1 To lstMarkers6.Count
                        Select Case i
                            Case 1
                                mkr61 = lstMarkers6(0)
                            Case 2
                                mkr62 = lstMarkers6(1)
                            Case 3
                                mkr63 = lstMarkers6(2)
                            Case 4
                                mkr64 = lstMarkers6(3)
                        End Select
                    Next i

                    'Marker formats
                    ' Marker formats follow the range slots too; a kept range without a selection
                    ' adds -1, which the fallback further down replaces. Unlike the range and
                    ' number format lists, group 1 here starts at CbxFormatMarkers11.
                    lstMFormats1.Add(CbxFormatMarkers11.SelectedIndex)
                    ' Each kept field appends its marker format index, which is -1 when nothing is
                    ' selected in that combo box. Those -1 values survive the loops and are
                    ' handled by the fallback.
                    If CheckLine12.Checked And TxtLine12.Text <> "" Then lstMFormats1.Add(CbxFormatMarkers12.SelectedIndex)
                    If CheckLine13.Checked And TxtLine13.Text <> "" Then lstMFormats1.Add(CbxFormatMarkers13.SelectedIndex)
                    If CheckLine14.Checked And TxtLine14.Text <> "" Then lstMFormats1.Add(CbxFormatMarkers14.SelectedIndex)

                    ' Group 2's marker formats start with field 21 under the same condition as its
                    ' ranges.
                    If CheckLine21.Checked And TxtLine21.Text <> "" Then lstMFormats2.Add(CbxFormatMarkers21.SelectedIndex)
                    If CheckLine22.Checked And TxtLine22.Text <> "" Then lstMFormats2.Add(CbxFormatMarkers22.SelectedIndex)
                    If CheckLine23.Checked And TxtLine23.Text <> "" Then lstMFormats2.Add(CbxFormatMarkers23.SelectedIndex)
                    If CheckLine24.Checked And TxtLine24.Text <> "" Then lstMFormats2.Add(CbxFormatMarkers24.SelectedIndex)

                    If CheckLine31.Checked And TxtLine31.Text <> "" Then lstMFormats3.Add(CbxFormatMarkers31.SelectedIndex)
                    If CheckLine32.Checked And TxtLine32.Text <> "" Then lstMFormats3.Add(CbxFormatMarkers32.SelectedIndex)
                    If CheckLine33.Checked And TxtLine33.Text <> "" Then lstMFormats3.Add(CbxFormatMarkers33.SelectedIndex)
                    If CheckLine34.Checked And TxtLine34.Text <> "" Then lstMFormats3.Add(CbxFormatMarkers34.SelectedIndex)

                    If CheckLine41.Checked And TxtLine41.Text <> "" Then lstMFormats4.Add(CbxFormatMarkers41.SelectedIndex)
                    If CheckLine42.Checked And TxtLine42.Text <> "" Then lstMFormats4.Add(CbxFormatMarkers42.SelectedIndex)
                    If CheckLine43.Checked And TxtLine43.Text <> "" Then lstMFormats4.Add(CbxFormatMarkers43.SelectedIndex)
                    If CheckLine44.Checked And TxtLine44.Text <> "" Then lstMFormats4.Add(CbxFormatMarkers44.SelectedIndex)

                    If CheckLine51.Checked And TxtLine51.Text <> "" Then lstMFormats5.Add(CbxFormatMarkers51.SelectedIndex)
                    If CheckLine52.Checked And TxtLine52.Text <> "" Then lstMFormats5.Add(CbxFormatMarkers52.SelectedIndex)
                    If CheckLine53.Checked And TxtLine53.Text <> "" Then lstMFormats5.Add(CbxFormatMarkers53.SelectedIndex)
                    If CheckLine54.Checked And TxtLine54.Text <> "" Then lstMFormats5.Add(CbxFormatMarkers54.SelectedIndex)

                    If CheckLine61.Checked And TxtLine61.Text <> "" Then lstMFormats6.Add(CbxFormatMarkers61.SelectedIndex)
                    If CheckLine62.Checked And TxtLine62.Text <> "" Then lstMFormats6.Add(CbxFormatMarkers62.SelectedIndex)
                    If CheckLine63.Checked And TxtLine63.Text <> "" Then lstMFormats6.Add(CbxFormatMarkers63.SelectedIndex)
                    If CheckLine64.Checked And TxtLine64.Text <> "" Then lstMFormats6.Add(CbxFormatMarkers64.SelectedIndex)

                    ' The loop starts at 0 so that Case 0 first marks all four slots of the group
                    ' as -1, and cases 1 to Count then overwrite the leading slots in order. With
                    ' an empty list only Case 0 runs, and all four slots stay -1 until the
                    ' fallback further down. Example: with line 12 kept and only CbxFormatMarkers12
                    ' selected, at index 2, fmtMkr12 = 2 and the other three stay -1. Groups 2 to 6
                    ' below use the same reset-then-fill pattern.
                    For i As Integer = 0 To lstMFormats1.Count
                        Select Case i
                            Case 0
                                fmtMkr11 = -1
                                fmtMkr12 = -1
                                fmtMkr13 = -1
                                fmtMkr14 = -1
                            Case 1
                                fmtMkr11 = lstMFormats1(0)
                            Case 2
                                fmtMkr12 = lstMFormats1(1)
                            Case 3
                                fmtMkr13 = lstMFormats1(2)
                            Case 4
                                fmtMkr14 = lstMFormats1(3)
                        End Select
                    Next i
                    ' Example: lstMFormats2 holding the single entry 4 sets all four slots to -1
                    ' in Case 0, then sets fmtMkr21 = 4 in Case 1. fmtMkr22 to fmtMkr24 keep -1.
                    For i As Integer = 0 To lstMFormats2.Count
                        Select Case i
                            Case 0
                                fmtMkr21 = -1
                                fmtMkr22 = -1
                                fmtMkr23 = -1
                                fmtMkr24 = -1
                            Case 1
                                fmtMkr21 = lstMFormats2(0)
                            Case 2
                                fmtMkr22 = lstMFormats2(1)
                            Case 3
                                fmtMkr23 = lstMFormats2(2)
                            Case 4
                                fmtMkr24 = lstMFormats2(3)
                        End Select
                    Next i
                    ' Group 3 resets and fills the same way. Because Case 0 always runs, no value
                    ' from a previous statement can leak into these slots.
                    For i As Integer = 0 To lstMFormats3.Count
                        Select Case i
                            Case 0
                                fmtMkr31 = -1
                                fmtMkr32 = -1
                                fmtMkr33 = -1
                                fmtMkr34 = -1
                            Case 1
                                fmtMkr31 = lstMFormats3(0)
                            Case 2
                                fmtMkr32 = lstMFormats3(1)
                            Case 3
                                fmtMkr33 = lstMFormats3(2)
                            Case 4
                                fmtMkr34 = lstMFormats3(3)
                        End Select
                    Next i
                    For i As Integer = 0 To lstMFormats4.Count
                        Select Case i
                            Case 0
                                fmtMkr41 = -1
                                fmtMkr42 = -1
                                fmtMkr43 = -1
                                fmtMkr44 = -1
                            Case 1
                                fmtMkr41 = lstMFormats4(0)
                            Case 2
                                fmtMkr42 = lstMFormats4(1)
                            Case 3
                                fmtMkr43 = lstMFormats4(2)
                            Case 4
                                fmtMkr44 = lstMFormats4(3)
                        End Select
                    Next i
                    For i As Integer = 0 To lstMFormats5.Count
                        Select Case i
                            Case 0
                                fmtMkr51 = -1
                                fmtMkr52 = -1
                                fmtMkr53 = -1
                                fmtMkr54 = -1
                            Case 1
                                fmtMkr51 = lstMFormats5(0)
                            Case 2
                                fmtMkr52 = lstMFormats5(1)
                            Case 3
                                fmtMkr53 = lstMFormats5(2)
                            Case 4
                                fmtMkr54 = lstMFormats5(3)
                        End Select
                    Next i
                    ' Group 6 completes the marker format slots. Every slot is now either a list
                    ' value or -1.
                    For i As Integer = 0 To lstMFormats6.Count
                        Select Case i
                            Case 0
                                fmtMkr61 = -1
                                fmtMkr62 = -1
                                fmtMkr63 = -1
                                fmtMkr64 = -1
                            Case 1
                                fmtMkr61 = lstMFormats6(0)
                            Case 2
                                fmtMkr62 = lstMFormats6(1)
                            Case 3
                                fmtMkr63 = lstMFormats6(2)
                            Case 4
                                fmtMkr64 = lstMFormats6(3)
                        End Select
                    Next i

                    'X-Axis
                    If CheckAxis1.Checked And TxtXaxis1.Text <> "" Then lstAxis.Add(TxtXaxis1.Text)
                    ' Axis fields use the ticked-and-non-empty rule here. The length check near
                    ' the top totaled every non-empty axis field, ticked or not.
                    If CheckAxis2.Checked And TxtXaxis2.Text <> "" Then lstAxis.Add(TxtXaxis2.Text)
                    If CheckAxis3.Checked And TxtXaxis3.Text <> "" Then lstAxis.Add(TxtXaxis3.Text)
                    If CheckAxis4.Checked And TxtXaxis4.Text <> "" Then lstAxis.Add(TxtXaxis4.Text)

                    ' Axis ranges close up the same way as series ranges, taking ticked and
                    ' non-empty fields only. Unused xAxis slots reach StepChart as Nothing.
                    For i As Integer = 1 To lstAxis.Count
                        ' Example: axis fields 2 and 4 kept give xAxis1 = the text of TxtXaxis2
                        ' and xAxis2 = the text of TxtXaxis4, while xAxis3 and xAxis4 stay
                        ' Nothing.
                        Select Case i
                            Case 1
                                xAxis1 = lstAxis(0)
                            Case 2
                                xAxis2 = lstAxis(1)
                            Case 3
                                xAxis3 = lstAxis(2)
                            Case 4
                                xAxis4 = lstAxis(3)
                        End Select
                    Next i

                    'Fill up the unused parts
                    If fmtMkr11 = -1 Then fmtMkr11 = CbxFormatLine11.SelectedIndex
                    ' Each slot still at -1 takes the number format of the same slot, just as
                    ' fmtMkr11 takes CbxFormatLine11, which may itself be -1. Example: fmtMkr12 =
                    ' -1 with fmt12 = 5 becomes 5. For a slot no range reached, fmt12 is 0, so
                    ' fmtMkr12 becomes 0.
                    If fmtMkr12 = -1 Then fmtMkr12 = fmt12
                    If fmtMkr13 = -1 Then fmtMkr13 = fmt13
                    If fmtMkr14 = -1 Then fmtMkr14 = fmt14

                    ' Groups 2 to 6 fall back to fmt21 and the like, which are 0 for unused slots.
                    ' After this block a slot stays -1 only when its own number format index is
                    ' -1.
                    If fmtMkr21 = -1 Then fmtMkr21 = fmt21
                    If fmtMkr22 = -1 Then fmtMkr22 = fmt22
                    If fmtMkr23 = -1 Then fmtMkr23 = fmt23
                    If fmtMkr24 = -1 Then fmtMkr24 = fmt24

                    If fmtMkr31 = -1 Then fmtMkr31 = fmt31
                    If fmtMkr32 = -1 Then fmtMkr32 = fmt32
                    If fmtMkr33 = -1 Then fmtMkr33 = fmt33
                    If fmtMkr34 = -1 Then fmtMkr34 = fmt34

                    If fmtMkr41 = -1 Then fmtMkr41 = fmt41
                    If fmtMkr42 = -1 Then fmtMkr42 = fmt42
                    If fmtMkr43 = -1 Then fmtMkr43 = fmt43
                    If fmtMkr44 = -1 Then fmtMkr44 = fmt44

                    If fmtMkr51 = -1 Then fmtMkr51 = fmt51
                    If fmtMkr52 = -1 Then fmtMkr52 = fmt52
                    If fmtMkr53 = -1 Then fmtMkr53 = fmt53
                    If fmtMkr54 = -1 Then fmtMkr54 = fmt54

                    ' Group 6 is the last fallback. Every argument of the call below is now set,
                    ' either from the dialog or from the defaults described above.
                    If fmtMkr61 = -1 Then fmtMkr61 = fmt61
                    If fmtMkr62 = -1 Then fmtMkr62 = fmt62
                    If fmtMkr63 = -1 Then fmtMkr63 = fmt63
                    If fmtMkr64 = -1 Then fmtMkr64 = fmt64

                    ' Draw the desired chart.
                    VELBENO_Charts.StepChart(TxtDest.Text, TxtLine11.Text, rng12, rng13, rng14, rng21, rng22, rng23, rng24, rng31, rng32, rng33, rng34, rng41, rng42, rng43, rng44, rng51, rng52, rng53, rng54, rng61, rng62, rng63, rng64,
                                     CbxFormatLine11.SelectedIndex,
                                      fmt12, fmt13, fmt14, fmt21, fmt22, fmt23, fmt24, fmt31, fmt32, fmt33, fmt34, fmt41, fmt42, fmt43, fmt44, fmt51, fmt52, fmt53, fmt54, fmt61, fmt62, fmt63, fmt64,
                                   mkr11, mkr12, mkr13, mkr14, mkr21, mkr22, mkr23, mkr24, mkr31, mkr32, mkr33, mkr34,
                                   mkr41, mkr42, mkr43, mkr44, mkr51, mkr52, mkr53, mkr54, mkr61, mkr62, mkr63, mkr64,
                                   fmtMkr11, fmtMkr12, fmtMkr13, fmtMkr14, fmtMkr21, fmtMkr22, fmtMkr23, fmtMkr24, fmtMkr31, fmtMkr32, fmtMkr33, fmtMkr34,
                                   fmtMkr41, fmtMkr42, fmtMkr43, fmtMkr44, fmtMkr51, fmtMkr52, fmtMkr53, fmtMkr54, fmtMkr61, fmtMkr62, fmtMkr63, fmtMkr64,
                                   xAxis1, xAxis2, xAxis3, xAxis4, False,
                                   "", "", "", "", "", "", "", "",
                                   False, False, False)
                End If
            End If

        Catch ex As Exception
            ' Any failure is logged and a message box is shown. This includes an address
            ' Excel cannot resolve and a pivot name with fewer than two bracketed parts.
            Log.Error(ex, "Exception during line chart creation.")
            ' The message is shown after the error is logged, so the log entry exists while the
            ' box is open. When it is closed, Finally runs and the END log line below is written.
            VB.MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' These resets run on every exit, including each Exit Sub and each logged exception. A
            ' check that stops early therefore still leaves screen updating on and Chk False.
            VELBENO_Language.isSpecialProcedureOn = False
            ' Screen updating is switched on even on paths that never turned it off, such as the
            ' protection exit or the pivot-in-selection path.
            App.ScreenUpdating = True
            ' The flag and screen resets come before the three release calls, and Chk is reset
            ' last.
            VELBENO_COM.Release(Rng)
            ' Wks and Wkb are released on every exit from the Try, and nothing after this block
            ' uses them.
            VELBENO_COM.Release(Wks)
            VELBENO_COM.Release(Wkb)
            ' Chk is cleared last, so it is False after the handler returns whether or not the
            ' pivot-in-selection branch set it.
            Chk = False
        End Try
        ' This END log line is reached only when the Try finishes or the Catch handles an error.
        ' Each Exit Sub inside the Try runs Finally and then leaves the Sub, skipping this line.
        Log.InfoExtended("END", "BtnCreate_Click", 3647)
    End Sub

End Class
