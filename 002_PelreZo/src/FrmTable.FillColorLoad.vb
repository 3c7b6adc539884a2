Imports NLog
Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

#Region "Private variables & enums"

#End Region

#Region "Form_Help_Perform"

    ''' <summary>
    ''' Sets the fill colour button to the saved colour for the element picked in CbxSettings, under
    ''' the active style preset. The element index falls into five blocks of seven: 0 header, 7
    ''' header gap, 14 data, 21 total and 28 grand total. Within a block the offset picks the
    ''' column: 0 is Category, 1 to 4 are the numbered columns, 5 is ABS and 6 is REL. For example,
    ''' index 30 is 28 + 2, which is offset 2 in the grand total block, so preset 2 shows
    ''' Table2FillColorData2GrandTotal.
    ''' </summary>
    Private Sub FillColorRETURN()
        ' Any exception is logged and swallowed. The dialog stays open and the button keeps
        ' whatever colour it had before the failing read.
        Try
            ' The preset number comes from ChartStyleActiveIndex, and settings exist only for
            ' presets 0 to 4. Any other value matches no inner Case, so the button is left
            ' unchanged rather than reset.
            Dim activePreset As Integer = My.Settings.ChartStyleActiveIndex
            ' Select Case compares values, not positions, so the cases may be listed in any order;
            ' here the totals come before the headers. SelectedIndex is -1 when nothing is
            ' selected. That value, or anything above 34, matches no Case and leaves the button as
            ' it was.
            Select Case CbxSettings.SelectedIndex
                ' 21 to 27 are the total row: Category, Data1 to Data4, ABS and REL, in the same
                ' column order as every other block.
                Case 21
                    ' Every inner Select repeats the same five presets. Adding a preset needs a
                    ' new Case here and in all 34 other blocks, plus a matching setting for each
                    ' of the 35 elements.
                    Select Case activePreset
                        ' Preset n reads the Table{n} slot, the same numbering the column width
                        ' spinners use when they write ChartStyleActiveIndex's slot.
                        ' PanelTable_Paint does not read these slots. It paints from
                        ' TableActiveFillColor plus the element name, so the button shows the
                        ' preset's stored value while the preview shows the active copy.
                        Case 0
                            ' Index 21 gives 21 \ 7 = 3 and 21 Mod 7 = 0. TableElementName(3, 0)
                            ' builds "Category" & "Total" = "CategoryTotal", the same suffix read
                            ' here, so this setting and the preview's
                            ' TableActiveFillColorCategoryTotal name the same cell.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorCategoryTotal
                        ' This is the first of the preset cases for this element. A preset number
                        ' that is outside 0 to 4 falls through the whole inner Select without
                        ' touching the button.
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorCategoryTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorCategoryTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorCategoryTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorCategoryTotal
                    End Select
                ' Offset 1 is the first scenario column. In the preview, the header cell above
                ' this column shows the StyleActiveScenario1 text, and this total row shows "100",
                ' right aligned.
                Case 22
                    Select Case activePreset
                        Case 0
                            ' The assignment goes straight into BackColor, so each of these
                            ' settings must hold a Color. The preview casts the active counterpart
                            ' with CType(..., Color) for the same reason.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData1Total
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData1Total
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData1Total
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData1Total
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData1Total
                    End Select
                ' Offset 2 is the second scenario column. TableElementName(3, 2) returns
                ' "Data2Total", which matches the name read below.
                Case 23
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData2Total
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData2Total
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData2Total
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData2Total
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData2Total
                    End Select
                ' Offset 3 is the third scenario column, 24 = 21 + 3.
                Case 24
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData3Total
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData3Total
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData3Total
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData3Total
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData3Total
                    End Select
                ' Offset 4 is the last scenario column. In the preview, the section gap comes
                ' after it, sized by TableActiveColVarDataGapWidth, and then the ABS column.
                Case 25
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData4Total
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData4Total
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData4Total
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData4Total
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData4Total
                    End Select
                ' Offset 5 is ABS. In the preview, this column's width comes from
                ' TableActiveColVarAbsNumericalWidth, not from the standard data width the four
                ' scenario columns share.
                Case 26
                    Select Case activePreset
                        Case 0
                            ' TableElementName(3, 5) gives "Data" & "ABS" & "Total" =
                            ' "DataABSTotal". The body rows put "Data" before the ABS and REL
                            ' parts as well as before the numbers.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataABSTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataABSTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataABSTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataABSTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataABSTotal
                    End Select
                ' Offset 6 is REL, the last column of the block. It is the only column whose body
                ' cells show "10%" in the preview; every other non-category column there shows
                ' "100".
                Case 27
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataRELTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataRELTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataRELTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataRELTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataRELTotal
                    End Select
                ' 28 to 34 are the grand total row, with the same column order as the totals
                ' above. Offset n here pairs with index n + 21 in the total block; for example, 33
                ' is the ABS grand total and 26 is the ABS total.
                Case 28
                    ' Index 28 is 4 * 7 + 0. TableElementName(4, 0) returns "CategoryGrandTotal",
                    ' and the preview writes "Grand total" in this cell.
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorCategoryGrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorCategoryGrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorCategoryGrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorCategoryGrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorCategoryGrandTotal
                    End Select
                ' 29 = 28 + 1, the first scenario column of the grand total row. Its preview cell
                ' is drawn after the grand total gap row, which has no element and is never
                ' filled.
                Case 29
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData1GrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData1GrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData1GrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData1GrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData1GrandTotal
                    End Select
                ' The preview outlines the cell whose rowEl * 7 + colEl equals the selected index.
                ' Here that is 4 * 7 + 2 = 30, the second scenario column of the grand total row,
                ' so the outline and this colour refer to the same cell.
                Case 30
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData2GrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData2GrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData2GrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData2GrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData2GrandTotal
                    End Select
                ' 31 = 28 + 3, the third scenario column of the grand total row.
                Case 31
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData3GrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData3GrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData3GrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData3GrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData3GrandTotal
                    End Select
                ' 32 = 28 + 4, the fourth scenario column of the grand total row.
                Case 32
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData4GrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData4GrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData4GrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData4GrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData4GrandTotal
                    End Select
                ' In the preview, the grand total ABS cell is filled from
                ' TableActiveFillColorDataABSGrandTotal and shows "100".
                Case 33
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataABSGrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataABSGrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataABSGrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataABSGrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataABSGrandTotal
                    End Select
                ' 34 is the highest index handled. It is the REL grand total cell, 4 * 7 + 6.
                Case 34
                    Select Case activePreset
                        Case 0
                            ' A preset other than 0 to 4 also leaves the button unchanged for this
                            ' last element.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataRELGrandTotal
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataRELGrandTotal
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataRELGrandTotal
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataRELGrandTotal
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataRELGrandTotal
                    End Select
                ' Index 0 is the header category cell. The header block is split: its indices 1 to
                ' 6 appear further down, after the data cases.
                Case 0
                    ' Preset 0 of the header category cell. In the preview, the header row's
                    ' category cell gets this fill but an empty text, because the label code
                    ' returns "" when the row block and the column are both 0.
                    Select Case activePreset
                        Case 0
                            ' TableElementName(0, 0) returns "Header" & "Category" =
                            ' "HeaderCategory", so the header row keeps its "Header" prefix even
                            ' for the category column.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderCategory
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderCategory
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderCategory
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderCategory
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderCategory
                    End Select
                ' 14 to 20 are the data row: Category, Data1 to Data4, DataABS and DataREL.
                Case 14
                    ' The data row's category element is named plain "Category", with no "Data"
                    ' prefix and no suffix. TableElementName(2, 0) returns exactly that, so
                    ' Table{n}FillColorCategory is the data block's first cell.
                    Select Case activePreset
                        Case 0
                            ' The preview draws three data rows, and each reads this one element.
                            ' A change to this colour therefore shows on all three category cells
                            ' at once.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorCategory
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorCategory
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorCategory
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorCategory
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorCategory
                    End Select
                ' 15 = 14 + 1, the first scenario column of the data row. The preview labels it
                ' "100" in the colour from TableActiveFontColorData1.
                Case 15
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData1
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData1
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData1
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData1
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData1
                    End Select
                ' 16 = 14 + 2, the second scenario column of the data row.
                Case 16
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData2
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData2
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData2
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData2
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData2
                    End Select
                ' 17 = 14 + 3, the third scenario column of the data row.
                Case 17
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData3
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData3
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData3
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData3
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData3
                    End Select
                ' 18 = 14 + 4, the fourth scenario column of the data row.
                Case 18
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorData4
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorData4
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorData4
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorData4
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorData4
                    End Select
                ' 19 = 14 + 5, the ABS column of the data row. TableElementName(2, 5) gives
                ' "DataABS".
                Case 19
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataABS
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataABS
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataABS
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataABS
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataABS
                    End Select
                ' 20 = 14 + 6 closes the data block. The next block starts at 21 with the totals
                ' handled at the top of this Select.
                Case 20
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorDataREL
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorDataREL
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorDataREL
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorDataREL
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorDataREL
                    End Select
                ' 1 to 6 finish the header block begun at Case 0: Header1 to Header4, then
                ' HeaderABS and HeaderREL.
                Case 1
                    ' The outer Case 1 is element index 1, the header above the first scenario
                    ' column. It is unrelated to the inner Case 1, which is preset 1. The preview
                    ' writes StyleActiveScenario1 in this cell.
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeader1
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeader1
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeader1
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeader1
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeader1
                    End Select
                ' Element index 2 is the header of the second scenario column. Its preview text
                ' comes from StyleActiveScenario2.
                Case 2
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeader2
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeader2
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeader2
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeader2
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeader2
                    End Select
                ' Element index 3 is the header of the third scenario column.
                Case 3
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeader3
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeader3
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeader3
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeader3
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeader3
                    End Select
                ' The outer Case 4 is element index 4, the header of the fourth scenario column.
                ' It is not preset 4, which the inner Case 4 lines handle.
                Case 4
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeader4
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeader4
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeader4
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeader4
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeader4
                    End Select
                ' Element index 5 is the ABS header. The preview labels it with the fixed text
                ' "ABS" from colNames, because only columns 1 to 4 take scenario names.
                Case 5
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderABS
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderABS
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderABS
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderABS
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderABS
                    End Select
                ' Element index 6 is the REL header, labelled "REL" in the preview. It ends the
                ' header block that Case 0 opened.
                Case 6
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderREL
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderREL
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderREL
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderREL
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderREL
                    End Select
                ' 7 to 13 are the header gap row, again Category, 1 to 4, ABS and REL. Only these
                ' seven, and no other block, read the HeaderGap settings.
                Case 7
                    ' The header gap elements get a fill in the preview but never any text,
                    ' because the label code is skipped for row block 1. Their height comes from
                    ' TableActiveRowHeaderGapHeight.
                    Select Case activePreset
                        Case 0
                            ' TableElementName(1, 0) returns "HeaderGapCategory", matching this
                            ' setting's suffix.
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGapCategory
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGapCategory
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGapCategory
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGapCategory
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGapCategory
                    End Select
                ' 8 = 7 + 1, the header gap cell under the first scenario column.
                Case 8
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGap1
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGap1
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGap1
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGap1
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGap1
                    End Select
                ' 9 = 7 + 2, the header gap cell under the second scenario column.
                Case 9
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGap2
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGap2
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGap2
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGap2
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGap2
                    End Select
                ' 10 = 7 + 3, the header gap cell under the third scenario column.
                Case 10
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGap3
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGap3
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGap3
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGap3
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGap3
                    End Select
                ' 11 = 7 + 4, the header gap cell under the fourth scenario column.
                Case 11
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGap4
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGap4
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGap4
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGap4
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGap4
                    End Select
                ' 12 = 7 + 5, the header gap cell of the ABS column.
                Case 12
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGapABS
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGapABS
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGapABS
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGapABS
                        Case 4
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGapABS
                    End Select
                ' 13 = 7 + 6 is the last header gap cell. Index 14, which follows it, is the data
                ' category handled above.
                Case 13
                    Select Case activePreset
                        Case 0
                            BtnFillColor.BackColor = My.Settings.Table0FillColorHeaderGapREL
                        Case 1
                            BtnFillColor.BackColor = My.Settings.Table1FillColorHeaderGapREL
                        Case 2
                            BtnFillColor.BackColor = My.Settings.Table2FillColorHeaderGapREL
                        Case 3
                            BtnFillColor.BackColor = My.Settings.Table3FillColorHeaderGapREL
                        Case 4
                            ' This is the last assignment of the method. With
                            ' CbxSettings_SelectedIndexChanged, the preview is redrawn only after
                            ' all the other loaders have also run, because boolReload stays False
                            ' until its Finally block calls RefreshImage.
                            BtnFillColor.BackColor = My.Settings.Table4FillColorHeaderGapREL
                    End Select
            End Select
        Catch ex As Exception
            ' Only the log records the failure. The user sees no message, and the button may still
            ' show the colour of the previously selected element.
            Log.Error(ex, "Error in FillColorRETURN proc")
        End Try
    End Sub

#End Region

End Class
