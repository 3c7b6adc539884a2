Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the colour held in BtnFontColor.BackColor for the table element picked in CbxSettings.
    ''' It writes the value twice: once into the preset slot of the current layout, and once into
    ''' the matching TableActive setting. The caller must set BackColor before calling. Nothing here
    ''' calls My.Settings.Save, so the new values stay in memory until something saves them.
    ''' </summary>
    Private Sub FontColorSETUP()
        ' The layout read, the SelectedIndex read and every settings write below sit inside this
        ' Try. An exception from any of them ends the method at that point and jumps to the Catch,
        ' so writes planned after the failing line do not happen.
        Try
            ' The preset index comes from ChartStyleActiveIndex. Only the values 0 to 4 have
            ' preset slots below; any other value skips the preset write but still updates the
            ' TableActive setting.
            Dim iCurrentLayout As Integer = My.Settings.ChartStyleActiveIndex

            ' Index map: 0 to 6 are headers, 14 to 20 are data cells, 21 to 27 are totals and 28
            ' to 34 are grand totals. Each block runs in the same order: Category, Data1, Data2,
            ' Data3, Data4, ABS, REL. An index that matches no case, including -1 when nothing is
            ' selected, 7 to 13 and anything above 34, saves nothing. Select Case matches by
            ' value, so the order of the cases does not matter.
            Select Case CbxSettings.SelectedIndex
                ' The totals block sits 7 above the data-cell block. For example, Category is 14
                ' and CategoryTotal is 21; Data1 is 15 and Data1Total is 22.
                Case 21
                    ' The layout picks which of the five preset copies gets the colour. With
                    ' layout 3 and index 22, Table3FontColorData1Total is written and Tables 0, 1,
                    ' 2 and 4 keep their values.
                    Select Case iCurrentLayout
                        ' Only one of these five branches can run in a call, so one colour change
                        ' touches one preset slot out of five. The other four layouts keep
                        ' whatever CategoryTotal colour they held before.
                        Case 0
                            ' Each of these settings is assigned the Color held by the button.
                            ' With index 21 and layout 0, this line and the TableActive line after
                            ' the inner Select are the only two settings written in the whole
                            ' call.
                            My.Settings.Table0FontColorCategoryTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorCategoryTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorCategoryTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorCategoryTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorCategoryTotal = BtnFontColor.BackColor
                    End Select
                    ' This sits outside the inner Select on purpose, so the active colour is
                    ' updated even when the layout index has no preset slot. The preset and the
                    ' active setting receive the same value, so their order does not matter.
                    My.Settings.TableActiveFontColorCategoryTotal = BtnFontColor.BackColor
                ' Index 22 is Data1 in the totals block: 15 for Data1 plus the offset of 7. The
                ' Data1 total colour is stored apart from the plain Data1 colour at 15 and the
                ' Data1 grand total at 29, so picking one of them leaves the other two unchanged.
                Case 22
                    ' iCurrentLayout was read once at the top of the method. Every inner Select in
                    ' this method branches on that single value rather than reading
                    ' ChartStyleActiveIndex again.
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData1Total = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData1Total = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData1Total = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData1Total = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData1Total = BtnFontColor.BackColor
                    End Select
                    ' After this line, for layouts 0 to 4, TableActiveFontColorData1Total holds
                    ' the same colour as the current layout's Data1Total slot. Code that reads the
                    ' active value therefore sees what the preset now holds.
                    My.Settings.TableActiveFontColorData1Total = BtnFontColor.BackColor
                ' Index 23 is Data2 in the totals block, from 16 plus 7. Its grand total
                ' counterpart is 30.
                Case 23
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData2Total = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData2Total = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData2Total = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData2Total = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData2Total = BtnFontColor.BackColor
                    End Select
                    ' With layout 1 and index 23, Table1FontColorData2Total and this active
                    ' setting end up with the same colour, and the Data2Total slots for layouts 0,
                    ' 2, 3 and 4 are untouched.
                    My.Settings.TableActiveFontColorData2Total = BtnFontColor.BackColor
                ' Index 24 is the Data3 total, from 17 plus 7. The Data3 grand total follows 7
                ' later at 31.
                Case 24
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData3Total = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData3Total = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData3Total = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData3Total = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData3Total = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData3Total = BtnFontColor.BackColor
                ' Index 25 is the Data4 total. It pairs with the plain Data4 cell at 18 and the
                ' Data4 grand total at 32.
                Case 25
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData4Total = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData4Total = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData4Total = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData4Total = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData4Total = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData4Total = BtnFontColor.BackColor
                ' Index 26 is the ABS total. One ABS column spans four indexes: its header at 5,
                ' its data cell at 19, this total at 26 and its grand total at 33, spaced 14, 7
                ' and 7 apart.
                Case 26
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataABSTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataABSTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataABSTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataABSTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataABSTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorDataABSTotal = BtnFontColor.BackColor
                ' Index 27, the REL total, is the last entry of the totals block. The next index,
                ' 28, opens the grand totals.
                Case 27
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataRELTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataRELTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataRELTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataRELTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataRELTotal = BtnFontColor.BackColor
                    End Select
                    ' This is the final write for index 27. The Select then ends and control goes
                    ' straight to End Try without running any other case.
                    My.Settings.TableActiveFontColorDataRELTotal = BtnFontColor.BackColor
                ' The grand totals block sits 14 above the data-cell block and 7 above the totals
                ' block. For example, Category is 14, CategoryTotal is 21 and CategoryGrandTotal
                ' is 28.
                Case 28
                    ' With layout 2 and index 28, Table2FontColorCategoryGrandTotal and
                    ' TableActiveFontColorCategoryGrandTotal are the only settings changed.
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorCategoryGrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorCategoryGrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorCategoryGrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorCategoryGrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorCategoryGrandTotal = BtnFontColor.BackColor
                    End Select
                    ' The grand total Category colour is held separately from the Category total
                    ' at 21. Changing it here leaves the total row's Category text colour as it
                    ' was.
                    My.Settings.TableActiveFontColorCategoryGrandTotal = BtnFontColor.BackColor
                ' Index 29 is the Data1 grand total: 15 plus 14, or the Data1 total at 22 plus 7.
                Case 29
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData1GrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData1GrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData1GrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData1GrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData1GrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData1GrandTotal = BtnFontColor.BackColor
                ' Index 30 is the Data2 grand total, from 16 plus 14.
                Case 30
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData2GrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData2GrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData2GrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData2GrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData2GrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData2GrandTotal = BtnFontColor.BackColor
                ' Index 31 is the Data3 grand total, from 17 plus 14, one block above the Data3
                ' total at 24.
                Case 31
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData3GrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData3GrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData3GrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData3GrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData3GrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData3GrandTotal = BtnFontColor.BackColor
                ' Index 32 is the Data4 grand total, from 18 plus 14.
                Case 32
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData4GrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData4GrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData4GrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData4GrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData4GrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData4GrandTotal = BtnFontColor.BackColor
                ' Index 33 is the ABS grand total, from 19 plus 14. It is the last of the four ABS
                ' indexes listed at the ABS total case.
                Case 33
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataABSGrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataABSGrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataABSGrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataABSGrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataABSGrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorDataABSGrandTotal = BtnFontColor.BackColor
                ' Index 34 is the largest index that has a case. Anything higher, for example 35,
                ' matches no case, and the method returns without writing any setting.
                Case 34
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataRELGrandTotal = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataRELGrandTotal = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataRELGrandTotal = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataRELGrandTotal = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataRELGrandTotal = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorDataRELGrandTotal = BtnFontColor.BackColor

                ' Headers use indexes 0 to 6, in the same order as the data cells at 14 to 20. For
                ' example, header index 1 is Header1 and data index 15 is Data1.
                Case 0
                    ' Header indexes start at 0, so the header Category here is the first entry of
                    ' the list. A header colour picked with layout 4 goes to
                    ' Table4FontColorHeaderCategory.
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeaderCategory = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeaderCategory = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeaderCategory = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeaderCategory = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeaderCategory = BtnFontColor.BackColor
                    End Select
                    ' The header Category colour is stored apart from the data-cell Category at
                    ' 14. Header text and body text can therefore hold different colours in the
                    ' same layout.
                    My.Settings.TableActiveFontColorHeaderCategory = BtnFontColor.BackColor

                ' Data-cell colours for the body rows start here at 14. The total and grand total
                ' indexes are derived from these by adding 7 and 14.
                Case 14
                    ' With layout 4 and index 14, Table4FontColorCategory and
                    ' TableActiveFontColorCategory are written. The Category total at 21 and grand
                    ' total at 28 are not touched.
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorCategory = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorCategory = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorCategory = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorCategory = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorCategory = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorCategory = BtnFontColor.BackColor

                ' Index 15 is Data1. Its header is at 1, its total at 22 and its grand total at
                ' 29.
                Case 15
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData1 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData1 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData1 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData1 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData1 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData1 = BtnFontColor.BackColor

                ' Index 16 is Data2. Its header is at 2, its total at 23 and its grand total at
                ' 30.
                Case 16
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData2 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData2 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData2 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData2 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData2 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData2 = BtnFontColor.BackColor

                ' Index 17 is Data3. Its header is at 3, its total at 24 and its grand total at
                ' 31.
                Case 17
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData3 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData3 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData3 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData3 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData3 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData3 = BtnFontColor.BackColor

                ' Index 18 is Data4. Its header is at 4, its total at 25 and its grand total at
                ' 32.
                Case 18
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorData4 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorData4 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorData4 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorData4 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorData4 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorData4 = BtnFontColor.BackColor

                ' Index 19 is the ABS data cell. Its header is at 5, its total at 26 and its grand
                ' total at 33.
                Case 19
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataABS = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataABS = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataABS = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataABS = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataABS = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorDataABS = BtnFontColor.BackColor

                ' Index 20, the REL data cell, is the last data-cell index. Its header is at 6,
                ' its total at 27 and its grand total at 34.
                Case 20
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorDataREL = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorDataREL = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorDataREL = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorDataREL = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorDataREL = BtnFontColor.BackColor
                    End Select
                    ' For a layout index outside 0 to 4, this active REL write is the only change
                    ' the call makes. The five preset REL slots then still hold their earlier
                    ' colours.
                    My.Settings.TableActiveFontColorDataREL = BtnFontColor.BackColor

                ' Header indexes 1 to 6 map one to one onto data indexes 15 to 20, offset by 14.
                Case 1
                    ' Here the outer index and the inner layout value are independent. With index
                    ' 1 and layout 1, Table1FontColorHeader1 is written; with index 1 and layout
                    ' 3, Table3FontColorHeader1 is written instead.
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeader1 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeader1 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeader1 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeader1 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeader1 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorHeader1 = BtnFontColor.BackColor

                ' Index 2 is the Data2 header. Its body cell, at 16, keeps its own colour when
                ' this header colour changes.
                Case 2
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeader2 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeader2 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeader2 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeader2 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeader2 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorHeader2 = BtnFontColor.BackColor

                ' Index 3 is the Data3 header, the counterpart of the data cell at 17.
                Case 3
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeader3 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeader3 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeader3 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeader3 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeader3 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorHeader3 = BtnFontColor.BackColor

                ' Index 4 is the Data4 header. With layout 0 it writes Table0FontColorHeader4 and
                ' the active Header4 setting.
                Case 4
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeader4 = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeader4 = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeader4 = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeader4 = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeader4 = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorHeader4 = BtnFontColor.BackColor

                ' Index 5 is the ABS header, the first index of the ABS column chain 5, 19, 26 and
                ' 33.
                Case 5
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeaderABS = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeaderABS = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeaderABS = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeaderABS = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeaderABS = BtnFontColor.BackColor
                    End Select
                    My.Settings.TableActiveFontColorHeaderABS = BtnFontColor.BackColor

                ' Index 6, the REL header, is the last header index. Indexes 7 to 13 follow it
                ' without cases, so the next index that saves anything is 14.
                Case 6
                    Select Case iCurrentLayout
                        Case 0
                            My.Settings.Table0FontColorHeaderREL = BtnFontColor.BackColor
                        Case 1
                            My.Settings.Table1FontColorHeaderREL = BtnFontColor.BackColor
                        Case 2
                            My.Settings.Table2FontColorHeaderREL = BtnFontColor.BackColor
                        Case 3
                            My.Settings.Table3FontColorHeaderREL = BtnFontColor.BackColor
                        Case 4
                            My.Settings.Table4FontColorHeaderREL = BtnFontColor.BackColor
                    End Select
                    ' This is the last write the Select can make. Once it has run, the method
                    ' leaves the Try normally and the Catch is skipped.
                    My.Settings.TableActiveFontColorHeaderREL = BtnFontColor.BackColor
            End Select

        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller is not told that the save
            ' failed. Any writes made before the failing line stay in place.
            Log.Error(ex, "Error in FontColorSETUP proc")
        End Try
    End Sub

End Class
