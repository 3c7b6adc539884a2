Imports System.Resources
Imports System.Data.SQLite
Imports ObroVik.MSO
Imports Wpf.Ui.Controls
Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the fill pattern chosen in CbxFillPattern for the section chosen in CbxSettings. The
    ''' value goes to that section's setting for the current style slot and to its active-style
    ''' setting. It takes no arguments; all input comes from the two combo boxes and My.Settings.
    ''' My.Settings.Save is never called here, so the new values are only held in the in-memory
    ''' settings after this call.
    ''' </summary>
    Private Sub FillPatternSETUP()
        ' Everything in this block only assigns settings. The catch below is the sole error
        ' handling, and it neither rethrows nor undoes earlier assignments.
        Try
            ' The slot number comes from the ChartStyleActiveIndex setting, not from a control on
            ' this form. It is read once, so every write in this call goes to the same slot.
            Dim TableStyleId As Integer = My.Settings.ChartStyleActiveIndex

            ' CbxSettings.SelectedIndex is read as five blocks of seven. The blocks are 0 to 6 for
            ' the header, 7 to 13 for the header gap, 14 to 20 for the body, 21 to 27 for totals
            ' and 28 to 34 for grand totals. Within each block the positions run Category, 1, 2,
            ' 3, 4, ABS, REL, so index = 7 * block + position. For example, 24 = 7 * 3 + 3 is
            ' Data3Total and 33 = 7 * 4 + 5 is DataABSGrandTotal. The Case clauses are not in
            ' numeric order, which changes nothing because every value is distinct. Inserting or
            ' reordering an item in CbxSettings shifts these indices, so fills would then be saved
            ' under the wrong section.
            Select Case CbxSettings.SelectedIndex
                ' Case 21 opens the total block, 21 to 27. Position 0 is CategoryTotal, and 22 to
                ' 27 map to Data1Total through DataRELTotal.
                Case 21
                    ' Only slots 0 to 4 have their own setting. Any other TableStyleId falls
                    ' through this inner Select without writing a slot value, but the active
                    ' setting below is still written. The stored slot and the active value can
                    ' then differ.
                    Select Case TableStyleId
                        ' Each inner Case compares TableStyleId by equality, and Select Case runs
                        ' only the first clause that matches. When TableStyleId is 0 to 4, exactly
                        ' one slot setting is written. The slot number is the digit after Table in
                        ' the setting name, so slot 0 writes a Table0 setting and slot 4 writes a
                        ' Table4 setting.
                        Case 0
                            ' CbxFillPattern.SelectedIndex is read again at each assignment rather
                            ' than held in a local. The slot write and the active write therefore
                            ' read it twice, and they store the same number as long as the
                            ' selection does not change between the two reads. If nothing is
                            ' chosen in CbxFillPattern, SelectedIndex is -1, and that -1 is stored
                            ' as it is because this method does not bound the value.
                            My.Settings.Table0FillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            ' Example: ChartStyleActiveIndex is 1, CbxSettings is at 21 and
                            ' CbxFillPattern is at 3. This line sets
                            ' Table1FillPatternCategoryTotal to 3, and the line after the inner
                            ' Select sets TableActiveFillPatternCategoryTotal to 3. The Table0,
                            ' Table2, Table3 and Table4 versions keep their earlier values.
                            My.Settings.Table1FillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                        ' In every section the Case value and the Table digit must match. A block
                        ' that is copied with only one of the two changed would store the pattern
                        ' under another slot's setting.
                        Case 2
                            My.Settings.Table2FillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            ' Slot 4 is the highest slot with its own setting in every section.
                            ' Adding a slot numbered 5 would mean adding a Case 5 to all 35 inner
                            ' Select blocks, each naming a Table5 setting for its section.
                            My.Settings.Table4FillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                    End Select
                    ' The active copy is written after the slot copy and outside the inner Select,
                    ' so it changes whatever TableStyleId holds. Every Case below repeats this
                    ' pair of steps. A new section needs all five slot writes plus its active
                    ' write, or the active style and the saved slot will disagree.
                    My.Settings.TableActiveFillPatternCategoryTotal = CbxFillPattern.SelectedIndex
                ' 22 = 7 * 3 + 1 is position 1 of the total block, which is Data1Total. For
                ' positions 1 to 4 of any block, the digit in the setting name equals the index
                ' modulo seven. Here 22 mod 7 = 1.
                Case 22
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData1Total = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData1Total = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData1Total = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData1Total = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData1Total = CbxFillPattern.SelectedIndex
                    End Select
                    ' One call changes at most two settings: one slot setting and one active
                    ' setting, both for the single section chosen in CbxSettings. All other
                    ' sections keep their values, so saving a whole style through this method
                    ' takes one call for each section, with CbxSettings moved each time.
                    My.Settings.TableActiveFillPatternData1Total = CbxFillPattern.SelectedIndex
                ' 23 = 7 * 3 + 2 is position 2 of the total block, which maps to Data2Total.
                Case 23
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData2Total = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData2Total = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData2Total = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData2Total = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData2Total = CbxFillPattern.SelectedIndex
                    End Select
                    ' Every active setting is named TableActive followed by FillPattern and the
                    ' section name. It is the slot setting's name with the slot digit replaced by
                    ' Active, so Table3FillPatternData2Total pairs with
                    ' TableActiveFillPatternData2Total.
                    My.Settings.TableActiveFillPatternData2Total = CbxFillPattern.SelectedIndex
                Case 24
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData3Total = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData3Total = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData3Total = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData3Total = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData3Total = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData3Total = CbxFillPattern.SelectedIndex
                ' 25 = 7 * 3 + 4 is the last numbered data column of the total block. 25 mod 7 = 4
                ' matches Data4Total.
                Case 25
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData4Total = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData4Total = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData4Total = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData4Total = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData4Total = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData4Total = CbxFillPattern.SelectedIndex
                ' 26 = 7 * 3 + 5 is the ABS position of the total block, so these settings end in
                ' DataABSTotal. In the header and header gap blocks the same position is named
                ' HeaderABS and HeaderGapABS, without a Data part.
                Case 26
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                    End Select
                    ' TableActiveFillPatternDataABSTotal holds a single value shared by all slots.
                    ' Writing it here replaces whatever an earlier call stored, whichever slot
                    ' that call used.
                    My.Settings.TableActiveFillPatternDataABSTotal = CbxFillPattern.SelectedIndex
                ' 27 = 7 * 3 + 6 is the last index of the total block, DataRELTotal. The next
                ' index, 28, is the Category position of the grand total block.
                Case 27
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternDataRELTotal = CbxFillPattern.SelectedIndex
                ' Case 28 opens the grand total block, 28 to 34. It has the same layout as the
                ' total block, with GrandTotal in place of Total.
                Case 28
                    ' With CbxSettings at 28 and TableStyleId 0, only
                    ' Table0FillPatternCategoryGrandTotal and
                    ' TableActiveFillPatternCategoryGrandTotal change. CategoryTotal at index 21
                    ' is a separate setting and is not touched, although both are category cells.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternCategoryGrandTotal = CbxFillPattern.SelectedIndex
                ' 29 = 7 * 4 + 1, which is Data1GrandTotal. Each grand total index is its total
                ' block twin plus 7, as in 22 + 7 = 29 for Data1, so the two blocks keep their
                ' columns at the same positions.
                Case 29
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData1GrandTotal = CbxFillPattern.SelectedIndex
                ' 30 = 7 * 4 + 2 selects Data2GrandTotal, which is index 23 (Data2Total) plus 7.
                Case 30
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData2GrandTotal = CbxFillPattern.SelectedIndex
                ' 31 = 7 * 4 + 3 selects Data3GrandTotal, the grand total twin of index 24 and of
                ' the body's Data3 at index 17.
                Case 31
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData3GrandTotal = CbxFillPattern.SelectedIndex
                ' 32 = 7 * 4 + 4 selects Data4GrandTotal, the last numbered data column of the
                ' grand total block.
                Case 32
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData4GrandTotal = CbxFillPattern.SelectedIndex
                Case 33
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternDataABSGrandTotal = CbxFillPattern.SelectedIndex
                ' 34 = 7 * 4 + 6 is the largest index handled here. A SelectedIndex of 35 or more
                ' matches no Case, and neither does -1, which CbxSettings has when nothing is
                ' selected. The outer Select then ends without a write and without an exception,
                ' and the call returns with no sign that nothing was saved.
                Case 34
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                    End Select
                    ' This is the last write of the grand total block. The Case clauses that
                    ' follow go back to the lower indices of the header, body and header gap
                    ' blocks.
                    My.Settings.TableActiveFillPatternDataRELGrandTotal = CbxFillPattern.SelectedIndex
                ' Case 0 opens the header block, 0 to 6. Position 0 is the category column, named
                ' HeaderCategory.
                Case 0
                    ' Index 0 = 7 * 0 + 0 is the first position of the first block. The slot
                    ' Select here is built the same way as in every other Case, and only the
                    ' section part of the setting names differs.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                    End Select
                    ' HeaderCategory is the only header setting whose name contains Category.
                    ' Positions 1 to 6 of this block use Header1 to Header4, HeaderABS and
                    ' HeaderREL.
                    My.Settings.TableActiveFillPatternHeaderCategory = CbxFillPattern.SelectedIndex
                ' Case 14 opens the body block, 14 to 20. These settings carry no Header or Total
                ' suffix: Category, Data1 to Data4, DataABS and DataREL.
                Case 14
                    ' 14 = 7 * 2 + 0. For example, TableStyleId 2 with CbxFillPattern at 5 stores
                    ' 5 in Table2FillPatternCategory and in TableActiveFillPatternCategory, and
                    ' the header and total category settings stay as they were.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternCategory = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternCategory = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternCategory = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternCategory = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternCategory = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternCategory = CbxFillPattern.SelectedIndex
                ' 15 = 7 * 2 + 1 gives the body's Data1. Its twins are index 22 for Data1Total and
                ' index 29 for Data1GrandTotal.
                Case 15
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData1 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData1 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData1 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData1 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData1 = CbxFillPattern.SelectedIndex
                    End Select
                    ' Both assignments run even when the new value equals the stored one. Nothing
                    ' is compared first, so each call writes the pair without conditions.
                    My.Settings.TableActiveFillPatternData1 = CbxFillPattern.SelectedIndex
                ' 16 = 7 * 2 + 2 selects the body's Data2 settings.
                Case 16
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData2 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData2 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData2 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData2 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData2 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData2 = CbxFillPattern.SelectedIndex
                ' 17 = 7 * 2 + 3 selects the body's Data3. It is seven below Data3Total at 24 and
                ' fourteen below Data3GrandTotal at 31.
                Case 17
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData3 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData3 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData3 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData3 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData3 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData3 = CbxFillPattern.SelectedIndex
                ' 18 = 7 * 2 + 4 selects Data4, the last numbered data column of the body block.
                Case 18
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternData4 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternData4 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternData4 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternData4 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternData4 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternData4 = CbxFillPattern.SelectedIndex
                ' 19 = 7 * 2 + 5 is the body's ABS position. Its settings are named DataABS, with
                ' no block suffix.
                Case 19
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataABS = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataABS = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataABS = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataABS = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataABS = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternDataABS = CbxFillPattern.SelectedIndex
                ' 20 = 7 * 2 + 6 is the body's REL position and the last index of that block.
                ' Index 21, which this Select tests first, starts the total block.
                Case 20
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternDataREL = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternDataREL = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternDataREL = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternDataREL = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternDataREL = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternDataREL = CbxFillPattern.SelectedIndex
                ' Cases 1 to 4 are positions 1 to 4 of the header block. They map to Header1
                ' through Header4.
                Case 1
                    ' Index 1 = 7 * 0 + 1 maps to Header1. With TableStyleId 3, this Select writes
                    ' Table3FillPatternHeader1, and the line after it writes
                    ' TableActiveFillPatternHeader1.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeader1 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeader1 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeader1 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeader1 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeader1 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeader1 = CbxFillPattern.SelectedIndex
                ' Index 2 is Header2. Index 9, seven higher, is the matching HeaderGap2 column.
                Case 2
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeader2 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeader2 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeader2 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeader2 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeader2 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeader2 = CbxFillPattern.SelectedIndex
                ' Example: TableStyleId 1 and CbxFillPattern at 2 with index 3 write 2 to
                ' Table1FillPatternHeader3 and to TableActiveFillPatternHeader3.
                Case 3
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeader3 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeader3 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeader3 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeader3 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeader3 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeader3 = CbxFillPattern.SelectedIndex
                ' Index 4 is Header4, the last numbered header column. Index 5 continues the same
                ' block at its ABS position.
                Case 4
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeader4 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeader4 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeader4 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeader4 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeader4 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeader4 = CbxFillPattern.SelectedIndex
                ' ABS and REL take positions 5 and 6 in every block. Here that is 5 and 6; in the
                ' other blocks it is 12 and 13, 19 and 20, 26 and 27, and 33 and 34.
                Case 5
                    ' For index 5 and TableStyleId 0, the pair written is
                    ' Table0FillPatternHeaderABS and TableActiveFillPatternHeaderABS.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderABS = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderABS = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderABS = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderABS = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderABS = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderABS = CbxFillPattern.SelectedIndex
                ' Index 6 is HeaderREL, the last position of the header block.
                Case 6
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderREL = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderREL = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderREL = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderREL = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderREL = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderREL = CbxFillPattern.SelectedIndex
                ' Case 7 opens the header gap block, 7 to 13. It follows the same Category, 1 to
                ' 4, ABS, REL order under the HeaderGap names.
                Case 7
                    ' 7 = 7 * 1 + 0. With TableStyleId 4 and CbxFillPattern at 0,
                    ' Table4FillPatternHeaderGapCategory and
                    ' TableActiveFillPatternHeaderGapCategory both become 0.
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGapCategory = CbxFillPattern.SelectedIndex
                ' 8 = 7 * 1 + 1 is HeaderGap1, one block above Header1 at index 1.
                Case 8
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGap1 = CbxFillPattern.SelectedIndex
                Case 9
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGap2 = CbxFillPattern.SelectedIndex
                ' 10 = 7 * 1 + 3 selects HeaderGap3. 10 mod 7 = 3 gives the digit in the name.
                Case 10
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGap3 = CbxFillPattern.SelectedIndex
                ' 11 = 7 * 1 + 4 selects HeaderGap4, the last numbered column of the header gap
                ' block.
                Case 11
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGap4 = CbxFillPattern.SelectedIndex
                ' 12 = 7 * 1 + 5 is the header gap block's ABS position, so it writes the
                ' HeaderGapABS settings.
                Case 12
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                    End Select
                    My.Settings.TableActiveFillPatternHeaderGapABS = CbxFillPattern.SelectedIndex
                ' 13 = 7 * 1 + 6 is the last header gap position and the last Case of this Select.
                ' Select Case tests clauses in the order written, so index 13 is compared against
                ' every earlier clause first, and the result is the same as with sorted clauses.
                Case 13
                    Select Case TableStyleId
                        Case 0
                            My.Settings.Table0FillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
                        Case 1
                            My.Settings.Table1FillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
                        Case 2
                            My.Settings.Table2FillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
                        Case 3
                            My.Settings.Table3FillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
                        Case 4
                            My.Settings.Table4FillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
                    End Select
                    ' After this write, control leaves both Select blocks and the Try, and the
                    ' method ends. No step here redraws the table or applies the new fill, so code
                    ' outside this method has to show any change.
                    My.Settings.TableActiveFillPatternHeaderGapREL = CbxFillPattern.SelectedIndex
            End Select

        Catch ex As Exception
            ' Any exception is logged and swallowed, so the caller cannot tell that the save
            ' failed. If an assignment throws after the slot write but before the active write,
            ' the two copies are left out of step.
            Log.Error(ex, "Error in FillPatternSETUP proc")
        End Try
    End Sub
End Class
