Imports System.ComponentModel
Imports ObroVik.XL
Imports QlmLicenseLib
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports NLog
Imports Color = System.Drawing.Color

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the horizontal alignment chosen in CbxFontAlignHorizontal for the table element
    ''' chosen in CbxSettings. Each element writes two settings: the per-slot value for the slot in
    ''' ChartStyleActiveIndex and the matching TableActive value. The values are only assigned on
    ''' My.Settings, and this method does not call Save.
    ''' </summary>
    Private Sub FontHorAlignSETUP()
        ' The Try covers the whole body, including the read of ChartStyleActiveIndex and every
        ' SelectedIndex read, so an exception from any of them ends in the single Catch below.
        ' There are 28 element cases, and each has five slot assignments and one TableActive
        ' assignment. Across all cases that is 168 settings, but one call writes at most two of
        ' them.
        Try
            ' The slot is read once before the element switch, so every assignment in one call
            ' targets the same slot. It comes from the chart style index, not from a
            ' table-specific setting.
            Dim styleindex As Integer = My.Settings.ChartStyleActiveIndex
            ' The element index falls into four blocks of seven. Every block uses the same inner
            ' order: category, data 1 to 4, ABS, REL. Headers are 0 to 6, body cells 14 to 20,
            ' totals 21 to 27 and grand totals 28 to 34. For example, 24 is 21 + 3, the fourth
            ' entry of the totals block, so it writes the Data3Total settings. The values 7 to 13,
            ' -1 for no selection and anything above 34 match no case, so nothing is written for
            ' them.
            Select Case CbxSettings.SelectedIndex
                ' 21 is the category entry of the totals block. It is 7 above the body category at
                ' 14 and 7 below the grand total category at 28. Setting names in this block end
                ' in Total. Body names carry no block word, and header names put Header before the
                ' element name.
                Case 21
                    ' Only slots 0 to 4 have their own settings. For any other
                    ' ChartStyleActiveIndex, no slot value is written, but the TableActive
                    ' assignment after this inner Select still runs. Every element case below
                    ' follows this pattern.
                    Select Case styleindex
                        Case 0
                            ' The stored number is the position of the item in
                            ' CbxFontAlignHorizontal, not an alignment constant. Reordering or
                            ' inserting items in that combo box would change what every saved
                            ' value means. A SelectedIndex of -1, when nothing is selected, is
                            ' stored unchanged.
                            My.Settings.Table0FontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                        ' In every inner Select in this method, slot n writes the setting whose
                        ' name begins with Table followed by n, so the inner case value and the
                        ' name prefix agree.
                        Case 1
                            My.Settings.Table1FontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' The TableActive value is assigned for every matched element whatever the
                    ' slot is, so it holds the last alignment chosen for that element. It is
                    ' written after the slot value; the two assignments do not depend on each
                    ' other.
                    My.Settings.TableActiveFontAlignmentHorCategoryTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 22 is 21 + 1, the Data1 entry of the totals block. It pairs with 15 in the body
                ' block and with 29 in the grand total block.
                Case 22
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' Worked case: CbxSettings at 22, ChartStyleActiveIndex 7 and item 2 selected.
                    ' None of the five per-slot Data1Total settings is touched, and only
                    ' TableActiveFontAlignmentHorData1Total becomes 2.
                    My.Settings.TableActiveFontAlignmentHorData1Total = CbxFontAlignHorizontal.SelectedIndex
                ' 23 is the Data2 entry of the totals block, which is body Data2 at 16 plus 7.
                Case 23
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData2Total = CbxFontAlignHorizontal.SelectedIndex
                Case 24
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' In total names the data number comes before the block suffix, as in
                    ' Data3Total. Header names do the opposite and put Header first, as in
                    ' Header3.
                    My.Settings.TableActiveFontAlignmentHorData3Total = CbxFontAlignHorizontal.SelectedIndex
                ' 25 is 21 + 4, the fifth entry of the totals block, so it maps to the Data4Total
                ' settings.
                Case 25
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' Index 25 with slot 3 and item 1 selected gives
                    ' Table3FontAlignmentHorData4Total = 1 and
                    ' TableActiveFontAlignmentHorData4Total = 1.
                    My.Settings.TableActiveFontAlignmentHorData4Total = CbxFontAlignHorizontal.SelectedIndex
                ' ABS and REL close the totals block at 26 and 27, matching 19 and 20 in the body
                ' block (offset 7).
                Case 26
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorDataABSTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 27 is the REL total and the last entry of the totals block. The next index, 28,
                ' starts the grand totals, so these two blocks sit back to back. The header and
                ' body blocks are instead separated by the unused range 7 to 13.
                Case 27
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorDataRELTotal = CbxFontAlignHorizontal.SelectedIndex
                ' Start of the grand total block at 28. It keeps the same inner order as the
                ' totals block, so each grand total index is the matching total index plus 7. For
                ' example, 31 pairs with 24 and writes Data3GrandTotal.
                Case 28
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' Grand total names insert Grand before Total, so no grand total case writes
                    ' the same setting as a total case.
                    My.Settings.TableActiveFontAlignmentHorCategoryGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 29 is 28 + 1, the Data1 grand total, and 7 above Data1Total at 22.
                Case 29
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData1GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 30 is the Data2 grand total. With ChartStyleActiveIndex 4 and item 0 selected,
                ' it writes Table4FontAlignmentHorData2GrandTotal = 0 and
                ' TableActiveFontAlignmentHorData2GrandTotal = 0.
                Case 30
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData2GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                Case 31
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData3GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 32 is the Data4 grand total, which is 25 + 7.
                Case 32
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData4GrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' 33 is the ABS grand total. The ABS entry appears at 5, 19, 26 and 33, always the
                ' sixth position of its block.
                Case 33
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorDataABSGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' The last grand total entry; 34 is 28 + 6 and pairs with DataRELTotal at 27.
                Case 34
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' For 34 with slot 1 and nothing selected in CbxFontAlignHorizontal,
                    ' Table1FontAlignmentHorDataRELGrandTotal and
                    ' TableActiveFontAlignmentHorDataRELGrandTotal both become -1.
                    My.Settings.TableActiveFontAlignmentHorDataRELGrandTotal = CbxFontAlignHorizontal.SelectedIndex
                ' The cases are not listed in numeric order, but each value appears only once, so
                ' their order has no effect on which branch runs. This case is the category
                ' header, the first entry of the header block.
                Case 0
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' The body category at 14 writes names without Header. The category header and
                    ' the category body cell are therefore separate settings and can hold
                    ' different alignments.
                    My.Settings.TableActiveFontAlignmentHorHeaderCategory = CbxFontAlignHorizontal.SelectedIndex
                ' Start of the body block at 14: category at 14, data 1 to 4 at 15 to 18, ABS at
                ' 19, REL at 20.
                Case 14
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorCategory = CbxFontAlignHorizontal.SelectedIndex
                ' 15 is 14 + 1, body Data1. Its names carry no block word, so
                ' Table0FontAlignmentHorData1 is a separate setting from Data1Total and
                ' Data1GrandTotal.
                Case 15
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' TableActive names carry no slot number, so this case writes the same
                    ' TableActive setting whatever ChartStyleActiveIndex is. Only the per-slot
                    ' assignment above moves with the slot.
                    My.Settings.TableActiveFontAlignmentHorData1 = CbxFontAlignHorizontal.SelectedIndex
                ' For example, with CbxSettings at 16, ChartStyleActiveIndex 2 and alignment item
                ' 1 selected, this writes Table2FontAlignmentHorData2 = 1 and
                ' TableActiveFontAlignmentHorData2 = 1.
                Case 16
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData2 = CbxFontAlignHorizontal.SelectedIndex
                ' 17 is body Data3, the entry that 24 and 31 mirror in the two total blocks.
                Case 17
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData3 = CbxFontAlignHorizontal.SelectedIndex
                ' 18 is body Data4, the last data entry before ABS at 19.
                Case 18
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorData4 = CbxFontAlignHorizontal.SelectedIndex
                Case 19
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorDataABS = CbxFontAlignHorizontal.SelectedIndex
                ' 20 is body REL and closes the body block. 21, directly after it, starts the
                ' totals block.
                Case 20
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorDataREL = CbxFontAlignHorizontal.SelectedIndex
                ' In the header block, indices 1 to 4 map directly to Header1 to Header4, so case
                ' n writes HeaderN.
                Case 1
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorHeader1 = CbxFontAlignHorizontal.SelectedIndex
                ' With CbxSettings at 2 and slot 0, Table0FontAlignmentHorHeader2 and
                ' TableActiveFontAlignmentHorHeader2 both receive the same item position.
                Case 2
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorHeader2 = CbxFontAlignHorizontal.SelectedIndex
                Case 3
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorHeader3 = CbxFontAlignHorizontal.SelectedIndex
                Case 4
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' Case 4 of the outer Select is the Data4 header. It is unrelated to Case 4 of
                    ' the inner Select, which uses the same number but counts style slots.
                    My.Settings.TableActiveFontAlignmentHorHeader4 = CbxFontAlignHorizontal.SelectedIndex
                ' ABS and REL headers at 5 and 6 close the header block. The body block picks up
                ' the same order again at 14.
                Case 5
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentHorHeaderABS = CbxFontAlignHorizontal.SelectedIndex
                ' 6 is the REL header and the highest index of the header block. The values 7 to
                ' 13 that follow it match no outer case.
                Case 6
                    Select Case styleindex
                        Case 0
                            My.Settings.Table0FontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex
                    End Select
                    ' This is the last element case. The outer Select has no Case Else, so an
                    ' unmatched CbxSettings value returns without writing anything and without
                    ' logging anything.
                    My.Settings.TableActiveFontAlignmentHorHeaderREL = CbxFontAlignHorizontal.SelectedIndex

            End Select
        Catch e As Exception
            ' Any exception is logged and not rethrown, so the caller cannot tell that the save
            ' failed. If an assignment throws after the slot value was written, the slot keeps the
            ' new alignment while the TableActive value keeps the old one. Log is used only here
            ' in this method.
            Log.Error(e, "Error in FontHorAlignSETUP proc")
        End Try
    End Sub
End Class
