' Loads a saved border line-style choice into a combo box from application settings. Three keys
' pick the value: the table element selected in CbxSettings (one of 35 groups, indices 0 to 34),
' the preset named by My.Settings.ChartStyleActiveIndex (one of five parallel settings per group,
' Table0 through Table4), and a position Pos within that element's stored list. Each lookup writes
' straight into the caller's ComboBox, so the stored value must be a valid item index for that
' box. Any failure is logged and swallowed, and no exception reaches the caller.
Partial Public Class FrmTable
    Inherits Form


    ''' <summary>
    ''' Gives no return value; its result is the change to Cbx.SelectedIndex. Worked example: with
    ''' CbxSettings on index 16, the active preset 2 and Pos 3, Cbx receives
    ''' Table2BorderLineStyleData2(3). Every element and preset uses the same Pos, so each stored
    ''' list must hold at least Pos + 1 entries. When the assigned index differs from the current
    ''' one, WinForms raises SelectedIndexChanged on Cbx. Any handler attached to Cbx therefore runs
    ''' inside this call, and it runs inside the Try below.
    ''' </summary>
    Private Sub BorderStyleRETURN(ByVal Cbx As ComboBox, Pos As Integer)

        ' Two things can throw in this block. An out-of-range Pos fails at the settings read, and
        ' a stored index that Cbx cannot accept fails at the assignment. Both are caught at the
        ' end of the method. If the read fails, no assignment happens and Cbx keeps whatever it
        ' showed before.
        Try

            ' The preset is read once into a local, so the outer branch and the inner choice all
            ' work from one value for the whole call. Valid presets are 0 to 4. Any other value
            ' matches no inner Case anywhere, and the method then ends quietly without touching
            ' Cbx or logging anything.
            Dim activePreset As Integer = My.Settings.ChartStyleActiveIndex

            ' The outer Select keys on the element list's position, not its text, so reordering
            ' the items in CbxSettings would silently point each entry at another element's
            ' settings. There is no Case Else. An index of -1 (nothing selected) or anything above
            ' 34 does nothing and raises no error. The cases appear out of numeric order, but
            ' every value is distinct, so the order of the blocks does not change which one runs.
            Select Case Me.CbxSettings.SelectedIndex
                ' Indices 21 to 27 are the per-group total rows. They mirror the body rows 14 to
                ' 20 with an offset of 7, so Data1 at 15 pairs with Data1Total at 22. A new
                ' element needs its own outer Case with a full five-way inner Select, or selecting
                ' it will leave Cbx unchanged.
                Case 21 'CategoryTotal
                    Select Case activePreset
                        ' The stored value is used directly as the combo box index. A value of -1
                        ' clears the selection. A value below -1, or one at or above
                        ' Cbx.Items.Count, makes WinForms throw ArgumentOutOfRangeException, which
                        ' ends up in the log. The saved values must therefore match the item order
                        ' Cbx was filled with.
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleCategoryTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleCategoryTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleCategoryTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleCategoryTotal(Pos)
                        ' Preset 4 is the last one handled. Supporting a sixth preset means adding
                        ' a Case 5 to each of the 35 inner Selects. Any block without one silently
                        ' leaves Cbx as it was for that element.
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleCategoryTotal(Pos)
                    End Select

                ' This block has the same five-way preset shape as every other block. Only the
                ' element part of the settings name changes, so an edit to one block usually needs
                ' the same edit in all of them.
                Case 22 'Data1Total
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData1Total(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData1Total(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData1Total(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData1Total(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData1Total(Pos)
                    End Select

                Case 23 'Data2Total
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData2Total(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData2Total(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData2Total(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData2Total(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData2Total(Pos)
                    End Select

                Case 24 'Data3Total
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData3Total(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData3Total(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData3Total(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData3Total(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData3Total(Pos)
                    End Select

                ' Data4Total at 25 is followed by the ABS and REL totals at 26 and 27, giving
                ' seven total columns in the same order as the seven body columns starting at 14.
                Case 25 'Data4Total
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData4Total(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData4Total(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData4Total(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData4Total(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData4Total(Pos)
                    End Select

                Case 26 'DataABSTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataABSTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataABSTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataABSTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataABSTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataABSTotal(Pos)
                    End Select

                Case 27 'DataRELTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataRELTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataRELTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataRELTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataRELTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataRELTotal(Pos)
                    End Select

                ' Indices 28 to 34 are the grand total rows. They sit one-for-one against the
                ' totals 21 to 27 with another offset of 7. For example, Data1Total at 22 pairs
                ' with Data1GrandTotal at 29, and DataRELTotal at 27 pairs with DataRELGrandTotal
                ' at 34.
                Case 28 'CategoryGrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleCategoryGrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleCategoryGrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleCategoryGrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleCategoryGrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleCategoryGrandTotal(Pos)
                    End Select

                Case 29 'Data1GrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData1GrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData1GrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData1GrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData1GrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData1GrandTotal(Pos)
                    End Select

                Case 30 'Data2GrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData2GrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData2GrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData2GrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData2GrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData2GrandTotal(Pos)
                    End Select

                Case 31 'Data3GrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData3GrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData3GrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData3GrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData3GrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData3GrandTotal(Pos)
                    End Select

                Case 32 'Data4GrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData4GrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData4GrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData4GrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData4GrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData4GrandTotal(Pos)
                    End Select

                ' With index 33, preset 1 and Pos 0, Cbx receives the first stored entry of
                ' Table1BorderLineStyleDataABSGrandTotal.
                Case 33 'DataABSGrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataABSGrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataABSGrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataABSGrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataABSGrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataABSGrandTotal(Pos)
                    End Select

                ' DataRELGrandTotal at 34 is the highest index handled. Anything past it reaches
                ' no branch at all.
                Case 34 'DataRELGrandTotal
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataRELGrandTotal(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataRELGrandTotal(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataRELGrandTotal(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataRELGrandTotal(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataRELGrandTotal(Pos)
                    End Select

                ' Index 0 starts the header range 0 to 6. It follows the same column order as the
                ' body range 14 to 20, with an offset of 14, so HeaderCategory at 0 pairs with
                ' Category at 14.
                Case 0 'HeaderCategory
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderCategory(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderCategory(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderCategory(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderCategory(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderCategory(Pos)
                    End Select

                ' Indices 14 to 20 are the body rows: the category column, four numbered data
                ' columns, then ABS and REL. These same seven columns repeat in every other range.
                Case 14 'Category
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleCategory(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleCategory(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleCategory(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleCategory(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleCategory(Pos)
                    End Select

                ' Data1 at 15 is offset 14 from Header1 at 1, 7 from HeaderGap1 at 8, and -7 from
                ' Data1Total at 22. Each settings name swaps only that element part.
                Case 15 'Data1
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData1(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData1(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData1(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData1(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData1(Pos)
                    End Select

                Case 16 'Data2
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData2(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData2(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData2(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData2(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData2(Pos)
                    End Select

                Case 17 'Data3
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData3(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData3(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData3(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData3(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData3(Pos)
                    End Select

                Case 18 'Data4
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleData4(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleData4(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleData4(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleData4(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleData4(Pos)
                    End Select

                Case 19 'DataABS
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataABS(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataABS(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataABS(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataABS(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataABS(Pos)
                    End Select

                ' DataREL at 20 ends the body range. The next index, 21, begins the totals handled
                ' in the first block above.
                Case 20 'DataREL
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleDataREL(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleDataREL(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleDataREL(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleDataREL(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleDataREL(Pos)
                    End Select

                ' Indices 1 to 6 are the header cells above the data columns. They run Header1 to
                ' Header4, then ABS and REL, matching body indices 15 to 20 minus 14.
                Case 1 'Header1
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeader1(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeader1(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeader1(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeader1(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeader1(Pos)
                    End Select

                Case 2 'Header2
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeader2(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeader2(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeader2(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeader2(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeader2(Pos)
                    End Select

                Case 3 'Header3
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeader3(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeader3(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeader3(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeader3(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeader3(Pos)
                    End Select

                Case 4 'Header4
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeader4(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeader4(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeader4(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeader4(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeader4(Pos)
                    End Select

                ' HeaderABS at 5 pairs with HeaderGapABS at 12 (offset 7) and DataABS at 19
                ' (offset 14). Settings for these three are stored under separate names and are
                ' read independently.
                Case 5 'HeaderABS
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderABS(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderABS(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderABS(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderABS(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderABS(Pos)
                    End Select

                Case 6 'HeaderREL
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderREL(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderREL(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderREL(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderREL(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderREL(Pos)
                    End Select

                ' Indices 7 to 13 are the header gap elements. They mirror the headers 0 to 6 with
                ' an offset of 7, so HeaderGapCategory at 7 pairs with HeaderCategory at 0.
                Case 7 'HeaderGapCategory
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGapCategory(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGapCategory(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGapCategory(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGapCategory(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGapCategory(Pos)
                    End Select

                Case 8 'HeaderGap1
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGap1(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGap1(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGap1(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGap1(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGap1(Pos)
                    End Select

                Case 9 'HeaderGap2
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGap2(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGap2(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGap2(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGap2(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGap2(Pos)
                    End Select

                Case 10 'HeaderGap3
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGap3(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGap3(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGap3(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGap3(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGap3(Pos)
                    End Select

                ' With index 11, preset 4 and Pos 2, the lookup reads
                ' Table4BorderLineStyleHeaderGap4(2). If that list holds only two entries, the
                ' read throws and the catch below handles it.
                Case 11 'HeaderGap4
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGap4(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGap4(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGap4(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGap4(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGap4(Pos)
                    End Select

                Case 12 'HeaderGapABS
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGapABS(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGapABS(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGapABS(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGapABS(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGapABS(Pos)
                    End Select

                ' HeaderGapREL at 13 is the last header gap. Index 14 moves on to the body rows
                ' handled by the Category block.
                Case 13 'HeaderGapREL
                    Select Case activePreset
                        Case 0 : Cbx.SelectedIndex = My.Settings.Table0BorderLineStyleHeaderGapREL(Pos)
                        Case 1 : Cbx.SelectedIndex = My.Settings.Table1BorderLineStyleHeaderGapREL(Pos)
                        Case 2 : Cbx.SelectedIndex = My.Settings.Table2BorderLineStyleHeaderGapREL(Pos)
                        Case 3 : Cbx.SelectedIndex = My.Settings.Table3BorderLineStyleHeaderGapREL(Pos)
                        Case 4 : Cbx.SelectedIndex = My.Settings.Table4BorderLineStyleHeaderGapREL(Pos)
                    End Select

            End Select

        Catch ex As Exception
            ' The exception goes to the log with a fixed message and is not rethrown. The caller
            ' therefore cannot tell a failed load from a successful one. Cbx shows its previous
            ' selection, unless a SelectedIndexChanged handler threw after the index had already
            ' changed.
            Log.Error(ex, "Error in BorderStyleRETURN proc")
        End Try
    End Sub


End Class
