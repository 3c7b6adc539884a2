Imports Application = Microsoft.Office.Interop.Excel.Application
Imports Color = System.Drawing.Color


Imports PelreZo.Constants.vbConstants


Partial Public Class FrmTable
    Inherits Form

#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Stores one border-side flag for the section selected in CbxSettings. Pos is the index of
    ''' that side within the section's stored collection, and Check supplies the new on/off value.
    ''' Only that one position changes, and the other sides of the same collection are left alone.
    ''' The value goes to two places: the per-slot setting chosen by the active index, and the
    ''' matching TableActive setting for the working style. This method changes the settings only in
    ''' memory and never calls My.Settings.Save.
    ''' </summary>
    Private Sub BorderPositionSETUP(Check As CheckBox, Pos As Integer)
        ' If ChartStyleActiveIndex cannot be read, control goes straight to the Catch before
        ' CbxSettings is looked at, so no section collection is touched at all. No case checks Pos
        ' or the collections before writing, so this Try is the method's only guard against a bad
        ' index or a missing setting.
        Try
            ' The slot index is read once, so every case below writes to the same slot. Only the
            ' values 0 to 4 match a slot. Any other value skips the per-slot write in every case,
            ' but the TableActive setting is still updated.
            Dim ActiveIndex As Integer = My.Settings.ChartStyleActiveIndex

            ' Each SelectedIndex stands for one table section, by the position of its item in
            ' CbxSettings. The mapping is: 0 header category, 1 to 4 headers, 5 and 6 the ABS and
            ' REL headers, 7 to 13 the header gaps, 14 category, 15 to 20 data, 21 to 27 totals
            ' and 28 to 34 grand totals. If items in the combo box are inserted or reordered, the
            ' case numbers here must change with them. The cases are not in numeric order, but
            ' each value appears once, so their order has no effect. An index with no case, such
            ' as -1 when nothing is selected, writes nothing and raises no error.
            Select Case CbxSettings.SelectedIndex
                ' For example, SelectedIndex 21, ActiveIndex 2 and Pos 3 set item 3 of
                ' Table2BorderPositionCategoryTotal and then item 3 of
                ' TableActiveBorderPositionCategoryTotal. Every other section collection, and
                ' every other item of these two, stays as it was.
                Case 21 ' BorderPositionCategoryTotal
                    ' The per-slot write always runs before the TableActive write. If the slot
                    ' write throws, control jumps to the Catch, so the working style is not
                    ' written either and both copies keep their old value. If only the TableActive
                    ' write throws, the slot holds the new value while the working style still
                    ' holds the old one.
                    Select Case ActiveIndex
                        ' The slot number is ActiveIndex itself, with no offset: 0 picks the
                        ' Table0 setting and 4 picks Table4.
                        Case 0
                            ' Check.Checked is True in both the Checked and Indeterminate states,
                            ' so an indeterminate box is stored as on.
                            My.Settings.Table0BorderPositionCategoryTotal.Item(Pos) = Check.Checked
                        Case 1
                            ' Assigning through Item changes the collection in place and does not
                            ' run the setting property's own setter, so code that listens for a
                            ' change of this setting is not triggered by this line.
                            My.Settings.Table1BorderPositionCategoryTotal.Item(Pos) = Check.Checked
                        ' Only the setting named for slot 2 is written here. The settings for
                        ' slots 0, 1, 3 and 4 are not touched by this call.
                        Case 2
                            My.Settings.Table2BorderPositionCategoryTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionCategoryTotal.Item(Pos) = Check.Checked
                        ' Slot 4 is the highest slot any case handles, so five stored styles, 0 to
                        ' 4, can each keep their own copy of this side.
                        Case 4
                            My.Settings.Table4BorderPositionCategoryTotal.Item(Pos) = Check.Checked
                    End Select

                    ' The working style is written outside the slot Select, so it follows the
                    ' checkbox even when ActiveIndex matched no slot.
                    My.Settings.TableActiveBorderPositionCategoryTotal.Item(Pos) = Check.Checked

                ' The Data1 total at 22 is the body Data1 index 15 plus 7. The same side of the
                ' Data1 body is stored by case 15, and that of its grand total by case 29, each in
                ' different collections.
                Case 22 ' BorderPositionData1Total
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData1Total.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData1Total.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData1Total.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData1Total.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData1Total.Item(Pos) = Check.Checked
                    End Select

                    ' When ActiveIndex is outside 0 to 4, this is the only write for the Data1
                    ' total, so the working copy can then differ from every stored slot for this
                    ' side.
                    My.Settings.TableActiveBorderPositionData1Total.Item(Pos) = Check.Checked

                ' With SelectedIndex 23, ActiveIndex 0, Pos 2 and a cleared checkbox, False is
                ' stored in item 2 of Table0BorderPositionData2Total and of
                ' TableActiveBorderPositionData2Total.
                Case 23 ' BorderPositionData2Total
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData2Total.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData2Total.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData2Total.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData2Total.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData2Total.Item(Pos) = Check.Checked
                    End Select

                    ' Pos is passed unchanged to both the slot and the working collection, so the
                    ' two must use the same side order. Otherwise one index would name different
                    ' sides in the two places.
                    My.Settings.TableActiveBorderPositionData2Total.Item(Pos) = Check.Checked

                ' The Data3 total at 24 lies between the Data2 total at 23 and the Data4 total at
                ' 25, following the body order Data1 to Data4 at 15 to 18.
                Case 24 ' BorderPositionData3Total
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData3Total.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData3Total.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData3Total.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData3Total.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData3Total.Item(Pos) = Check.Checked
                    End Select

                    ' Check.Checked is read again for this line rather than kept in a variable. No
                    ' statement between the two writes touches the checkbox, so both copies
                    ' receive the same Boolean.
                    My.Settings.TableActiveBorderPositionData3Total.Item(Pos) = Check.Checked

                ' For example, SelectedIndex 25 with ActiveIndex 3 and Pos 1 reaches
                ' Table3BorderPositionData4Total.Item(1). ActiveIndex 7 with the same Pos writes
                ' only TableActiveBorderPositionData4Total.Item(1).
                Case 25 ' BorderPositionData4Total
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData4Total.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData4Total.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData4Total.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData4Total.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData4Total.Item(Pos) = Check.Checked
                    End Select

                    ' Storing a value equal to the one already held leaves the item as it was, so
                    ' repeated calls with an unchanged checkbox change nothing.
                    My.Settings.TableActiveBorderPositionData4Total.Item(Pos) = Check.Checked

                ' The ABS total at 26 and the REL total at 27 close the totals group. ABS and REL
                ' take the last two places of each seven-section group in CbxSettings: 5 and 6, 12
                ' and 13, 19 and 20, 26 and 27, 33 and 34.
                Case 26 ' BorderPositionDataABSTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataABSTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataABSTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataABSTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataABSTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataABSTotal.Item(Pos) = Check.Checked
                    End Select

                    ' The same Pos reaches whichever section is selected, so a given Pos must name
                    ' the same border side in each section's collections for one checkbox to serve
                    ' every section.
                    My.Settings.TableActiveBorderPositionDataABSTotal.Item(Pos) = Check.Checked

                ' Index 27 is the last totals section, and 28 starts the grand totals. Adding an
                ' item to the totals group in CbxSettings would therefore shift every grand total
                ' case number.
                Case 27 ' BorderPositionDataRELTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataRELTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataRELTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataRELTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataRELTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataRELTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionDataRELTotal.Item(Pos) = Check.Checked

                ' The category grand total at 28 is the category total at 21 plus 7. SelectedIndex
                ' 28 with ActiveIndex 1 and Pos 0 sets item 0 of
                ' Table1BorderPositionCategoryGrandTotal and of
                ' TableActiveBorderPositionCategoryGrandTotal.
                Case 28 ' BorderPositionCategoryGrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionCategoryGrandTotal.Item(Pos) = Check.Checked

                ' The Data1 grand total at 29 pairs with the Data1 total at 22 and the Data1 body
                ' at 15. The three cases write separate collections, so setting a side for one
                ' leaves the other two unchanged.
                Case 29 ' BorderPositionData1GrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData1GrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData1GrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData1GrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData1GrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData1GrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionData1GrandTotal.Item(Pos) = Check.Checked

                ' Only the section chosen in CbxSettings is written. To apply one side to the
                ' Data2 body, total and grand total, the method must run once with each of the
                ' indexes 16, 23 and 30 selected.
                Case 30 ' BorderPositionData2GrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData2GrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData2GrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData2GrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData2GrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData2GrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionData2GrandTotal.Item(Pos) = Check.Checked

                ' For example, SelectedIndex 31, ActiveIndex 4 and Pos 0 reach
                ' Table4BorderPositionData3GrandTotal.Item(0) and then
                ' TableActiveBorderPositionData3GrandTotal.Item(0).
                Case 31 ' BorderPositionData3GrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData3GrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData3GrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData3GrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData3GrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData3GrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionData3GrandTotal.Item(Pos) = Check.Checked

                ' The Data4 grand total at 32 is the last of the four numbered data sections in
                ' this group. The ABS and REL grand totals follow at 33 and 34.
                Case 32 ' BorderPositionData4GrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData4GrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData4GrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData4GrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData4GrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData4GrandTotal.Item(Pos) = Check.Checked
                    End Select

                    ' For SelectedIndex 32, this is the second and final write. Control then
                    ' leaves the outer Select without looking at any other section.
                    My.Settings.TableActiveBorderPositionData4GrandTotal.Item(Pos) = Check.Checked

                ' With SelectedIndex 33, ActiveIndex 0 and Pos 3, item 3 of
                ' Table0BorderPositionDataABSGrandTotal and of
                ' TableActiveBorderPositionDataABSGrandTotal are set. Table1 to Table4 keep their
                ' own value for that side.
                Case 33 ' BorderPositionDataABSGrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionDataABSGrandTotal.Item(Pos) = Check.Checked

                ' Index 34 is the highest index this method maps, so it handles CbxSettings items
                ' 0 to 34. Any item past those 35 would match no case and be ignored here.
                Case 34 ' BorderPositionDataRELGrandTotal
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionDataRELGrandTotal.Item(Pos) = Check.Checked

                ' Case 0 is the header category, the first item in CbxSettings. It heads the
                ' header group 0 to 6, which uses the same seven-place order as the other groups.
                Case 0 ' BorderPositionHeaderCategory
                    Select Case ActiveIndex
                        ' For the header category with ActiveIndex 0, Pos 1 and an unchecked box,
                        ' item 1 of Table0BorderPositionHeaderCategory and of
                        ' TableActiveBorderPositionHeaderCategory become False.
                        Case 0
                            My.Settings.Table0BorderPositionHeaderCategory.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderCategory.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderCategory.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderCategory.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderCategory.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderCategory.Item(Pos) = Check.Checked

                ' The body, totals and grand totals groups list their seven sections in the same
                ' order: category, Data1 to Data4, ABS, REL. So indexes 14 to 20, 21 to 27 and 28
                ' to 34 are each 7 apart for the same section. For example, Data3 is 17, its total
                ' is 24 and its grand total is 31.
                Case 14 ' BorderPositionCategory
                    ' The body category at 14 is the first section of the body group. That group
                    ' runs to 20 and sits between the header gaps ending at 13 and the totals
                    ' starting at 21.
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionCategory.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionCategory.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionCategory.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionCategory.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionCategory.Item(Pos) = Check.Checked
                    End Select

                    ' This working-copy write uses no slot number, so the same TableActive setting
                    ' is written whichever of the five slots is active.
                    My.Settings.TableActiveBorderPositionCategory.Item(Pos) = Check.Checked

                ' With SelectedIndex 15, ActiveIndex 1 and Pos 2, item 2 of
                ' Table1BorderPositionData1 and of TableActiveBorderPositionData1 are set. The
                ' Data1 total and grand total collections stay as they were.
                Case 15 ' BorderPositionData1
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData1.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData1.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData1.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData1.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData1.Item(Pos) = Check.Checked
                    End Select

                    ' The Data1 working copy is TableActiveBorderPositionData1. The Data1 total
                    ' and grand total keep their own working copies, which cases 22 and 29 write.
                    My.Settings.TableActiveBorderPositionData1.Item(Pos) = Check.Checked

                ' In this method, the Data2 body at 16 has no link to Header2 at 2 or HeaderGap2
                ' at 9. Each of these sections has its own six settings and is written only when
                ' it is the one selected.
                Case 16 ' BorderPositionData2
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData2.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData2.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData2.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData2.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData2.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionData2.Item(Pos) = Check.Checked

                ' Data3 at 17 is written only for that exact index. No case covers a range or
                ' several indexes at once, so each section needs its own case.
                Case 17 ' BorderPositionData3
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData3.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData3.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData3.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData3.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData3.Item(Pos) = Check.Checked
                    End Select

                    ' When ActiveIndex is 2 and Pos is 0, this line and the
                    ' Table2BorderPositionData3 write both store the same Boolean at item 0. With
                    ' ActiveIndex 9, only this line runs.
                    My.Settings.TableActiveBorderPositionData3.Item(Pos) = Check.Checked

                Case 18 ' BorderPositionData4
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionData4.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionData4.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionData4.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionData4.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionData4.Item(Pos) = Check.Checked
                    End Select

                    ' For example, SelectedIndex 18, ActiveIndex 1 and Pos 3 store the checkbox in
                    ' Table1BorderPositionData4.Item(3) and here in
                    ' TableActiveBorderPositionData4.Item(3).
                    My.Settings.TableActiveBorderPositionData4.Item(Pos) = Check.Checked

                ' The ABS body at 19 and the REL body at 20 end the body group. Index 21 starts
                ' the totals, so the body group has seven indexes, 14 to 20.
                Case 19 ' BorderPositionDataABS
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataABS.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataABS.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataABS.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataABS.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataABS.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionDataABS.Item(Pos) = Check.Checked

                ' With SelectedIndex 20, ActiveIndex 3, Pos 1 and a checked box, True is stored in
                ' item 1 of Table3BorderPositionDataREL and of TableActiveBorderPositionDataREL.
                Case 20 ' BorderPositionDataREL
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionDataREL.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionDataREL.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionDataREL.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionDataREL.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionDataREL.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionDataREL.Item(Pos) = Check.Checked

                ' Every section case has the same shape: one write for each slot 0 to 4 and one to
                ' TableActive. A new section needs all six settings under matching names, plus a
                ' case here that uses its combo index.
                Case 1 ' BorderPositionHeader1
                    ' Header1 at 1 starts the numbered headers 1 to 4. These come before the ABS
                    ' header at 5 and the REL header at 6.
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeader1.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeader1.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeader1.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeader1.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeader1.Item(Pos) = Check.Checked
                    End Select

                    ' The Header1 working copy is TableActiveBorderPositionHeader1, a different
                    ' setting from the body's TableActiveBorderPositionData1 that case 15 writes.
                    My.Settings.TableActiveBorderPositionHeader1.Item(Pos) = Check.Checked

                ' For example, SelectedIndex 2, ActiveIndex 0 and Pos 3 reach
                ' Table0BorderPositionHeader2.Item(3) and then
                ' TableActiveBorderPositionHeader2.Item(3).
                Case 2 ' BorderPositionHeader2
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeader2.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeader2.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeader2.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeader2.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeader2.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeader2.Item(Pos) = Check.Checked

                ' Header3 and HeaderGap3 are separate sections at 3 and 10. A side stored for the
                ' header does not reach the gap, which needs its own call with index 10 selected.
                Case 3 ' BorderPositionHeader3
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeader3.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeader3.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeader3.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeader3.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeader3.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeader3.Item(Pos) = Check.Checked

                ' Header4 at 4 is the last numbered header. Here 4 is a CbxSettings position,
                ' unrelated to the slot value 4 that ActiveIndex can also hold.
                Case 4 ' BorderPositionHeader4
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeader4.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeader4.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeader4.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeader4.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeader4.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeader4.Item(Pos) = Check.Checked

                ' The ABS and REL headers at 5 and 6 end the header group, and index 7 begins the
                ' gap group. Inserting a header item would shift every later case number by one.
                Case 5 ' BorderPositionHeaderABS
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderABS.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderABS.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderABS.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderABS.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderABS.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderABS.Item(Pos) = Check.Checked

                ' For example, SelectedIndex 6, ActiveIndex 4 and Pos 0 set item 0 of
                ' Table4BorderPositionHeaderREL and of TableActiveBorderPositionHeaderREL.
                Case 6 ' BorderPositionHeaderREL
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderREL.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderREL.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderREL.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderREL.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderREL.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderREL.Item(Pos) = Check.Checked

                ' The seven gap sections follow the seven header sections in the same order, each
                ' seven places later. For example, Header2 is 2 and HeaderGap2 is 9, and the
                ' header category is 0 while the gap category is 7.
                Case 7 ' BorderPositionHeaderGapCategory
                    ' The gap category at 7 starts the gap group 7 to 13. It is written to its own
                    ' HeaderGap settings rather than to the header category's.
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGapCategory.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGapCategory.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGapCategory.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGapCategory.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGapCategory.Item(Pos) = Check.Checked
                    End Select

                    ' The gap category's working copy is
                    ' TableActiveBorderPositionHeaderGapCategory, separate from the
                    ' TableActiveBorderPositionHeaderCategory that case 0 writes.
                    My.Settings.TableActiveBorderPositionHeaderGapCategory.Item(Pos) = Check.Checked

                ' With SelectedIndex 8, ActiveIndex 1 and Pos 1, the checkbox value goes to item 1
                ' of Table1BorderPositionHeaderGap1 and of TableActiveBorderPositionHeaderGap1.
                Case 8 ' BorderPositionHeaderGap1
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGap1.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGap1.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGap1.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGap1.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGap1.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderGap1.Item(Pos) = Check.Checked

                Case 9 ' BorderPositionHeaderGap2
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGap2.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGap2.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGap2.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGap2.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGap2.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderGap2.Item(Pos) = Check.Checked

                ' ActiveIndex 3 with SelectedIndex 10 and Pos 2 writes
                ' Table3BorderPositionHeaderGap3.Item(2). It never writes
                ' Table3BorderPositionHeader3, which only case 3 reaches.
                Case 10 ' BorderPositionHeaderGap3
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGap3.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGap3.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGap3.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGap3.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGap3.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderGap3.Item(Pos) = Check.Checked

                ' HeaderGap4 at 11 is the last numbered gap. The ABS and REL gaps follow at 12 and
                ' 13, and 13 is the last header-area index before the body category at 14.
                Case 11 ' BorderPositionHeaderGap4
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGap4.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGap4.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGap4.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGap4.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGap4.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderGap4.Item(Pos) = Check.Checked

                ' For example, SelectedIndex 12, ActiveIndex 2 and Pos 0 set item 0 of
                ' Table2BorderPositionHeaderGapABS and of TableActiveBorderPositionHeaderGapABS.
                Case 12 ' BorderPositionHeaderGapABS
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGapABS.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGapABS.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGapABS.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGapABS.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGapABS.Item(Pos) = Check.Checked
                    End Select

                    My.Settings.TableActiveBorderPositionHeaderGapABS.Item(Pos) = Check.Checked

                ' The REL gap at 13 is the last case listed. After any case the method reaches End
                ' Try and returns, and it gives the caller nothing to show which section, if any,
                ' was written.
                Case 13 ' BorderPositionHeaderGapREL
                    Select Case ActiveIndex
                        Case 0
                            My.Settings.Table0BorderPositionHeaderGapREL.Item(Pos) = Check.Checked
                        Case 1
                            My.Settings.Table1BorderPositionHeaderGapREL.Item(Pos) = Check.Checked
                        Case 2
                            My.Settings.Table2BorderPositionHeaderGapREL.Item(Pos) = Check.Checked
                        Case 3
                            My.Settings.Table3BorderPositionHeaderGapREL.Item(Pos) = Check.Checked
                        Case 4
                            My.Settings.Table4BorderPositionHeaderGapREL.Item(Pos) = Check.Checked
                    End Select

                    ' For SelectedIndex 13, this is the last statement before End Select. If it
                    ' succeeds, control skips the Catch and leaves the method.
                    My.Settings.TableActiveBorderPositionHeaderGapREL.Item(Pos) = Check.Checked

            End Select

        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller is never told. The checkbox
            ' keeps the state the user chose, even though one or both stored copies may still hold
            ' the old value. Likely causes are a Pos outside the stored collection or a setting
            ' that holds Nothing, since calling Item on Nothing raises NullReferenceException.
            Log.Error(ex, "Error in BorderPositionSETUP proc")
        End Try
    End Sub

#Enable Warning IDE0051 ' Remove unused private members

End Class
