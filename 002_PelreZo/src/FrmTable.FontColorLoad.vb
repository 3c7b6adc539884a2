Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

#Region " Fields "
#End Region

#Region " Procs "

    ''' <summary>
    ''' Shows the stored font color for the chosen table element and the active style slot by
    ''' setting the button's BackColor. It only reads My.Settings and never writes a setting back.
    ''' Any exception is logged and not rethrown, so on failure the button keeps whatever color it
    ''' had before. Adding a style slot means adding a new Case to each of the 28 inner selects,
    ''' plus a matching set of TableN settings. Adding an element means adding an outer Case with
    ''' five settings.
    ''' </summary>
    Private Sub FontColorRETURN()
        ' The slot is read once into a local before the outer select, so whichever branch runs
        ' compares against that single value. Because the read sits inside the Try, a failure here
        ' skips the selection entirely and goes straight to the log call below.
        Try
            'Keep track of the active style index value
            'This is used to determine which property setting to populate below
            Dim iSettingIndex As Integer = My.Settings.ChartStyleActiveIndex
            ' The order of items in the combo must match these constants. Each index reads a
            ' different setting, so moving or inserting an item makes the button show another
            ' element's color. Handled items come in blocks of seven: 0 to 6 read the Header
            ' settings, 14 to 20 the plain ones, 21 to 27 the Total ones and 28 to 34 the
            ' GrandTotal ones. Within a block the offsets run Category, 1, 2, 3, 4, ABS, REL. For
            ' example, 29 is 28 + 1 and reads Data1GrandTotal. Indices 7 to 13, -1 when nothing is
            ' selected, and anything above 34 match no case, so the button is left unchanged.
            Select Case Me.CbxSettings.SelectedIndex
                ' Offset 0 of the Total block is the category column. The data columns follow at
                ' 22 to 25, then ABS at 26 and REL at 27.
                Case 21
                    ' Each inner select picks the TableN setting whose N equals the slot. For
                    ' example, slot 3 under index 22 reads Table3FontColorData1Total. Only slots 0
                    ' to 4 have a case, so any other slot value leaves the button as it was.
                    Select Case iSettingIndex
                        ' Slot 0 of index 21 reads Table0FontColorCategoryTotal. At most one
                        ' assignment runs per call, because the outer select enters at most one
                        ' branch and the inner select then enters at most one case.
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorCategoryTotal
                        ' Slot 1 of index 21 reads Table1FontColorCategoryTotal. In every setting
                        ' name in this procedure, the slot number is the digit right after
                        ' "Table".
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorCategoryTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorCategoryTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorCategoryTotal
                        Case 4
                            ' Slot 4 is the highest slot with a case in this select. With index 21
                            ' and slot 4 the button gets Table4FontColorCategoryTotal, while slot
                            ' 5 would fall through with no assignment.
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorCategoryTotal
                    End Select
                ' Index 22 is 21 + 1, the first data column of the Total block, so it reads the
                ' Data1Total settings. For example, slot 0 gives Table0FontColorData1Total.
                Case 22
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData1Total
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData1Total
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData1Total
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData1Total
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData1Total
                    End Select
                ' 23 is 21 + 2 and reads Data2Total. With slot 2 selected the button shows
                ' Table2FontColorData2Total, and with slot 1 it shows Table1FontColorData2Total.
                Case 23
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData2Total
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData2Total
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData2Total
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData2Total
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData2Total
                    End Select
                ' 24 is 21 + 3, so slot 4 here reads Table4FontColorData3Total. The data number in
                ' each name equals the offset within the block, so offset 3 reads Data3.
                Case 24
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData3Total
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData3Total
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData3Total
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData3Total
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData3Total
                    End Select
                ' 25 is 21 + 4, the last data column of the Total block, and reads Data4Total.
                ' Slot 3 gives Table3FontColorData4Total.
                Case 25
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData4Total
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData4Total
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData4Total
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData4Total
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData4Total
                    End Select
                ' 26 is 21 + 5 and reads the DataABSTotal settings. In the Total and GrandTotal
                ' blocks the ABS and REL names put "Data" before the suffix, unlike the Header
                ' block, which uses HeaderABS and HeaderREL.
                Case 26
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataABSTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataABSTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataABSTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataABSTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataABSTotal
                    End Select
                ' 27 is 21 + 6, the last offset of the Total block and so the last index before
                ' the GrandTotal block. Slot 2 gives Table2FontColorDataRELTotal.
                Case 27
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataRELTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataRELTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataRELTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataRELTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataRELTotal
                    End Select
                ' The GrandTotal block starts at 28, directly after the Total block ends at 27,
                ' with no gap between them.
                Case 28
                    ' Index 28 reads the CategoryGrandTotal settings, and slot 1 gives
                    ' Table1FontColorCategoryGrandTotal. The name puts "Category" before
                    ' "GrandTotal", the same order as CategoryTotal in the Total block.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorCategoryGrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorCategoryGrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorCategoryGrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorCategoryGrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorCategoryGrandTotal
                    End Select
                ' 29 reads Data1GrandTotal, and slot 4 gives Table4FontColorData1GrandTotal. A
                ' slot of 5 or a negative slot leaves the button as it was.
                Case 29
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData1GrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData1GrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData1GrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData1GrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData1GrandTotal
                    End Select
                ' 30 is 28 + 2, the second data column of the GrandTotal block.
                Case 30
                    ' With slot 0 this reads Table0FontColorData2GrandTotal, and with slot 3 it
                    ' reads Table3FontColorData2GrandTotal.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData2GrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData2GrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData2GrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData2GrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData2GrandTotal
                    End Select
                ' 31 is 28 + 3 and reads Data3GrandTotal. For slot 2 the button takes
                ' Table2FontColorData3GrandTotal.
                Case 31
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData3GrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData3GrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData3GrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData3GrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData3GrandTotal
                    End Select
                ' 32 is 28 + 4, the last data column of the GrandTotal block. For slot 1 the
                ' button takes Table1FontColorData4GrandTotal.
                Case 32
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData4GrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData4GrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData4GrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData4GrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData4GrandTotal
                    End Select
                ' Offset 5 of the GrandTotal block, so ABS comes before REL here just as in the
                ' other blocks.
                Case 33
                    ' With slot 4 this reads Table4FontColorDataABSGrandTotal. The setting names
                    ' in this select differ from those under 26 only by having "GrandTotal" in
                    ' place of "Total".
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataABSGrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataABSGrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataABSGrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataABSGrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataABSGrandTotal
                    End Select
                ' 34 is 28 + 6, the highest index with a case, so in a combo of more than 35 items
                ' the extra entries leave the button unchanged. Slot 0 here reads
                ' Table0FontColorDataRELGrandTotal.
                Case 34
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataRELGrandTotal
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataRELGrandTotal
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataRELGrandTotal
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataRELGrandTotal
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataRELGrandTotal
                    End Select
                ' Case 0 is listed after the GrandTotal cases, but Select Case matches by value
                ' and every constant appears only once. Where a case sits in this list has no
                ' effect on which setting is read.
                Case 0
                    ' Index 0 is the first combo item and the category column of the Header block.
                    ' Its settings are named HeaderCategory, with "Header" before "Category", the
                    ' reverse of the CategoryTotal and CategoryGrandTotal order. Slot 3 gives
                    ' Table3FontColorHeaderCategory.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeaderCategory
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeaderCategory
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeaderCategory
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeaderCategory
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeaderCategory
                    End Select
                ' The plain block starts at 14, one full block above the Header block at 0.
                ' Indices 7 to 13 fall between the two blocks and have no case.
                Case 14
                    ' Index 14 reads the plain Category settings, whose names carry no block
                    ' suffix, and slot 2 gives Table2FontColorCategory. A text search for
                    ' "FontColorCategory" also matches the CategoryTotal and CategoryGrandTotal
                    ' names, so take care when renaming.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorCategory
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorCategory
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorCategory
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorCategory
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorCategory
                    End Select
                ' 15 to 18 are 14 + 1 to 14 + 4, the four data columns of the plain block.
                Case 15
                    ' 15 reads Data1 with no suffix, and slot 0 gives Table0FontColorData1. This
                    ' is a separate setting from Table0FontColorData1Total under 22 and
                    ' Table0FontColorData1GrandTotal under 29, and each of the three is read on
                    ' its own.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData1
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData1
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData1
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData1
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData1
                    End Select
                Case 16
                    ' 16 is 14 + 2, and slot 4 gives Table4FontColorData2. The same data column
                    ' appears at 23 in the Total block and at 30 in the GrandTotal block, seven
                    ' apart each time.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData2
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData2
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData2
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData2
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData2
                    End Select
                Case 17
                    ' 17 is 14 + 3 and reads Data3. Slot 1 gives Table1FontColorData3.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData3
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData3
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData3
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData3
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData3
                    End Select
                Case 18
                    ' 18 is 14 + 4, the last plain data column, and reads Data4. Slot 3 gives
                    ' Table3FontColorData4.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorData4
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorData4
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorData4
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorData4
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorData4
                    End Select
                ' Offset 5 of the plain block. 19 reads DataABS and 20 reads DataREL.
                Case 19
                    ' With slot 0 this reads Table0FontColorDataABS. Its Total and GrandTotal
                    ' counterparts sit seven and fourteen indices higher, at 26 and 33.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataABS
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataABS
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataABS
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataABS
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataABS
                    End Select
                Case 20
                    ' 20 is 14 + 6, the end of the plain block, and reads DataREL. Slot 2 gives
                    ' Table2FontColorDataREL, and the Total block begins at the very next index,
                    ' 21.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorDataREL
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorDataREL
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorDataREL
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorDataREL
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorDataREL
                    End Select
                ' In the Header block, offsets 1 to 4 read Header1 to Header4 rather than Data1 to
                ' Data4. The other blocks use the Data names.
                Case 1
                    ' Index 1 reads Header1, and slot 1 gives Table1FontColorHeader1. Adding 14 to
                    ' a Header index gives the plain index for the same column, so 1 here pairs
                    ' with Data1 at 15.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeader1
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeader1
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeader1
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeader1
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeader1
                    End Select
                Case 2
                    ' Index 2 reads Header2, and slot 4 gives Table4FontColorHeader2. Its plain
                    ' counterpart at the same offset is 16.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeader2
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeader2
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeader2
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeader2
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeader2
                    End Select
                Case 3
                    ' Index 3 reads Header3, and slot 0 gives Table0FontColorHeader3. The plain
                    ' column at the same offset is 17.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeader3
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeader3
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeader3
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeader3
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeader3
                    End Select
                Case 4
                    ' Index 4 is the last Header data column and reads Header4. Slot 2 gives
                    ' Table2FontColorHeader4.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeader4
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeader4
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeader4
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeader4
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeader4
                    End Select
                ' Offsets 5 and 6 of the Header block, HeaderABS at 5 and HeaderREL at 6. These
                ' are the last handled indices before the gap at 7 to 13.
                Case 5
                    ' With slot 3, index 5 reads Table3FontColorHeaderABS. The same offset in the
                    ' plain block is 19.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeaderABS
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeaderABS
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeaderABS
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeaderABS
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeaderABS
                    End Select
                Case 6
                    ' Index 6 reads HeaderREL, and slot 1 gives Table1FontColorHeaderREL. The REL
                    ' entries at the same offset in the other blocks are 20, 27 and 34.
                    Select Case iSettingIndex
                        Case 0
                            Me.BtnFontColor.BackColor = My.Settings.Table0FontColorHeaderREL
                        Case 1
                            Me.BtnFontColor.BackColor = My.Settings.Table1FontColorHeaderREL
                        Case 2
                            Me.BtnFontColor.BackColor = My.Settings.Table2FontColorHeaderREL
                        Case 3
                            Me.BtnFontColor.BackColor = My.Settings.Table3FontColorHeaderREL
                        Case 4
                            Me.BtnFontColor.BackColor = My.Settings.Table4FontColorHeaderREL
                    End Select
            End Select
        Catch ex As Exception
            ' Trap error
            Log.Error(ex, "Error in FontColorRETURN proc")
        End Try
    End Sub

#End Region
End Class
