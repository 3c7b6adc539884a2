Imports System.Windows.Forms

Partial Public Class FrmTable
    Inherits Form


    ' ReSharper disable once InconsistentNaming
    Private Sub FillPatternRETURN()
        ' Shows in CbxFillPattern the fill pattern saved for the table element picked in
        ' CbxSettings, read from the active style slot. CbxSettings picks which setting to read,
        ' and ChartStyleActiveIndex picks which of its five copies (Table0 to Table4). Each call
        ' makes at most one assignment, and this method itself writes no setting.
        Try
            ' Read once, so every branch below uses the same slot. Only 0 to 4 have a Case. Any
            ' other value falls through every inner Select and leaves the pattern list on whatever
            ' it showed before, with no error and no log entry.
            Dim ChartStyleActiveIndex = My.Settings.ChartStyleActiveIndex

            ' The 35 positions of CbxSettings form five blocks of seven: headers 0-6, header gaps
            ' 7-13, body 14-20, totals 21-27 and grand totals 28-34. Within a block, offset 0 is
            ' Category, 1 to 4 are columns 1 to 4, 5 is ABS and 6 is REL. For example, 23 = 3 * 7
            ' + 2 is the totals block, column 2, so it reads TableNFillPatternData2Total. These
            ' are list positions, so inserting, removing or reordering items in CbxSettings shifts
            ' every mapping here. A position outside 0 to 34, including -1 when nothing is
            ' selected, matches no Case and changes nothing.
            Select Case CbxSettings.SelectedIndex
                ' Position 21 is 3 * 7 + 0, the first entry of the totals block, so it maps to the
                ' Category pattern of the totals row. Each setting name here is built from Table,
                ' the slot digit, FillPattern, the element and the row suffix Total.
                Case 21
                    ' Every inner Select needs one Case per slot. A sixth slot would need a Case 5
                    ' in all 35 blocks, or that slot would silently keep the previous pattern.
                    Select Case ChartStyleActiveIndex
                        ' Assigning SelectedIndex raises CbxFillPattern's SelectedIndexChanged
                        ' whenever the value differs from the current one, so any handler on that
                        ' event also runs during this load. A stored value of -1 clears the
                        ' selection. A value below -1, or not less than the list's item count,
                        ' makes the assignment throw ArgumentOutOfRangeException, which the Catch
                        ' below logs.
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternCategoryTotal
                        ' Slots 1 to 4 repeat slot 0 with only the digit after Table changed. With
                        ' ChartStyleActiveIndex = 3 and position 21, the list shows
                        ' Table3FillPatternCategoryTotal. The digit in the setting name must match
                        ' the inner Case value, or one slot would show another slot's saved
                        ' pattern.
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternCategoryTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternCategoryTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternCategoryTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternCategoryTotal
                    End Select
                ' Position 22 = 3 * 7 + 1 selects data column 1 of the totals row. From here to
                ' 25, the column number in the setting name is the position minus 21, the start of
                ' the totals block.
                Case 22
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData1Total
                        ' Only the branch for the active slot runs, so a call reads one Data1Total
                        ' setting and leaves the other four slots' settings unread.
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData1Total
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData1Total
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData1Total
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData1Total
                    End Select
                ' 23 - 21 = 2, so this branch reads the totals pattern for column 2. The same
                ' subtraction gives column 3 at 24 and column 4 at 25.
                Case 23
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData2Total
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData2Total
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData2Total
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData2Total
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData2Total
                    End Select
                ' Position 24 is column 3 of the totals row. Only the slot chooses among the five
                ' Data3Total settings, so two slots can show different patterns for the same
                ' entry.
                Case 24
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData3Total
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData3Total
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData3Total
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData3Total
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData3Total
                    End Select
                ' Position 25 = 3 * 7 + 4 is the last numbered data column of the totals row. The
                ' two offsets after it switch from column numbers to the ABS and REL entries.
                Case 25
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData4Total
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData4Total
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData4Total
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData4Total
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData4Total
                    End Select
                ' Offset 5 within the totals block, 21 + 5 = 26, is the ABS entry. The setting
                ' name here switches from a column number to DataABS, still followed by Total.
                Case 26
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataABSTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataABSTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataABSTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataABSTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataABSTotal
                    End Select
                ' Position 27 closes the totals block as offset 6, the REL entry. The next
                ' position, 28, starts the grand totals block instead of continuing the totals
                ' row.
                Case 27
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataRELTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataRELTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataRELTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataRELTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataRELTotal
                    End Select

                ' Grand totals repeat the totals layout shifted by seven: 28 = 21 + 7 is the
                ' Category entry, and 34 = 27 + 7 is the REL entry.
                Case 28
                    ' For position 28 the inner Select reads CategoryGrandTotal. The name differs
                    ' from the position 21 setting only by the Grand prefix on the row suffix,
                    ' which marks the fifth block.
                    Select Case ChartStyleActiveIndex
                        ' With position 28 and slot 0, the list moves to the index stored in
                        ' Table0FillPatternCategoryGrandTotal. A stored value of 2 shows the third
                        ' item of CbxFillPattern, because SelectedIndex counts from 0.
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternCategoryGrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternCategoryGrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternCategoryGrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternCategoryGrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternCategoryGrandTotal
                    End Select
                ' 29 = 4 * 7 + 1 is data column 1 of the grand totals row. As in the totals block,
                ' the column is the position minus the block start, here 29 - 28 = 1.
                Case 29
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData1GrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData1GrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData1GrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData1GrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData1GrandTotal
                    End Select
                ' Column 2 of the grand totals row, found as 30 - 28 = 2. The slot digit in each
                ' setting name again follows ChartStyleActiveIndex.
                Case 30
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData2GrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData2GrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData2GrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData2GrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData2GrandTotal
                    End Select
                ' 31 - 28 = 3 selects the grand totals entry for column 3. With slot 0 active the
                ' list shows Table0FillPatternData3GrandTotal, and with slot 4 it shows
                ' Table4FillPatternData3GrandTotal.
                Case 31
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData3GrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData3GrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData3GrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData3GrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData3GrandTotal
                    End Select
                ' 32 - 28 = 4 gives column 4, the last numbered column in the grand totals block.
                Case 32
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData4GrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData4GrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData4GrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData4GrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData4GrandTotal
                    End Select
                ' Offset 5 in the grand totals block, 28 + 5 = 33, is the ABS entry, read from the
                ' DataABSGrandTotal setting of the active slot.
                Case 33
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataABSGrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataABSGrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataABSGrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataABSGrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataABSGrandTotal
                    End Select
                ' 34 = 4 * 7 + 6 is the REL entry of the grand totals block and the final entry of
                ' the 35-position layout. No block follows it.
                Case 34
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataRELGrandTotal
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataRELGrandTotal
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataRELGrandTotal
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataRELGrandTotal
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataRELGrandTotal
                    End Select

                ' The header blocks come after the totals only in layout. Every Case value is
                ' distinct, so Select Case picks the same branch whatever order the blocks appear
                ' in.
                Case 0
                    ' Position 0 is offset 0 of the header block, so it reads the HeaderCategory
                    ' setting. Header names put Header before the element, while totals and grand
                    ' totals add their row word after it.
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderCategory
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderCategory
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderCategory
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderCategory
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderCategory
                    End Select
                ' The body block starts here. 14 is its Category entry, 15-18 are data columns 1
                ' to 4, and 19 and 20 are the ABS and REL entries.
                Case 14
                    ' Body settings carry no row word at all. Position 14 reads the plain Category
                    ' setting of the active slot, for example Table2FillPatternCategory when slot
                    ' 2 is active. The body data columns read Data1 to Data4 with no suffix.
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternCategory
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternCategory
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternCategory
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternCategory
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternCategory
                    End Select
                ' 15 = 2 * 7 + 1 is data column 1 of the body block. Within this block the column
                ' number is the position minus 14.
                Case 15
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData1
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData1
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData1
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData1
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData1
                    End Select
                ' 16 - 14 = 2, so this branch reads the body pattern for data column 2.
                Case 16
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData2
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData2
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData2
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData2
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData2
                    End Select
                ' 17 - 14 = 3 picks the body pattern for data column 3. With slot 2 active, the
                ' list shows Table2FillPatternData3.
                Case 17
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData3
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData3
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData3
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData3
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData3
                    End Select
                ' 18 - 14 = 4 picks the body pattern for data column 4, the last numbered column
                ' of the body block.
                Case 18
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternData4
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternData4
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternData4
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternData4
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternData4
                    End Select
                ' Position 19 = 14 + 5 is the body ABS entry, read from DataABS with no row
                ' suffix.
                Case 19
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataABS
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataABS
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataABS
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataABS
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataABS
                    End Select
                ' Position 20 = 14 + 6 is the body REL entry and ends the body block. Position 21
                ' begins the totals block, which is handled at the top of this Select.
                Case 20
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternDataREL
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternDataREL
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternDataREL
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternDataREL
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternDataREL
                    End Select

                ' Header columns 1 to 4 sit at positions 1-4, right after the header Category
                ' entry at 0. Positions 5 and 6 are the header ABS and REL entries.
                Case 1
                    ' Position 1 reads Header1, the header pattern for column 1. The header block
                    ' starts at 0, so here the column number equals the position itself.
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeader1
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeader1
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeader1
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeader1
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeader1
                    End Select
                ' Position 2 reads Header2 for the active slot, the header pattern of column 2.
                Case 2
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeader2
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeader2
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeader2
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeader2
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeader2
                    End Select
                ' Position 3 reads Header3. With slot 1 active, that setting is
                ' Table1FillPatternHeader3.
                Case 3
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeader3
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeader3
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeader3
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeader3
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeader3
                    End Select
                ' Position 4 reads Header4, the last numbered header column. The two positions
                ' after it hold the ABS and REL header entries.
                Case 4
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeader4
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeader4
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeader4
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeader4
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeader4
                    End Select
                ' Offset 5 of the header block reads the HeaderABS setting of the active slot.
                Case 5
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderABS
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderABS
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderABS
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderABS
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderABS
                    End Select
                ' Offset 6 of the header block reads HeaderREL and ends the block. Position 7
                ' begins the header gap block below.
                Case 6
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderREL
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderREL
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderREL
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderREL
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderREL
                    End Select

                ' The header gap block is 7 + offset, so 12 = 7 + 5 is the ABS gap and 13 = 7 + 6
                ' is the REL gap.
                Case 7
                    ' Position 7 = 1 * 7 + 0 reads HeaderGapCategory. Gap names put Gap after
                    ' Header, so each gap entry mirrors the header entry seven positions earlier,
                    ' for example 8 mirrors 1.
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGapCategory
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGapCategory
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGapCategory
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGapCategory
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGapCategory
                    End Select
                ' 8 - 7 = 1 gives the header gap pattern for column 1.
                Case 8
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGap1
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGap1
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGap1
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGap1
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGap1
                    End Select
                ' 9 - 7 = 2 gives the header gap pattern for column 2.
                Case 9
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGap2
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGap2
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGap2
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGap2
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGap2
                    End Select
                ' 10 - 7 = 3 gives the header gap pattern for column 3. For example, the list
                ' shows Table4FillPatternHeaderGap3 when slot 4 is active.
                Case 10
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGap3
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGap3
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGap3
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGap3
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGap3
                    End Select
                ' 11 - 7 = 4 gives the header gap pattern for column 4, the last numbered gap
                ' column.
                Case 11
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGap4
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGap4
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGap4
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGap4
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGap4
                    End Select
                ' Reads the HeaderGapABS setting of the active slot. Like every other branch, it
                ' assigns to the pattern list only and leaves the setting itself unchanged.
                Case 12
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGapABS
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGapABS
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGapABS
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGapABS
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGapABS
                    End Select
                ' Position 13 is the last Case in the outer Select. After any branch runs, control
                ' leaves both Selects and the Try with no further step, so the one assignment
                ' above is the whole effect of the call.
                Case 13
                    Select Case ChartStyleActiveIndex
                        Case 0 : CbxFillPattern.SelectedIndex = My.Settings.Table0FillPatternHeaderGapREL
                        Case 1 : CbxFillPattern.SelectedIndex = My.Settings.Table1FillPatternHeaderGapREL
                        Case 2 : CbxFillPattern.SelectedIndex = My.Settings.Table2FillPatternHeaderGapREL
                        Case 3 : CbxFillPattern.SelectedIndex = My.Settings.Table3FillPatternHeaderGapREL
                        Case 4 : CbxFillPattern.SelectedIndex = My.Settings.Table4FillPatternHeaderGapREL
                    End Select

            End Select

        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller cannot tell a failed load
            ' from a successful one. Because a call makes at most one assignment, a failure leaves
            ' the list exactly as it was before the call.
            Log.Error(ex, "Error in FillPatternRETURN proc")
        End Try
    End Sub

End Class
