Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the vertical alignment picked in CbxFontAlignVertical for the table element picked in
    ''' CbxSettings. Each value goes to two places: the slot of the active preset and the matching
    ''' TableActive setting. For example, with preset 2 active, element index 24 and alignment index
    ''' 1, Table2FontAlignmentVerData3Total and TableActiveFontAlignmentVerData3Total both become 1.
    ''' </summary>
    Private Sub FontVerAlignSETUP()
        ' The Try covers every assignment. If one setting write throws, the assignments after it
        ' in the same branch are skipped. The preset slot may then already hold the new value
        ' while the TableActive setting does not.
        Try
            ' The preset index is read from ChartStyleActiveIndex, even though the slots written
            ' are the Table0 to Table4 settings. A value outside 0 to 4 matches no inner Case. In
            ' that case no preset slot changes, but the TableActive setting below is still
            ' written.
            Dim activePreset As Integer = My.Settings.ChartStyleActiveIndex
            ' Only element indexes 0 to 6 and 14 to 34 are handled. Indexes 7 to 13, -1 (nothing
            ' selected) and anything above 34 match no Case, so nothing is written. The handled
            ' indexes form four groups of seven in the same order: category, Data or Header 1 to
            ' 4, ABS, REL. Headers are 0 to 6, body cells 14 to 20, totals 21 to 27 and grand
            ' totals 28 to 34.
            Select Case CbxSettings.SelectedIndex

                ' Index 21 opens the totals group, which is the body group shifted by 7. Data
                ' column N total is at 21 + N, so index 24 writes the Data3Total settings.
                Case 21
                    ' This inner Select appears once for each element and must list the same five
                    ' presets in every copy. Adding a sixth preset means adding a Case to every
                    ' one of these blocks. Otherwise the new preset silently keeps its old value.
                    Select Case activePreset
                        ' Preset 0 is chosen only when activePreset equals exactly 0. The inner
                        ' Select runs at most one branch, so a call changes at most one of the
                        ' five preset slots for the chosen element and leaves the other four as
                        ' they were.
                        Case 0
                            ' The raw combo index is stored, not an Excel alignment constant.
                            ' Stored values keep their meaning only while the items in
                            ' CbxFontAlignVertical stay in the same order. Inserting or reordering
                            ' items shifts the meaning of every value already saved. SelectedIndex
                            ' is -1 when nothing is selected, and that number is stored as is.
                            My.Settings.Table0FontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex
                        ' Example: ChartStyleActiveIndex 1 with element index 21 and alignment
                        ' index 2 sets Table1FontAlignmentVerCategoryTotal to 2. The CategoryTotal
                        ' slots of Table0 and Table2 to Table4 keep their earlier values.
                        Case 1
                            My.Settings.Table1FontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex
                        ' The digit after Table in each setting name equals the activePreset value
                        ' that selects it, so here 2 picks Table2. Keeping that match is what lets
                        ' a preset index reach its own copy of the element's alignment.
                        Case 2
                            My.Settings.Table2FontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex
                        ' Preset 4 is the highest one handled. A ChartStyleActiveIndex of 5 or
                        ' more, or a negative one, matches none of these five Cases and raises no
                        ' error, so only the TableActive line runs for this element.
                        Case 4
                            My.Settings.Table4FontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' This is written whatever the preset index is. The current style therefore
                    ' always follows the last pick, even when no preset slot was updated.
                    My.Settings.TableActiveFontAlignmentVerCategoryTotal = CbxFontAlignVertical.SelectedIndex

                ' Data1Total is 22, which is 21 + 1. The next three blocks continue at 23, 24 and
                ' 25 for Data2 to Data4.
                Case 22
                    ' activePreset was read into a local once, before the outer Select. This
                    ' branch and every other branch therefore use that one value and never read
                    ' ChartStyleActiveIndex again.
                    Select Case activePreset
                        Case 0
                            ' SelectedIndex is read again at each assignment instead of being kept
                            ' in a local. The preset slot and the TableActive setting below each
                            ' take the property as it stands at their own line.
                            My.Settings.Table0FontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' Assigning a My.Settings property changes only its in-memory value. This
                    ' method never calls My.Settings.Save, so the new numbers reach the user
                    ' configuration only when Save runs.
                    My.Settings.TableActiveFontAlignmentVerData1Total = CbxFontAlignVertical.SelectedIndex

                Case 23
                    ' Element 23 is Data2Total, which is 21 + 2. With preset 3 and alignment index
                    ' 0, Table3FontAlignmentVerData2Total and
                    ' TableActiveFontAlignmentVerData2Total both become 0.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' After a pass that completes with activePreset 0 to 4, the active preset slot
                    ' and this TableActive setting hold the same number for this element.
                    My.Settings.TableActiveFontAlignmentVerData2Total = CbxFontAlignVertical.SelectedIndex

                Case 24
                    ' Only one outer Case runs per call. Picking element 24 therefore changes the
                    ' Data3 total settings alone and leaves Data3 in the header (3), body (17) and
                    ' grand total (31) groups untouched.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData3Total = CbxFontAlignVertical.SelectedIndex

                Case 25
                    ' The Case values are fixed positions in CbxSettings. Inserting an item into
                    ' CbxSettings at or before index 25 makes this block store the pick for a
                    ' different element than Data4Total.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' With ChartStyleActiveIndex 9, no Table0 to Table4 Data4Total slot changes,
                    ' and this line is the only write for element 25.
                    My.Settings.TableActiveFontAlignmentVerData4Total = CbxFontAlignVertical.SelectedIndex

                ' ABS comes right after the four data columns in every group. It sits at 5, 19, 26
                ' and 33.
                Case 26
                    ' Total settings put Data before ABS, as in DataABSTotal, while header
                    ' settings use HeaderABS. Because the naming differs between groups, a setting
                    ' name cannot be built just by joining a group word to a column word.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' Element 26 with preset 0 and alignment index 1 writes 1 to
                    ' Table0FontAlignmentVerDataABSTotal and to this setting.
                    My.Settings.TableActiveFontAlignmentVerDataABSTotal = CbxFontAlignVertical.SelectedIndex

                ' REL closes every group of seven. It sits at 6, 20, 27 and 34.
                Case 27
                    ' REL total is 21 + 6, which is 27, the last index of the totals group. The
                    ' next index, 28, starts the grand totals.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' For activePreset 0 to 4 this block writes exactly two settings, and for any
                    ' other preset it writes only this one. Every other element block follows the
                    ' same count.
                    My.Settings.TableActiveFontAlignmentVerDataRELTotal = CbxFontAlignVertical.SelectedIndex

                ' Index 28 opens the grand totals group, which is the totals group shifted by 7.
                ' Data column N grand total is at 28 + N, so index 31 writes Data3GrandTotal.
                Case 28
                    ' The category column keeps the name Category through the body, totals and
                    ' grand totals (Category, CategoryTotal, CategoryGrandTotal). Only the header
                    ' version is named HeaderCategory.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' With preset 4 and alignment index 2,
                    ' Table4FontAlignmentVerCategoryGrandTotal and this setting both become 2.
                    My.Settings.TableActiveFontAlignmentVerCategoryGrandTotal = CbxFontAlignVertical.SelectedIndex

                ' Data1GrandTotal is 29, which is 28 + 1. The blocks for Data2 to Data4 follow at
                ' 30, 31 and 32.
                Case 29
                    ' Grand total names repeat the total names with GrandTotal in place of Total.
                    ' Each grand total index is its total index plus 7, so element 29 mirrors
                    ' element 22.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData1GrandTotal = CbxFontAlignVertical.SelectedIndex

                Case 30
                    ' Data2GrandTotal is 28 + 2, which also equals the Data2Total index 23 plus 7.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData2GrandTotal = CbxFontAlignVertical.SelectedIndex

                Case 31
                    ' With preset 1 and alignment index 2, Table1FontAlignmentVerData3GrandTotal
                    ' and TableActiveFontAlignmentVerData3GrandTotal both become 2. The Data3Total
                    ' slot written by element 24 is not touched.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData3GrandTotal = CbxFontAlignVertical.SelectedIndex

                Case 32
                    ' Data4GrandTotal, at 28 + 4, is the last data column of the grand totals
                    ' group. The ABS and REL grand totals follow at 33 and 34.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData4GrandTotal = CbxFontAlignVertical.SelectedIndex

                Case 33
                    ' ABS grand total is 28 + 5, which matches ABS total 26 plus 7.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerDataABSGrandTotal = CbxFontAlignVertical.SelectedIndex

                Case 34
                    ' Index 34 is the highest element handled. Any item added to CbxSettings after
                    ' it selects no Case and throws nothing, so its pick is not stored and leaves
                    ' no log entry either.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' For element 34, preset 1 and alignment index 0,
                    ' Table1FontAlignmentVerDataRELGrandTotal and this setting both become 0.
                    My.Settings.TableActiveFontAlignmentVerDataRELGrandTotal = CbxFontAlignVertical.SelectedIndex

                ' The Case blocks are not in numeric order. Select Case matches by value, so the
                ' order does not change which branch runs. Index 0 is the category header, the
                ' first of the header group that runs 0 to 6.
                Case 0
                    ' Header settings carry Header in place of Data. The header group uses
                    ' HeaderCategory here, then Header1 to Header4, HeaderABS and HeaderREL for
                    ' indexes 1 to 6.
                    Select Case activePreset
                        ' This inner Case 0 tests activePreset, while the outer Case 0 just above
                        ' tests the element index. Both read as Case 0 but compare different
                        ' values.
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' Element 0 with preset 3 and alignment index 1 writes 1 to
                    ' Table3FontAlignmentVerHeaderCategory and to this setting.
                    My.Settings.TableActiveFontAlignmentVerHeaderCategory = CbxFontAlignVertical.SelectedIndex

                ' Index 14 opens the body group. Data column N is at 14 + N, so Data1 is 15 and
                ' Data4 is 18. ABS is at 19 and REL at 20.
                Case 14
                    ' Body settings carry neither Header nor Total. They are Category, Data1 to
                    ' Data4, DataABS and DataREL for indexes 14 to 20.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' Element 14 with preset 2 and alignment index 0 writes 0 to
                    ' Table2FontAlignmentVerCategory and to this setting.
                    My.Settings.TableActiveFontAlignmentVerCategory = CbxFontAlignVertical.SelectedIndex

                Case 15
                    ' The Data1 column appears four times in CbxSettings: header 1, body 15, total
                    ' 22 and grand total 29. Each has its own settings, so setting one leaves the
                    ' other three as they were.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData1 = CbxFontAlignVertical.SelectedIndex

                Case 16
                    ' The Data2 body cell is 14 + 2. Its header is at 2, which is 14 less, and its
                    ' total is at 23, which is 7 more.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData2 = CbxFontAlignVertical.SelectedIndex

                Case 17
                    ' The Data3 body cell is 14 + 3. Setting names for body cells end in the
                    ' column name with no group word, as in Table0FontAlignmentVerData3.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData3 = CbxFontAlignVertical.SelectedIndex

                Case 18
                    ' The Data4 body cell is 14 + 4, the last data column of the body group,
                    ' before ABS at 19.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerData4 = CbxFontAlignVertical.SelectedIndex

                Case 19
                    ' Body ABS is 14 + 5. Its name uses DataABS like the totals group, but without
                    ' a Total suffix.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerDataABS = CbxFontAlignVertical.SelectedIndex

                Case 20
                    ' Body REL is 14 + 6, the last index of the body group. The next index, 21,
                    ' opens the totals.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerDataREL = CbxFontAlignVertical.SelectedIndex

                ' Header column N is at index N, so Header1 to Header4 use 1 to 4, with no offset.
                Case 1
                    ' Element 1 with preset 0 and alignment index 2 writes 2 to
                    ' Table0FontAlignmentVerHeader1 and to TableActiveFontAlignmentVerHeader1.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerHeader1 = CbxFontAlignVertical.SelectedIndex

                Case 2
                    ' Header2 is element 2. Its body cell is 16, its total 23 and its grand total
                    ' 30, which are 14, 21 and 28 higher.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerHeader2 = CbxFontAlignVertical.SelectedIndex

                Case 3
                    ' With preset 4 and alignment index 1, Table4FontAlignmentVerHeader3 and
                    ' TableActiveFontAlignmentVerHeader3 both become 1.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerHeader3 = CbxFontAlignVertical.SelectedIndex

                Case 4
                    ' Header4 is element 4, the last numbered header column. HeaderABS and
                    ' HeaderREL follow at 5 and 6.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerHeader4 = CbxFontAlignVertical.SelectedIndex

                Case 5
                    ' HeaderABS is element 5. Across the four groups the ABS settings go from
                    ' HeaderABS to DataABS, DataABSTotal and DataABSGrandTotal.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex
                    End Select
                    My.Settings.TableActiveFontAlignmentVerHeaderABS = CbxFontAlignVertical.SelectedIndex

                ' Index 6 is the last handled header index. Indexes 7 to 13 are not handled here.
                Case 6
                    ' HeaderREL is element 6. With preset 2 and alignment index 0,
                    ' Table2FontAlignmentVerHeaderREL and TableActiveFontAlignmentVerHeaderREL
                    ' both become 0.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
                        Case 1
                            My.Settings.Table1FontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
                        Case 2
                            My.Settings.Table2FontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
                        Case 3
                            My.Settings.Table3FontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
                        Case 4
                            My.Settings.Table4FontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
                    End Select
                    ' This is the last statement of the Try. Once it runs, the outer Select ends
                    ' and control leaves the method without reaching the Catch.
                    My.Settings.TableActiveFontAlignmentVerHeaderREL = CbxFontAlignVertical.SelectedIndex
            End Select
        Catch ex As Exception
            ' The exception is logged and not rethrown. The caller and the form continue as if the
            ' save had worked. Settings assigned before the failure keep their new values.
            Log.Error(ex, "Error in FontVerAlignSETUP proc")
        End Try
    End Sub

End Class
