Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows, in CbxFontAlignHorizontal, the horizontal alignment saved for the table element
    ''' picked in CbxSettings, taken from the active one of five style slots. It only reads settings
    ''' and never writes them back.
    ''' </summary>
    Private Sub FontHorAlignRETURN()

        ' An exception anywhere in the lookup leaves the alignment box showing whatever it showed
        ' before the call. The user gets no indication that the displayed value may belong to a
        ' different element.
        Try

            ' The slot index comes from ChartStyleActiveIndex. Only 0 to 4 match a branch below;
            ' any other value leaves the alignment box unchanged for every element.
            Dim intActiveTable As Integer = My.Settings.ChartStyleActiveIndex

            ' CbxSettings positions are fixed here: 0 to 6 are header rows, 14 to 20 body rows, 21
            ' to 27 totals and 28 to 34 grand totals. Any other value leaves the alignment box as
            ' it was, including -1 (nothing selected) and 7 to 13. Inserting, removing or moving
            ' an item in CbxSettings shifts every element onto the wrong setting.
            Select Case CbxSettings.SelectedIndex
                ' The total for a body row sits 7 positions after that row. For example, Data2 at
                ' 16 plus 7 gives Total Data2 at 23.
                Case 21 ' Total
                    ' The slot is compared against the value read once into intActiveTable, so all
                    ' five branches test the same snapshot of ChartStyleActiveIndex. Each branch
                    ' reads a setting whose name carries the slot number, Table0 to Table4. Adding
                    ' a sixth slot means adding a Case 5 to this block and to each of the other 27
                    ' blocks; any block left without it keeps showing the old alignment for slot
                    ' 5.
                    Select Case intActiveTable
                        Case 0
                            ' Assigning SelectedIndex raises SelectedIndexChanged on
                            ' CbxFontAlignHorizontal when the value differs from the current one,
                            ' so any handler on that box runs while this loads. The stored value
                            ' must be -1 or a valid item index. Anything else throws
                            ' ArgumentOutOfRangeException, which the Catch below logs.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorCategoryTotal
                        ' The Case value and the digit after Table in the setting name must agree.
                        ' A mismatch compiles and runs without error but shows the alignment of
                        ' another slot, so check the digit when copying a branch.
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorCategoryTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorCategoryTotal
                        Case 3
                            ' Values are read from My.Settings in memory, so a value assigned to
                            ' this setting elsewhere in the session appears here even before the
                            ' settings are saved.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorCategoryTotal
                        Case 4
                            ' Slot 4 is the highest slot handled, and its settings are read only
                            ' when ChartStyleActiveIndex is exactly 4.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorCategoryTotal
                    End Select

                ' Total Data1 at 22 is Data1 at 15 plus 7, and its grand total sits another 7
                ' further on, at 29.
                Case 22 'Total Data1
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData1Total
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData1Total
                        Case 2
                            ' Each assignment in this method sets only SelectedIndex, so the
                            ' alignment shown depends on the item order of CbxFontAlignHorizontal.
                            ' If that box's items are reordered, the same stored number shows a
                            ' different alignment.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData1Total
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData1Total
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData1Total
                    End Select

                ' Total Data2 at 23 pairs with Data2 at 16 and Grand Total Data2 at 30. The three
                ' settings differ only in the Total or GrandTotal suffix after Data2.
                Case 23 'Total Data2
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData2Total
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData2Total
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData2Total
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData2Total
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData2Total
                    End Select

                ' 24 is Data3 at 17 plus 7. Within one element, the body, total and grand total
                ' rows are always 7 apart, so any one of the three indexes gives the other two.
                Case 24 'Total Data3
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData3Total
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData3Total
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData3Total
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData3Total
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData3Total
                    End Select

                ' Data4 at 18 plus 7 gives 25, and 25 plus 7 gives Grand Total Data4 at 32.
                Case 25 'Total Data4
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData4Total
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData4Total
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData4Total
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData4Total
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData4Total
                    End Select

                ' The ABS total at 26 comes from DataABS at 19 plus 7. The settings for this
                ' column use the upper-case ABS spelling in each slot and end in DataABSTotal.
                Case 26 'Total DataABS
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataABSTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataABSTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataABSTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataABSTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataABSTotal
                    End Select

                ' The REL total at 27 closes the totals group. The next index, 28, starts the
                ' grand totals with the category grand total.
                Case 27 'Total DataREL
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataRELTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataRELTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataRELTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataRELTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataRELTotal
                    End Select

                ' The grand total for an element sits 7 positions after its total. For example,
                ' Total Data2 at 23 plus 7 gives Grand Total Data2 at 30.
                Case 28 'Grand Total
                    ' Grand Total at 28 is Category at 14 plus 14, or Total at 21 plus 7. Its
                    ' settings end in CategoryGrandTotal, while the body row uses plain Category
                    ' and the header row uses HeaderCategory.
                    Select Case intActiveTable
                        Case 0
                            ' If the stored value is -1, the box clears its selection rather than
                            ' keeping the previous item.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorCategoryGrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorCategoryGrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorCategoryGrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorCategoryGrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorCategoryGrandTotal
                    End Select

                ' 29 is Data1 at 15 plus 14. Header1 at 1 plus 28 gives the same index, because
                ' each header row sits 14 below its body row.
                Case 29 'Grand Total Data1
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData1GrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData1GrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData1GrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData1GrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData1GrandTotal
                    End Select

                ' The settings read here end in Data2GrandTotal. Using a Data2Total name by
                ' mistake would show the totals-row alignment instead, with no error.
                Case 30 'Grand Total Data2
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData2GrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData2GrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData2GrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData2GrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData2GrandTotal
                    End Select

                ' Grand Total Data3 at 31 is Data3 at 17 plus 14, or Header3 at 3 plus 28.
                Case 31 'Grand Total Data3
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData3GrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData3GrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData3GrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData3GrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData3GrandTotal
                    End Select

                ' 32 is Data4 at 18 plus 14, and also Header4 at 4 plus 28.
                Case 32 'Grand Total Data4
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData4GrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData4GrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData4GrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData4GrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData4GrandTotal
                    End Select

                ' The inline label spells Abs in mixed case, but the settings read end in
                ' DataABSGrandTotal in each slot. This matches the DataABS and DataABSTotal names
                ' read at 19 and 26.
                Case 33 'Grand Total DataAbs
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataABSGrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataABSGrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataABSGrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataABSGrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataABSGrandTotal
                    End Select

                ' 34 is the highest index the outer Select handles: REL at 20 plus 14. An item
                ' added to CbxSettings at 35 reaches no branch and leaves the alignment box
                ' unchanged.
                Case 34 'Grand Total DataREL
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataRELGrandTotal
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataRELGrandTotal
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataRELGrandTotal
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataRELGrandTotal
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataRELGrandTotal
                    End Select

                ' Case order does not matter here: every label is a distinct constant, so exactly
                ' one branch at most runs for a given index.
                Case 0 'Header Category
                    ' Header Category at 0 is Category at 14 minus 14. The header group runs from
                    ' 0 to 6, 7 to 13 have no branch, and the body group starts at 14. So each
                    ' header row and its body row differ by exactly 14.
                    Select Case intActiveTable
                        Case 0
                            ' With slot 0 and CbxSettings at 0, this is the only alignment setting
                            ' read during the call. Whatever the pair of indexes, one call reads
                            ' at most one alignment setting besides ChartStyleActiveIndex.
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeaderCategory
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeaderCategory
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeaderCategory
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeaderCategory
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeaderCategory
                    End Select

                ' Category row. Data1 to Data4, ABS and REL follow at 15 to 20, each in the same
                ' order as in the total and grand total groups.
                Case 14
                    ' Category at 14 sits 7 before its total at 21 and 14 before its grand total
                    ' at 28, the same spacing every body row follows.
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorCategory
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorCategory
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorCategory
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorCategory
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorCategory
                    End Select

                ' Data1 at 15 is Header1 at 1 plus 14. Its settings end in plain Data1, with no
                ' Total or GrandTotal suffix.
                Case 15
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData1
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData1
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData1
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData1
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData1
                    End Select

                ' 16 plus 7 is 23 and 16 plus 14 is 30. Those two rows read settings that add the
                ' Total and GrandTotal suffixes to this same Data2 name.
                Case 16
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData2
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData2
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData2
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData2
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData2
                    End Select

                ' Data3 at 17 pairs with Header3 at 3, its total at 24 and its grand total at 31.
                Case 17
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData3
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData3
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData3
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData3
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData3
                    End Select

                ' Data4 at 18 is the last numbered data column. ABS and REL follow at 19 and 20,
                ' not further numbered columns.
                Case 18
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorData4
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorData4
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorData4
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorData4
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorData4
                    End Select

                ' The ABS row at 19 reads settings ending in DataABS. Its header row at 5 reads
                ' names ending in HeaderABS, without the Data part.
                Case 19
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataABS
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataABS
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataABS
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataABS
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataABS
                    End Select

                ' The REL row at 20 is the last body row. The next index, 21, starts the totals
                ' group with the category total, not a REL row.
                Case 20
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorDataREL
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorDataREL
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorDataREL
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorDataREL
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorDataREL
                    End Select

                ' Header rows 1 to 6 use the same sequence as the body rows: Data1 to Data4
                ' columns, then ABS, then REL.
                Case 1
                    ' Header1 at 1 reads settings named Header1, not HeaderData1, while its body
                    ' row at 15 reads Data1. When renaming a column, search the settings under
                    ' both names.
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeader1
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeader1
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeader1
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeader1
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeader1
                    End Select

                ' Header2 at 2 plus 14 gives Data2 at 16, whose settings drop the Header prefix
                ' for Data.
                Case 2
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeader2
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeader2
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeader2
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeader2
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeader2
                    End Select

                ' Header3 at 3 plus 14 gives Data3 at 17. That body row then leads to 24 for its
                ' total and 31 for its grand total.
                Case 3
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeader3
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeader3
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeader3
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeader3
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeader3
                    End Select

                ' Header4 at 4 is the last numbered header. The next two header positions hold ABS
                ' and REL instead of Header5 and Header6.
                Case 4
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeader4
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeader4
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeader4
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeader4
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeader4
                    End Select

                ' Header ABS at 5 plus 14 gives DataABS at 19, then 26 for its total and 33 for
                ' its grand total.
                Case 5
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeaderABS
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeaderABS
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeaderABS
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeaderABS
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeaderABS
                    End Select

                ' Header REL at 6 is the highest header index handled. Indexes 7 through 13 reach
                ' no branch until the body group begins at 14.
                Case 6
                    Select Case intActiveTable
                        Case 0
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table0FontAlignmentHorHeaderREL
                        Case 1
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table1FontAlignmentHorHeaderREL
                        Case 2
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table2FontAlignmentHorHeaderREL
                        Case 3
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table3FontAlignmentHorHeaderREL
                        Case 4
                            CbxFontAlignHorizontal.SelectedIndex = My.Settings.Table4FontAlignmentHorHeaderREL
                    End Select

            End Select

        Catch ex As Exception
            ' The error is only logged and not rethrown, so callers always continue as if the box
            ' had been updated.
            Log.Error(ex, "Error in FontHorAlignRETURN proc")
        End Try

    End Sub


End Class
