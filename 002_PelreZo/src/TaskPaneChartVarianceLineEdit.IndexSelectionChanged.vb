Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ADXExcelTaskPane

#Region "005.CbxIndex_Selection"

#Region "Cbx Selection"
    'select comboBox index
    Private Sub CbxIndex_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxIndex.SelectedIndexChanged
        ' Fills the editing controls for the variance line chosen in CbxIndex. It reads the first
        ' shape of the active chart to get the chart type and the workbook name prefix. It then
        ' looks up defined names built from that prefix and the line ID to pick the series and the
        ' first and second points. Every COM reference is declared here as Nothing, so the Finally
        ' block can pass each one to VELBENO_COM.Release whichever step an exception stops at.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWb As Excel.Workbook = Nothing
        Dim xlNames As Excel.Names = Nothing
        Dim xlNameRng As Excel.Name = Nothing
        Dim xlChart As Excel.Chart = Nothing
        Dim xlShapes As Excel.Shapes = Nothing
        Dim xlShape As Excel.Shape = Nothing

        ' xlRng holds the range behind a _FIRST or _SECOND name. xlRng0 and xlRngS1 hold single
        ' label cells inside the point loops. xlCellsRng holds the cells of the series range, and
        ' its count sets how many points are listed.
        Dim xlRng As Excel.Range = Nothing
        Dim xlRng0 As Excel.Range = Nothing
        Dim xlRngS1 As Excel.Range = Nothing
        Dim xlCellsRng As Excel.Range = Nothing

        ' xlNameRng0 and xlNameRng1 are the per-line _FIRST_VAL and _SECOND_VAL names. xlNmRng0
        ' and xlNmRng1 are their ranges, whose formula text is searched to find which series each
        ' end of the line uses.
        Dim xlNameRng0 As Excel.Name = Nothing
        Dim xlNameRng1 As Excel.Name = Nothing
        Dim xlNmRng0 As Excel.Range = Nothing
        Dim xlNmRng1 As Excel.Range = Nothing

        ' These hold the chart-wide _VL0_F and _VL0_B names and ranges. The point-list code reuses
        ' xlNmRngSeriesAddrF and xlNmRngSeriesAddrS for the label ranges, so by the Finally block
        ' they may refer to labels rather than series.
        Dim xlNmSeriesAddrF As Excel.Name = Nothing
        Dim xlNmSeriesAddrS As Excel.Name = Nothing
        Dim xlNmRngSeriesAddrF As Excel.Range = Nothing
        Dim xlNmRngSeriesAddrS As Excel.Range = Nothing

        Try
            ' SelectedIndex is -1 when CbxIndex has no current item, for example after its items
            ' are cleared. That case goes to the Else branch, which switches the controls off.
            If CbxIndex.SelectedIndex <> -1 Then
                ' The flag is cleared in Finally on every path, including an exception.
                isCbxIndexLoading = True
                ButtonON(BtnDelete)
                ButtonON(BtnLeft)
                ButtonON(BtnRight)
                ButtonON(BtnChangeLocation)
                ButtonON(BtnUpdateLineColor)
                ' The point lists are enabled for every chart type, but their items are rebuilt
                ' only in the first Case group. LINE, STEP and the stacked types only select among
                ' the items already present.
                CbxFirstPoint.Enabled = True
                CbxSecondPoint.Enabled = True
                RadioIncreaseGood.Enabled = True
                RadioIncreaseBad.Enabled = True
                RadioIncreaseNeutral.Enabled = True
                CheckAbsolute.Enabled = True
                CheckRelative.Enabled = True

                ' The series choices and checkboxes are cleared first. A line whose formulas match
                ' no series then shows nothing instead of the previous line's choice.
                CbxSeriesFirst.SelectedIndex = -1
                CbxSeriesSecond.SelectedIndex = -1

                CheckAbsolute.Checked = False
                CheckRelative.Checked = False

                ' The label size and nudge buttons are switched through Enabled directly, the same
                ' way the Else branch turns them off.
                BtnLblIncrease.Enabled = True
                BtnLblDecrease.Enabled = True
                BtnLblMoveDown.Enabled = True
                BtnLblMoveLeft.Enabled = True
                BtnLblMoveRight.Enabled = True
                BtnLblMoveUp.Enabled = True

                ' Every defined name below is looked up in the active workbook's Names collection,
                ' so the lookups depend on the active chart's names existing in that workbook.
                xlWb = xlApp.ActiveWorkbook
                xlNames = xlWb.Names
                ' If no chart is active, xlChart is Nothing and the next line throws. The Catch
                ' logs it, so the pane keeps the controls enabled above.
                xlChart = xlApp.ActiveChart
                ' Shapes holds the shapes drawn inside the chart. Item(1) below throws if the
                ' chart has none, and the Catch logs it.
                xlShapes = xlChart.Shapes
                ' The chart type and shape number come only from the name of the first shape in
                ' the chart.
                xlShape = xlShapes.Item(1)
                Dim xlShapeName As String = xlShape.Name

                ' The shape name must have a second "_" before a "#". Because Mid is 1-based,
                ' startPos + 2 starts just after that underscore. For example, "A_B_COLUMN#2"
                ' gives startPos 3, endPos 10, length 6, and chartType "COLUMN". With no "#", the
                ' length is negative and Mid throws.
                Dim startPos As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1) 'skip first _
                ' IndexOf returns the first "#", so a name with more than one "#" is cut at the
                ' first one, both here and when the front name is built below.
                Dim endPos As Integer = xlShape.Name.IndexOf("#")
                Dim length As Integer = endPos - startPos - 1
                Dim chartType As String = Mid(xlShape.Name, startPos + 2, length)
                ' Only the one character after "#" is taken, so "#12" yields "1".
                Dim xlShapeNumber As String = xlShape.Name.Substring(endPos + 1, 1) 'shape number after #
                Dim xlShapeFrontName As String
                ' The workbook names are built from the part before "#", with the chart prefix
                ' swapped for the plain prefix. Every name looked up below starts with this.
                xlShapeFrontName = Replace(xlShape.Name.Substring(0, endPos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                ' SrcVal1 and SrcVal2 hold the chart-wide series names, and SrcValF and SrcValS
                ' the per-line value names. SrcIndexF and SrcIndexS first hold the formula text of
                ' those values and are later reused for the _FIRST and _SECOND name strings.
                Dim SrcVal1 As String
                Dim SrcVal2 As String
                Dim SrcValF As String
                Dim SrcValS As String
                Dim SrcIndexF As String
                Dim SrcIndexS As String
                ' A plus-label cell whose value equals one of these integers is treated like an
                ' empty cell. Matching uses Object.Equals, so only a boxed value of the same type
                ' matches.
                Dim errVal() As Object = {-2146826246, -2146826281, -2146826273, -2146826265, -2146826259, -2146826288, -2146826252}

                ' An empty ID skips all loading. The controls enabled above stay enabled, and
                ' Finally still clears the flag.
                Dim varLineId As String = ExtractVL_ID(CStr(CbxIndex.SelectedItem))
                If varLineId = "" Then
                Else
                    ' A chart type that matches no Case does nothing here. The series lists stay
                    ' cleared and the point lists keep their previous items.
                    Select Case chartType
                        Case "COLUMN", "BAR", "TORNADO", "FOOTHOR", "FOOTVER", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                            ' And binds tighter than Or, so the shape number only qualifies COLUMN
                            ' and BAR. FOOTHOR and FOOTVER match for any number. And/Or do not
                            ' short-circuit, so the string-to-number comparison runs for every
                            ' chart type in this Case. A non-digit after "#" raises a cast error
                            ' here.
                            If chartType = "COLUMN" And xlShapeNumber = 2 Or chartType = "BAR" And xlShapeNumber = 2 Or chartType = "FOOTHOR" Or chartType = "FOOTVER" Then 'no specific index
                                ' These two names do not include the line ID, so every line on the
                                ' chart compares against the same pair of series ranges.
                                SrcVal1 = xlShapeFrontName & "_VL0_F"
                                SrcVal2 = xlShapeFrontName & "_VL0_B"
                                ' A defined name missing from the workbook makes Names.Item throw.
                                ' Everything after that point is skipped and only the log records
                                ' it.
                                xlNmSeriesAddrF = xlNames.Item(SrcVal1)
                                ' RefersToRange turns the defined name into a Range. Its Address
                                ' text is compared with the line's formulas below.
                                xlNmRngSeriesAddrF = xlNmSeriesAddrF.RefersToRange
                                xlNmSeriesAddrS = xlNames.Item(SrcVal2)
                                xlNmRngSeriesAddrS = xlNmSeriesAddrS.RefersToRange

                                ' For varLineId "3", these are the front name followed by
                                ' "_VL3_FIRST_VAL" and "_VL3_SECOND_VAL". Each line has its own
                                ' pair, while the _VL0_ names are shared.
                                SrcValF = xlShapeFrontName & "_VL" & varLineId & "_FIRST_VAL"
                                SrcValS = xlShapeFrontName & "_VL" & varLineId & "_SECOND_VAL"
                                xlNameRng0 = xlNames.Item(SrcValF)
                                xlNameRng1 = xlNames.Item(SrcValS)
                                xlNmRng0 = xlNameRng0.RefersToRange
                                xlNmRng1 = xlNameRng1.RefersToRange

                                ' Formula returns the cell's formula text, or its constant as text
                                ' when there is no formula. A plain number here matches neither
                                ' series and leaves the list unselected.
                                SrcIndexF = xlNmRng0.Formula.ToString
                                SrcIndexS = xlNmRng1.Formula.ToString
                                ' A formula can point at the series either by cell address or by
                                ' the defined name, so both forms are checked. Index 0 stands for
                                ' _VL0_F and index 1 for _VL0_B.
                                If SrcIndexF.Contains(xlNmRngSeriesAddrF.Address) Or SrcIndexF.Contains(SrcVal1) Then
                                    CbxSeriesFirst.SelectedIndex = 0
                                ElseIf SrcIndexF.Contains(xlNmRngSeriesAddrS.Address) Or SrcIndexF.Contains(SrcVal2) Then
                                    CbxSeriesFirst.SelectedIndex = 1
                                End If

                                ' The second value is tested on its own, so the two ends of the
                                ' line can sit on different series.
                                If SrcIndexS.Contains(xlNmRngSeriesAddrF.Address) Or SrcIndexS.Contains(SrcVal1) Then
                                    CbxSeriesSecond.SelectedIndex = 0
                                ElseIf SrcIndexS.Contains(xlNmRngSeriesAddrS.Address) Or SrcIndexS.Contains(SrcVal2) Then
                                    CbxSeriesSecond.SelectedIndex = 1
                                End If
                                ' Only this branch, LINE/STEP and the stacked types enable the
                                ' series lists. TORNADO and the specific-index branch leave them
                                ' in whatever state they were in before.
                                CbxSeriesFirst.Enabled = True
                                CbxSeriesSecond.Enabled = True
                            ElseIf chartType = "TORNADO" Then '1 point cannot change
                                ' TORNADO reads the same series and value names as the branch
                                ' above. It also rebuilds both point lists from the data label
                                ' ranges, with both ends tied to the series that the first value
                                ' points at.
                                SrcVal1 = xlShapeFrontName & "_VL0_F"
                                SrcVal2 = xlShapeFrontName & "_VL0_B"
                                xlNmSeriesAddrF = xlNames.Item(SrcVal1)
                                xlNmRngSeriesAddrF = xlNmSeriesAddrF.RefersToRange
                                xlNmSeriesAddrS = xlNames.Item(SrcVal2)
                                xlNmRngSeriesAddrS = xlNmSeriesAddrS.RefersToRange

                                SrcValF = xlShapeFrontName & "_VL" & varLineId & "_FIRST_VAL"
                                SrcValS = xlShapeFrontName & "_VL" & varLineId & "_SECOND_VAL"
                                xlNameRng0 = xlNames.Item(SrcValF)
                                xlNameRng1 = xlNames.Item(SrcValS)
                                xlNmRng0 = xlNameRng0.RefersToRange
                                xlNmRng1 = xlNameRng1.RefersToRange

                                SrcIndexF = xlNmRng0.Formula.ToString
                                SrcIndexS = xlNmRng1.Formula.ToString
                                If SrcIndexF.Contains(xlNmRngSeriesAddrF.Address) Or SrcIndexF.Contains(SrcVal1) Then 'line contains link of seriesAddrF
                                    ' Both points of a tornado line are on one series.
                                    CbxSeriesFirst.SelectedIndex = 0
                                    CbxSeriesSecond.SelectedIndex = 0
                                    CbxFirstPoint.SelectedIndex = -1
                                    CbxFirstPoint.Items.Clear()

                                    ' Cells() returns the cells of the _VL0_F range, and their
                                    ' count is how many points the lists get. For a range of 8
                                    ' cells, the lists get entries (1) to (8).
                                    xlCellsRng = xlNmRngSeriesAddrF.Cells()
                                    Dim FirstSeriesCountF As Integer

                                    ' The count is read from the series range before the variable
                                    ' is reused for the label range. Label cells are read by the
                                    ' same 1-based positions.
                                    FirstSeriesCountF = xlCellsRng.Count
                                    Dim StrItemF As String

                                    ' Index 1 (the back series) selects the plus labels, index 0
                                    ' the minus labels.
                                    If CbxSeriesFirst.SelectedIndex = 1 Then
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_PL"
                                    Else
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_MN"
                                    End If
                                    ' The series range reference is released before the variable
                                    ' is reassigned. The label range takes its place, and only the
                                    ' label range reaches the Finally release.
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    ' The label name must exist in the workbook. Otherwise
                                    ' Names.Item throws and the Catch logs it, with CbxFirstPoint
                                    ' already cleared.
                                    xlNameRng = xlNames.Item(StrItemF)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing
                                    ' Item(I) on the label range picks its I-th cell, so label
                                    ' cells are read by position up to the series count. Each
                                    ' entry is "(" & I & ") " followed by the cell's formatted
                                    ' text; for example, the second entry is "(2) " and the second
                                    ' label's text.
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim textF As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxFirstPoint.Items.Add("(" & I & ") " & textF)
                                        textF = ""
                                        ' Each cell reference is released inside the loop, so
                                        ' references do not build up across points.
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next

                                    '********************************
                                    CbxSecondPoint.SelectedIndex = -1
                                    ' Setting SelectedIndex to -1 before Clear leaves the second
                                    ' list empty, with no selection, before it is refilled.
                                    CbxSecondPoint.Items.Clear()

                                    ' xlCellsRng still holds the series cells, so this count is
                                    ' the series range's cell count.
                                    FirstSeriesCountF = xlCellsRng.Count

                                    If CbxSeriesSecond.SelectedIndex = 1 Then
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_PL"
                                    Else
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_MN"
                                    End If
                                    ' The first label range is released and the name is looked up
                                    ' again. The second list is therefore read from a fresh range
                                    ' even when the label name is the same.
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    xlNameRng = xlNames.Item(StrItemF)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim textF As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxSecondPoint.Items.Add("(" & I & ") " & textF)
                                        textF = ""
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next

                                ElseIf SrcIndexF.Contains(xlNmRngSeriesAddrS.Address) Or SrcIndexF.Contains(SrcVal2) Then
                                    CbxSeriesFirst.SelectedIndex = 1
                                    CbxSeriesSecond.SelectedIndex = 1
                                    CbxFirstPoint.SelectedIndex = -1
                                    CbxFirstPoint.Items.Clear()

                                    ' The first value points at _VL0_B, so the point count comes
                                    ' from that range.
                                    xlCellsRng = xlNmRngSeriesAddrS.Cells()
                                    Dim FirstSeriesCountF As Integer

                                    ' Here the count comes from the _VL0_B cells, unlike in the
                                    ' _VL0_F branch above.
                                    FirstSeriesCountF = xlCellsRng.Count
                                    Dim StrItemF As String

                                    If CbxSeriesFirst.SelectedIndex = 1 Then
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_PL"
                                    Else
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_MN"
                                    End If
                                    ' xlNmRngSeriesAddrF still holds _VL0_F from the lookups above
                                    ' and is released before it takes the label range.
                                    ' xlNmRngSeriesAddrS keeps _VL0_B for the second count below.
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    xlNameRng = xlNames.Item(StrItemF)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim textF As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxFirstPoint.Items.Add("(" & I & ") " & textF)
                                        textF = ""
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next

                                    '********************************
                                    CbxSecondPoint.SelectedIndex = -1
                                    CbxSecondPoint.Items.Clear()

                                    ' xlCellsRng is released before it is set again from _VL0_B,
                                    ' so the second count comes from a fresh Cells() of the same
                                    ' range.
                                    VELBENO_COM.Release(xlCellsRng)
                                    xlCellsRng = xlNmRngSeriesAddrS.Cells()
                                    FirstSeriesCountF = xlCellsRng.Count

                                    If CbxSeriesSecond.SelectedIndex = 1 Then
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_PL"
                                    Else
                                        StrItemF = xlShapeFrontName & "_DATA_LAB_MN"
                                    End If
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    xlNameRng = xlNames.Item(StrItemF)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim textF As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxSecondPoint.Items.Add("(" & I & ") " & textF)
                                        textF = ""
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next
                                End If
                            Else 'specific index
                                ' This branch covers COLUMN and BAR with a shape number other than
                                ' 2, plus the waterfall and variance-waterfall types. The point
                                ' count always comes from _VL0_F.
                                SrcVal1 = xlShapeFrontName & "_VL0_F" 'name=Variance_Line_VL0_F
                                ' Only _VL0_F is looked up here. _VL0_B is not needed because the
                                ' point texts come from the label ranges.
                                xlNmSeriesAddrF = xlNames.Item(SrcVal1)
                                xlNmRngSeriesAddrF = xlNmSeriesAddrF.RefersToRange

                                ' The cell count of _VL0_F sets how many entries each point list
                                ' gets, whichever label range is read.
                                xlCellsRng = xlNmRngSeriesAddrF.Cells()

                                CbxFirstPoint.SelectedIndex = -1
                                CbxFirstPoint.Items.Clear()

                                ' For the types that reach this branch, StrItemF1 is always set
                                ' below. StrItemF2 is set only for COLUMN and BAR, which read a
                                ' second label range.
                                Dim FirstSeriesCountF As Integer = xlCellsRng.Count
                                Dim StrItemF1 As String = ""
                                Dim StrItemF2 As String = ""
                                ' Waterfall types read one label range. COLUMN and BAR read a
                                ' plus/minus pair and show whichever cell is filled.
                                If Not chartType = "COLUMN" AndAlso Not chartType = "BAR" Then
                                    If chartType = "WATERFALLHOR" OrElse chartType = "WATERFALLVER" OrElse chartType = "VARIANCEWATHOR" OrElse chartType = "VARIANCEWATVER" Then
                                        StrItemF1 = xlShapeFrontName & "_DATA_LABWART"
                                    End If
                                Else
                                    StrItemF1 = xlShapeFrontName & "_LAB_FRONT_VAL_PL"
                                    StrItemF2 = xlShapeFrontName & "_LAB_FRONT_VAL_MN"
                                End If
                                ' Types reaching this test are COLUMN, BAR or one of the four
                                ' waterfall types. This path covers COLUMN and BAR, and the Else
                                ' covers the waterfall types.
                                If Not chartType = "WATERFALLHOR" AndAlso Not chartType = "WATERFALLVER" AndAlso Not chartType = "VARIANCEWATHOR" AndAlso Not chartType = "VARIANCEWATVER" Then
                                    If chartType = "COLUMN" OrElse chartType = "BAR" Then
                                        VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                        VELBENO_COM.Release(xlNmRngSeriesAddrS)
                                        xlNmRngSeriesAddrF = Nothing
                                        xlNmRngSeriesAddrS = Nothing
                                        ' The same Name variable is used for both label names and
                                        ' is released after each RefersToRange read, so only the
                                        ' two ranges stay held.
                                        xlNameRng = xlNames.Item(StrItemF1)
                                        xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                        VELBENO_COM.Release(xlNameRng)
                                        xlNameRng = xlNames.Item(StrItemF2)
                                        xlNmRngSeriesAddrS = xlNameRng.RefersToRange
                                        VELBENO_COM.Release(xlNameRng)
                                        xlNameRng = Nothing
                                        ' Both label ranges are indexed by the same I, so the plus
                                        ' and minus labels of a point are paired by position.
                                        For I As Integer = 1 To FirstSeriesCountF
                                            xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                            xlRngS1 = xlNmRngSeriesAddrS.Item(I)
                                            Dim errorval As Object = Nothing
                                            ' The raw Value is used only to decide which label to
                                            ' show; the text itself comes from
                                            ' GetFormattedTextFromCell. For example, an empty plus
                                            ' cell gives Nothing, so the minus label's text is
                                            ' shown. A plus cell holding "  " trims to "" and also
                                            ' falls back to the minus label.
                                            errorval = xlRng0.Value
                                            Dim text As String
                                            ' Each point shows whichever label of the pair is
                                            ' filled. The plus label comes first, and the minus
                                            ' label is used when the plus cell holds one of the
                                            ' values above, nothing, or blank text.
                                            If errVal.Contains(errorval) OrElse errorval Is Nothing OrElse (TypeOf errorval Is String AndAlso errorval.ToString.Trim = "") Then
                                                text = GetFormattedTextFromCell(xlRngS1, xlApp)
                                            Else
                                                text = GetFormattedTextFromCell(xlRng0, xlApp)
                                            End If
                                            CbxFirstPoint.Items.Add("(" & I & ") " & text)
                                            text = ""
                                            VELBENO_COM.Release(xlRng0)
                                            VELBENO_COM.Release(xlRngS1)
                                            xlRng0 = Nothing
                                            xlRngS1 = Nothing
                                        Next
                                    End If
                                Else
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    ' Waterfall types read only the _DATA_LABWART range, one label
                                    ' cell per point.
                                    xlNameRng = xlNames.Item(StrItemF1)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing

                                    ' With 6 cells in _VL0_F, this adds entries "(1) " to "(6) ",
                                    ' each followed by the matching label cell's text.
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim text As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxFirstPoint.Items.Add("(" & I & ") " & text)
                                        text = ""
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next
                                End If
                                '********************************
                                CbxSecondPoint.SelectedIndex = -1
                                ' The second list is filled the same way as the first. The label
                                ' names are looked up again, and the first list's range references
                                ' are released before that.
                                CbxSecondPoint.Items.Clear()

                                ' xlCellsRng still holds the _VL0_F cells, so both point lists get
                                ' the same number of entries.
                                FirstSeriesCountF = xlCellsRng.Count
                                If Not chartType = "COLUMN" AndAlso Not chartType = "BAR" Then
                                    If chartType = "WATERFALLHOR" OrElse chartType = "WATERFALLVER" OrElse chartType = "VARIANCEWATHOR" OrElse chartType = "VARIANCEWATVER" Then
                                        StrItemF1 = xlShapeFrontName & "_DATA_LABWART"
                                    End If
                                Else
                                    StrItemF1 = xlShapeFrontName & "_LAB_FRONT_VAL_PL"
                                    StrItemF2 = xlShapeFrontName & "_LAB_FRONT_VAL_MN"
                                End If
                                If Not chartType = "WATERFALLHOR" AndAlso Not chartType = "WATERFALLVER" AndAlso Not chartType = "VARIANCEWATHOR" AndAlso Not chartType = "VARIANCEWATVER" Then
                                    If chartType = "COLUMN" OrElse chartType = "BAR" Then
                                        VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                        VELBENO_COM.Release(xlNmRngSeriesAddrS)
                                        xlNmRngSeriesAddrF = Nothing
                                        xlNmRngSeriesAddrS = Nothing
                                        xlNameRng = xlNames.Item(StrItemF1)
                                        xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                        VELBENO_COM.Release(xlNameRng)
                                        xlNameRng = xlNames.Item(StrItemF2)
                                        xlNmRngSeriesAddrS = xlNameRng.RefersToRange
                                        VELBENO_COM.Release(xlNameRng)
                                        xlNameRng = Nothing

                                        For I As Integer = 1 To FirstSeriesCountF
                                            xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                            xlRngS1 = xlNmRngSeriesAddrS.Item(I)
                                            Dim errorval As Object = Nothing
                                            errorval = xlRng0.Value
                                            Dim text As String
                                            If errVal.Contains(errorval) OrElse errorval Is Nothing OrElse (TypeOf errorval Is String AndAlso errorval.ToString.Trim = "") Then
                                                text = GetFormattedTextFromCell(xlRngS1, xlApp)
                                            Else
                                                text = GetFormattedTextFromCell(xlRng0, xlApp)
                                            End If
                                            CbxSecondPoint.Items.Add("(" & I & ") " & text)
                                            text = ""
                                            VELBENO_COM.Release(xlRng0)
                                            VELBENO_COM.Release(xlRngS1)
                                            xlRng0 = Nothing
                                            xlRngS1 = Nothing
                                        Next
                                    End If
                                Else
                                    VELBENO_COM.Release(xlNmRngSeriesAddrF)
                                    xlNmRngSeriesAddrF = Nothing
                                    xlNameRng = xlNames.Item(StrItemF1)
                                    xlNmRngSeriesAddrF = xlNameRng.RefersToRange
                                    VELBENO_COM.Release(xlNameRng)
                                    xlNameRng = Nothing
                                    For I As Integer = 1 To FirstSeriesCountF
                                        xlRng0 = xlNmRngSeriesAddrF.Item(I)
                                        Dim text As String = GetFormattedTextFromCell(xlRng0, xlApp)
                                        CbxSecondPoint.Items.Add("(" & I & ") " & text)
                                        text = ""
                                        VELBENO_COM.Release(xlRng0)
                                        xlRng0 = Nothing
                                        xlRngS1 = Nothing
                                    Next
                                End If
                            End If

                            ' For BAR the stored position is the point less 0.5 (as Create and
                            ' ChangePoints write it), so adding 0.5 gives a whole index. For
                            ' example, point 3 is stored as 2.5 and gives index 2. Other chart
                            ' types map a stored n straight to index n-1.
                            Dim factor As Double = 0
                            ' factor stays 0 for every type in this Case except BAR, including
                            ' COLUMN, TORNADO, FOOTHOR, FOOTVER and the waterfall types.
                            If chartType = "BAR" Then
                                factor = 0.5
                            End If

                            SrcIndexF = xlShapeFrontName & "_VL" & varLineId & "_FIRST" 'name=Variance_Line_VL1_FIRST
                            ' The _FIRST name holds the stored position of the line's first point.
                            ' Its range Value, not the name's formula, supplies the number.
                            xlNameRng = xlNames.Item(SrcIndexF)
                            xlRng = xlNameRng.RefersToRange

                            ' The stored position is 1-based and the list index is 0-based. A
                            ' value past the end of the list makes the setter throw. The Catch
                            ' then logs it, and the second point is left unselected.
                            CbxFirstPoint.SelectedIndex = xlRng.Value - 1 + factor 'always range now, not name
                            xlRng = Nothing
                            xlNameRng = Nothing

                            SrcIndexS = xlShapeFrontName & "_VL" & varLineId & "_SECOND" 'name=Variance_Line_VL1_SECOND
                            xlNameRng = xlNames.Item(SrcIndexS)
                            xlRng = xlNameRng.RefersToRange
                            ' The second point uses the same mapping. For COLUMN a stored 4 gives
                            ' index 3, and for BAR a stored 3.5 gives index 3. A cell value that
                            ' is non-numeric text fails the subtraction, and the Catch logs it.
                            CbxSecondPoint.SelectedIndex = xlRng.Value - 1 + factor 'always range now, not name
                            xlRng = Nothing
                            xlNameRng = Nothing

                        ' For LINE and STEP the point lists are not rebuilt here. Only the series
                        ' and the stored positions are selected.
                        Case "LINE", "STEP"
                            ' LINE and STEP read the same per-line value names as the first Case.
                            ' Their series, however, are named _VL0_1 to _VL0_6 instead of _VL0_F
                            ' and _VL0_B.
                            SrcValF = xlShapeFrontName & "_VL" & varLineId & "_FIRST_VAL"
                            SrcValS = xlShapeFrontName & "_VL" & varLineId & "_SECOND_VAL"
                            xlNameRng0 = xlNames.Item(SrcValF)
                            xlNameRng1 = xlNames.Item(SrcValS)
                            xlNmRng0 = xlNameRng0.RefersToRange
                            xlNmRng1 = xlNameRng1.RefersToRange

                            ' Only the formula text is searched, and no range Address is compared
                            ' as in the first Case. A formula must name the series by its defined
                            ' name to match.
                            SrcIndexF = xlNmRng0.Formula.ToString
                            SrcIndexS = xlNmRng1.Formula.ToString

                            Dim seriesNoF As Integer
                            Dim seriesNoS As Integer
                            ' The checks run in order 1 to 6. If no name appears in the formula,
                            ' the number stays 0 and the dictionary lookup decides whether
                            ' anything is selected.
                            If SrcIndexF.Contains(xlShapeFrontName & "_VL0_1") Then
                                seriesNoF = 1
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_2") Then
                                seriesNoF = 2
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_3") Then
                                seriesNoF = 3
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_4") Then
                                seriesNoF = 4
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_5") Then
                                seriesNoF = 5
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_6") Then
                                seriesNoF = 6
                            End If

                            ' Contains also succeeds on a longer name that starts with the tested
                            ' one, and the lowest number is checked first. A formula naming both
                            ' _VL0_2 and _VL0_5 therefore gives 2.
                            If SrcIndexS.Contains(xlShapeFrontName & "_VL0_1") Then
                                seriesNoS = 1
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_2") Then
                                seriesNoS = 2
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_3") Then
                                seriesNoS = 3
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_4") Then
                                seriesNoS = 4
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_5") Then
                                seriesNoS = 5
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_6") Then
                                seriesNoS = 6
                            End If

                            ' SeriesDict maps series numbers to the text shown in the series
                            ' lists. TryGetValue fails when the number has no key, for example 0
                            ' if SeriesDict has no key 0. The list then stays at the -1 set by the
                            ' reset above.
                            Dim seriesNameF As String = ""
                            Dim seriesNameS As String = ""
                            If SeriesDict.TryGetValue(seriesNoF, seriesNameF) Then
                                CbxSeriesFirst.SelectedItem = seriesNameF
                            End If
                            If SeriesDict.TryGetValue(seriesNoS, seriesNameS) Then
                                CbxSeriesSecond.SelectedItem = seriesNameS
                            End If
                            CbxSeriesFirst.Enabled = True
                            CbxSeriesSecond.Enabled = True

                            ' LINE and STEP add no factor, so a stored 1 selects index 0 and a
                            ' stored 5 selects index 4.
                            SrcIndexF = xlShapeFrontName & "_VL" & varLineId & "_FIRST"
                            xlNameRng = xlNames.Item(SrcIndexF)
                            xlRng = xlNameRng.RefersToRange
                            CbxFirstPoint.SelectedIndex = xlRng.Value - 1
                            xlRng = Nothing
                            xlNameRng = Nothing

                            SrcIndexS = xlShapeFrontName & "_VL" & varLineId & "_SECOND"
                            xlNameRng = xlNames.Item(SrcIndexS)
                            xlRng = xlNameRng.RefersToRange
                            CbxSecondPoint.SelectedIndex = xlRng.Value - 1
                            xlRng = Nothing
                            xlNameRng = Nothing

                        Case "STACKEDHORSTD", "STACKEDVERSTD"
                            ' The stacked types read the same per-line value names and then match
                            ' series numbers 1 to 8 in the formula text.
                            SrcValF = xlShapeFrontName & "_VL" & varLineId & "_FIRST_VAL"
                            SrcValS = xlShapeFrontName & "_VL" & varLineId & "_SECOND_VAL"
                            xlNameRng0 = xlNames.Item(SrcValF)
                            xlNameRng1 = xlNames.Item(SrcValS)
                            xlNmRng0 = xlNameRng0.RefersToRange
                            xlNmRng1 = xlNameRng1.RefersToRange

                            SrcIndexF = xlNmRng0.Formula.ToString
                            SrcIndexS = xlNmRng1.Formula.ToString

                            Dim seriesNoF As Integer
                            Dim seriesNoS As Integer
                            ' Stacked charts allow up to 8 series, compared with 6 for LINE and
                            ' STEP.
                            If SrcIndexF.Contains(xlShapeFrontName & "_VL0_1") Then
                                seriesNoF = 1
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_2") Then
                                seriesNoF = 2
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_3") Then
                                seriesNoF = 3
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_4") Then
                                seriesNoF = 4
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_5") Then
                                seriesNoF = 5
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_6") Then
                                seriesNoF = 6
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_7") Then
                                seriesNoF = 7
                            ElseIf SrcIndexF.Contains(xlShapeFrontName & "_VL0_8") Then
                                seriesNoF = 8
                            End If

                            ' The second value is matched the same way and on its own, so the two
                            ' ends can sit on different stacked series.
                            If SrcIndexS.Contains(xlShapeFrontName & "_VL0_1") Then
                                seriesNoS = 1
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_2") Then
                                seriesNoS = 2
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_3") Then
                                seriesNoS = 3
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_4") Then
                                seriesNoS = 4
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_5") Then
                                seriesNoS = 5
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_6") Then
                                seriesNoS = 6
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_7") Then
                                seriesNoS = 7
                            ElseIf SrcIndexS.Contains(xlShapeFrontName & "_VL0_8") Then
                                seriesNoS = 8
                            End If

                            ' The entry is matched when its text contains the digit, not by key.
                            ' If several entries contain it, the last one enumerated wins. If no
                            ' series name matched, the number is 0 and any entry containing "0" is
                            ' chosen.
                            For Each seriesItem As KeyValuePair(Of Integer, String) In SeriesDict
                                ' CStr turns the number into its digits, so series 3 matches any
                                ' entry whose text contains "3", including text that contains
                                ' "13".
                                If seriesItem.Value.Contains(CStr(seriesNoF)) Then
                                    CbxSeriesFirst.SelectedItem = seriesItem.Value
                                End If
                                If seriesItem.Value.Contains(CStr(seriesNoS)) Then
                                    CbxSeriesSecond.SelectedItem = seriesItem.Value
                                End If
                            Next
                            CbxSeriesFirst.Enabled = True
                            CbxSeriesSecond.Enabled = True

                            ' Stacked types map stored positions the same way as LINE and STEP: a
                            ' stored n selects index n-1, with no BAR-style offset.
                            SrcIndexF = xlShapeFrontName & "_VL" & varLineId & "_FIRST"
                            xlNameRng = xlNames.Item(SrcIndexF)
                            xlRng = xlNameRng.RefersToRange
                            CbxFirstPoint.SelectedIndex = xlRng.Value - 1
                            xlRng = Nothing
                            xlNameRng = Nothing

                            SrcIndexS = xlShapeFrontName & "_VL" & varLineId & "_SECOND"
                            xlNameRng = xlNames.Item(SrcIndexS)
                            xlRng = xlNameRng.RefersToRange
                            CbxSecondPoint.SelectedIndex = xlRng.Value - 1
                            xlRng = Nothing
                            xlNameRng = Nothing
                    End Select

                End If

                'Cbx text update completed than select cbx
            Else
                ' With no line chosen, every editing control is switched off, including the series
                ' lists, which the other path enables only for some chart types.
                ButtonOFF(BtnDelete)
                ButtonOFF(BtnLeft)
                ButtonOFF(BtnRight)
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.Enabled = False
                CbxSeriesFirst.Enabled = False
                CbxSeriesSecond.Enabled = False
                ButtonOFF(BtnChangeLocation)
                RadioIncreaseGood.Enabled = False
                RadioIncreaseBad.Enabled = False
                RadioIncreaseNeutral.Enabled = False
                ButtonOFF(BtnUpdateLineColor)
                CheckAbsolute.Enabled = False
                CheckRelative.Enabled = False
                BtnLblIncrease.Enabled = False
                BtnLblDecrease.Enabled = False
                BtnLblMoveDown.Enabled = False
                BtnLblMoveLeft.Enabled = False
                BtnLblMoveRight.Enabled = False
                BtnLblMoveUp.Enabled = False
                ' Exit Sub still runs the Finally block, which clears the flag and releases
                ' references.
                Exit Sub
            End If

        Catch ex As Exception
            ' Every exception in the handler ends here and nothing is rethrown. The controls stay
            ' in whatever state they reached before the failing call.
            Log.Error(ex, "Cbx VL index selection error")
        Finally
            'set the flag back to false after change complete
            isCbxIndexLoading = False
            ' This runs on every path. Variables that were never assigned are still Nothing when
            ' passed here.
            VELBENO_COM.Release(xlRng0)
            ' Objects are released roughly from inner to outer: cell and name ranges first, then
            ' the shape, the shapes collection and the chart, and the Names collection and
            ' workbook last. xlApp is not released here; it comes from
            ' AddinModule.CurrentInstance.
            VELBENO_COM.Release(xlRngS1)
            VELBENO_COM.Release(xlNameRng1)
            VELBENO_COM.Release(xlNameRng0)
            VELBENO_COM.Release(xlNmRng1)
            VELBENO_COM.Release(xlNmRng0)
            VELBENO_COM.Release(xlNmSeriesAddrS)
            VELBENO_COM.Release(xlNmSeriesAddrF)
            VELBENO_COM.Release(xlNmRngSeriesAddrS)
            VELBENO_COM.Release(xlNmRngSeriesAddrF)
            VELBENO_COM.Release(xlCellsRng)
            VELBENO_COM.Release(xlRng)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(xlChart)
            VELBENO_COM.Release(xlNameRng)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlWb)
        End Try
    End Sub
#End Region

#End Region


End Class
