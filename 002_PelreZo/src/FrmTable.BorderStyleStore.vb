Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports NLog
Imports System.Data.SQLite
Imports Microsoft.Office.Core
Imports System.Drawing.Imaging

Partial Public Class FrmTable
    Inherits Form

    ''' <summary>
    ''' Stores the line style chosen in Cbx for one border position of the region selected in
    ''' CbxSettings. The value is written twice: to the saved slot chosen by ChartStyleActiveIndex
    ''' (0 to 4) and to the matching TableActive array, which keeps the active style and its slot in
    ''' step. Pos indexes both arrays and must be in range for each. This method never calls
    ''' My.Settings.Save.
    ''' </summary>
    Private Sub BorderStyleSETUP(Cbx As ComboBox, ByVal Pos As Integer)
        ' The Try covers both index reads as well as every write. A failure at any point skips the
        ' rest of the method and goes to the single Catch at the end. Settings already written
        ' before that point keep their new values.
        Try
            ' The slot number is read from ChartStyleActiveIndex and is used for every region
            ' below. Only 0 to 4 have slot arrays. Any other value skips the slot write in every
            ' branch, but the TableActive write after each inner Select still runs. The active
            ' style can then change without any saved slot changing.
            Dim currentItem As Integer = My.Settings.ChartStyleActiveIndex

            ' CbxSettings.SelectedIndex maps to regions in groups of seven. Index \ 7 picks the
            ' group: 0 header, 1 header gap, 2 body, 3 total, 4 grand total. Index Mod 7 picks the
            ' member: 0 Category, 1 to 4 for 1 to 4, 5 ABS, 6 REL. For example, 31 gives 31 \ 7 =
            ' 4 and 31 Mod 7 = 3, which is Data 3 Grand Total. An index outside 0 to 34, including
            ' -1 when nothing is selected, matches no Case, so nothing is written at all.
            Select Case CbxSettings.SelectedIndex
                ' Total regions are 21 to 27, which is 3 * 7 plus the member number. Each one
                ' mirrors the body region exactly 7 lower, so 24 Data 3 Total pairs with 17 Data
                ' 3.
                Case 21 ' Category Total
                    ' The slot write always runs before the active write. If the slot write
                    ' throws, for example because Pos is beyond that array, the active array keeps
                    ' its old value. If only the active write throws, the slot keeps the new
                    ' value. Nothing is rolled back in either case.
                    Select Case currentItem
                        ' Slot 0 is used only when ChartStyleActiveIndex is exactly 0. For
                        ' example, take region 21, Pos 2 and Cbx on item 3. The method writes 3
                        ' into Table0BorderLineStyleCategoryTotal(2) and then into
                        ' TableActiveBorderLineStyleCategoryTotal(2). Element 2 of the slot 1 to 4
                        ' arrays keeps whatever it held before.
                        Case 0
                            ' Cbx.SelectedIndex is stored unchanged, so the saved number is a
                            ' position in the combo's list, not a separate style code. Reordering
                            ' or inserting Cbx items changes what every saved value means. A value
                            ' of -1 from an empty selection is stored too, with no check here.
                            My.Settings.Table0BorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                        ' With currentItem 1, only the Table1 array for Category Total changes.
                        ' Slots 0, 2, 3 and 4 keep their earlier values at this Pos, so each slot
                        ' holds its own border choices independently of the others.
                        Case 1
                            My.Settings.Table1BorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                        ' Slot 4 is the highest slot with a branch. A currentItem of 5, or a
                        ' negative one, drops through this inner Select without a write and
                        ' reaches the active write straight away.
                        Case 4
                            My.Settings.Table4BorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    ' The active copy is written whatever currentItem is. It therefore always
                    ' holds the latest choice, even when no slot branch matched.
                    My.Settings.TableActiveBorderLineStyleCategoryTotal(Pos) = Cbx.SelectedIndex
                ' Data 1 Total is 3 * 7 + 1. For example, slot 2 with Pos 1 writes
                ' Table2BorderLineStyleData1Total(1) and then
                ' TableActiveBorderLineStyleData1Total(1). Both receive the same combo index.
                Case 22 ' Data 1 Total
                    ' The five slot branches differ only in the array they write. A slot added
                    ' beyond 4 needs a Case in every inner Select, or picks made in that slot
                    ' would reach only the active style.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                    End Select
                    ' The active write uses the same Pos as the slot write above it. As a result,
                    ' element Pos of the slot array and element Pos of the active array end up
                    ' holding the same number once both lines have run.
                    My.Settings.TableActiveBorderLineStyleData1Total(Pos) = Cbx.SelectedIndex
                ' Data 2 Total is 3 * 7 + 2 and pairs with body region 16. The two regions use
                ' separate arrays, so a pick made for one leaves the other unchanged.
                Case 23 ' Data 2 Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData2Total(Pos) = Cbx.SelectedIndex
                ' For slot 3 and Pos 0, this region writes Table3BorderLineStyleData3Total(0) and
                ' then TableActiveBorderLineStyleData3Total(0). The other four slot arrays for
                ' Data 3 Total are not read or written.
                Case 24 ' Data 3 Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData3Total(Pos) = Cbx.SelectedIndex
                ' Data 4 Total is 3 * 7 + 4, which is the last numbered data member. ABS and REL
                ' follow it as members 5 and 6 of the same group.
                Case 25 ' Data 4 Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData4Total(Pos) = Cbx.SelectedIndex
                ' Data ABS Total is 3 * 7 + 5. Whatever the ABS column shows, the stored value is
                ' only the Cbx list position, the same as for every other region.
                Case 26 ' Data ABS Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleDataABSTotal(Pos) = Cbx.SelectedIndex
                ' Data REL Total is 3 * 7 + 6, the last index of the total group. Index 28 starts
                ' the grand total group.
                Case 27 ' Data REL Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    ' This active write also runs when currentItem is outside 0 to 4. In that
                    ' case, TableActiveBorderLineStyleDataRELTotal changes but no numbered slot
                    ' for Data REL Total does.
                    My.Settings.TableActiveBorderLineStyleDataRELTotal(Pos) = Cbx.SelectedIndex
                ' Grand total regions are 28 to 34, exactly 7 above the matching total. For
                ' example, 33 Data ABS Grand Total pairs with 26 Data ABS Total.
                Case 28 ' Category Grand Total
                    ' Category Grand Total is 4 * 7 + 0. Its arrays are separate from Category
                    ' Total at 21 and from body Category at 14, so the three regions keep
                    ' independent styles at each Pos.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleCategoryGrandTotal(Pos) = Cbx.SelectedIndex
                ' Data 1 Grand Total is 4 * 7 + 1. It is the third region of the Data 1 family,
                ' after body 15 and total 22, and each region is exactly 7 apart from the next.
                Case 29 ' Data 1 Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData1GrandTotal(Pos) = Cbx.SelectedIndex
                ' Data 2 Grand Total is 4 * 7 + 2. For example, slot 4 with Pos 3 writes
                ' Table4BorderLineStyleData2GrandTotal(3) and
                ' TableActiveBorderLineStyleData2GrandTotal(3).
                Case 30 ' Data 2 Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData2GrandTotal(Pos) = Cbx.SelectedIndex
                ' The inner Select repeats the same five-way slot choice as every other region.
                ' Only the array names differ, with Table0 to Table4 prefixes followed by
                ' Data3GrandTotal.
                Case 31 ' Data 3 Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData3GrandTotal(Pos) = Cbx.SelectedIndex
                ' Data 4 Grand Total is 4 * 7 + 4. It pairs with 25 Data 4 Total and with 18 Data
                ' 4 in the body.
                Case 32 ' Data 4 Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData4GrandTotal(Pos) = Cbx.SelectedIndex
                ' Data ABS Grand Total is 4 * 7 + 5. The ABS family is 5 in the header, 12 in the
                ' header gap, 19 in the body, 26 in the total and 33 here.
                Case 33 ' Data ABS Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleDataABSGrandTotal(Pos) = Cbx.SelectedIndex
                ' Index 34 is the highest one handled. A SelectedIndex of 35 or more matches no
                ' Case, so no slot and no active array is written for it.
                Case 34 ' Data REL Grand Total
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleDataRELGrandTotal(Pos) = Cbx.SelectedIndex
                ' The Case blocks are not in numeric order. Each index appears once, so the order
                ' has no effect on which block runs. A new region needs its own Case with five
                ' slot writes and one TableActive write, using the same Pos.
                Case 0 ' Header Category
                    ' Header Category is index 0, which is 0 * 7 + 0. Because 0 is a real region,
                    ' an empty CbxSettings selection (-1) differs from choosing the first entry.
                    ' Only the entry at 0 writes anything.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                    End Select
                    ' The header regions follow the same two-step write as the others. First comes
                    ' the chosen slot, then the active copy, both at element Pos.
                    My.Settings.TableActiveBorderLineStyleHeaderCategory(Pos) = Cbx.SelectedIndex
                ' Body regions are 14 to 20, which is 2 * 7 plus the member number. For example,
                ' 17 is Data 3.
                Case 14 ' Category
                    ' Body Category is 2 * 7 + 0. It starts the Category family that continues at
                    ' 21 for the total and 28 for the grand total.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleCategory(Pos) = Cbx.SelectedIndex
                ' Data 1 in the body is 2 * 7 + 1. For slot 0 and Pos 4, it writes
                ' Table0BorderLineStyleData1(4) and then TableActiveBorderLineStyleData1(4).
                Case 15 ' Data 1
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData1(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData1(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData1(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData1(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData1(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData1(Pos) = Cbx.SelectedIndex
                ' Data 2 is 2 * 7 + 2. Adding 7 gives 23, Data 2 Total, and adding 14 gives 30,
                ' Data 2 Grand Total.
                Case 16 ' Data 2
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData2(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData2(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData2(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData2(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData2(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData2(Pos) = Cbx.SelectedIndex
                ' Data 3 is 2 * 7 + 3. The body arrays carry no group suffix such as Total or
                ' Header in their names. Only the member name (Data3 here) tells them apart.
                Case 17 ' Data 3
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData3(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData3(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData3(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData3(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData3(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData3(Pos) = Cbx.SelectedIndex
                ' Data 4 is 2 * 7 + 4. Its five slot arrays and the active array all take the same
                ' Pos, so each of the six arrays needs an element at that position.
                Case 18 ' Data 4
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleData4(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleData4(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleData4(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleData4(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleData4(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleData4(Pos) = Cbx.SelectedIndex
                ' Data ABS is 2 * 7 + 5. The value written is the ABS region's own choice and is
                ' kept apart from the REL region at 20.
                Case 19 ' Data ABS
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleDataABS(Pos) = Cbx.SelectedIndex
                ' Data REL is 2 * 7 + 6, the last body index. Index 21 begins the total group.
                Case 20 ' Data REL
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                    End Select
                    ' After this write, control leaves both Select blocks. The method then returns
                    ' without any further step, so persisting the change is left to other code.
                    My.Settings.TableActiveBorderLineStyleDataREL(Pos) = Cbx.SelectedIndex
                ' Header members 1 to 6 follow Header Category, so Header 1 to 4 are 1 to 4, ABS
                ' is 5 and REL is 6. The same Mod 7 member order holds for every other group.
                Case 1 ' Header 1
                    ' Header 1 is index 1. It takes the member number straight from the index,
                    ' because the header group starts at 0.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeader1(Pos) = Cbx.SelectedIndex
                ' Header 2 is index 2. For slot 1 and Pos 0, it writes
                ' Table1BorderLineStyleHeader2(0) and TableActiveBorderLineStyleHeader2(0).
                Case 2 ' Header 2
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeader2(Pos) = Cbx.SelectedIndex
                ' Header 3 is index 3. It pairs with 10 Header Gap 3 and 17 Data 3 by adding 7 and
                ' 14.
                Case 3 ' Header 3
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeader3(Pos) = Cbx.SelectedIndex
                ' Header 4 is index 4, the last numbered header member. Members 5 and 6 hold ABS
                ' and REL.
                Case 4 ' Header 4
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeader4(Pos) = Cbx.SelectedIndex
                ' Header ABS is index 5. The inner Select writes one of the five HeaderABS slot
                ' arrays before the active HeaderABS array.
                Case 5 ' Header ABS
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderABS(Pos) = Cbx.SelectedIndex
                ' Header REL is index 6, the last header index. Index 7 starts the header gap
                ' group.
                Case 6 ' Header REL
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderREL(Pos) = Cbx.SelectedIndex
                ' Header gap regions are 7 to 13, one group of seven after the headers. For
                ' example, 10 is 7 + 3, which is Header Gap 3.
                Case 7 ' Header Gap Category
                    ' Header Gap Category is 1 * 7 + 0. Its arrays are separate from Header
                    ' Category at 0, so the gap row keeps its own border choices.
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGapCategory(Pos) = Cbx.SelectedIndex
                ' Header Gap 1 is 1 * 7 + 1. For example, slot 3 with Pos 2 writes
                ' Table3BorderLineStyleHeaderGap1(2) and TableActiveBorderLineStyleHeaderGap1(2).
                Case 8 ' Header Gap 1
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGap1(Pos) = Cbx.SelectedIndex
                ' Header Gap 2 is 1 * 7 + 2. It sits between Header 2 at 2 and body Data 2 at 16
                ' in the same family.
                Case 9 ' Header Gap 2
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGap2(Pos) = Cbx.SelectedIndex
                ' Header Gap 3 is 1 * 7 + 3. Each of its slot arrays, and the active one, must be
                ' long enough for Pos, or that assignment fails and the error is logged.
                Case 10 ' Header Gap 3
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGap3(Pos) = Cbx.SelectedIndex
                ' Header Gap 4 is 1 * 7 + 4. Apart from the array names, it behaves the same as
                ' the other header gap indexes.
                Case 11 ' Header Gap 4
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGap4(Pos) = Cbx.SelectedIndex
                ' Header Gap ABS is 1 * 7 + 5. It belongs to the ABS family, which runs 5, 12, 19,
                ' 26 and 33 across the five groups.
                Case 12 ' Header Gap ABS
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                    End Select
                    My.Settings.TableActiveBorderLineStyleHeaderGapABS(Pos) = Cbx.SelectedIndex
                ' Header Gap REL is 1 * 7 + 6, the last header gap index. Index 14 begins the body
                ' group.
                Case 13 ' Header Gap REL
                    Select Case currentItem
                        Case 0
                            My.Settings.Table0BorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
                        Case 1
                            My.Settings.Table1BorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
                        Case 2
                            My.Settings.Table2BorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
                        Case 3
                            My.Settings.Table3BorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
                        Case 4
                            My.Settings.Table4BorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
                    End Select
                    ' This is the last branch of the outer Select. Only one outer Case runs per
                    ' call, so one call changes at most two array elements: one slot element and
                    ' one active element.
                    My.Settings.TableActiveBorderLineStyleHeaderGapREL(Pos) = Cbx.SelectedIndex
            End Select

        Catch ex As Exception
            ' Every exception ends up here: it is logged and not rethrown, so the caller gets no
            ' sign of failure. Writes that finished before the failing line stay in place.
            Log.[Error](ex, "Error in BorderStyleSETUP proc")
        End Try
    End Sub

End Class
