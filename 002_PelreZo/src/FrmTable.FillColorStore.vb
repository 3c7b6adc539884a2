Imports System.Windows.Controls.Primitives
Imports QlmLicenseLib
Imports System.Data.SQLite
Imports PelreZo.DataRepositories
Imports PelreZo.DataServices


Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores BtnFillColor.BackColor as the fill colour of the table part chosen in CbxSettings. It
    ''' writes the colour to the active slot's TableN setting and to the matching TableActive
    ''' setting. The button colour must already be set before the call, because nothing else on the
    ''' dialog is read. The method only assigns My.Settings properties and calls no Save, so the
    ''' values persist only if My.Settings is saved elsewhere.
    ''' </summary>
    Private Sub FillColorSETUP()
        ' The slot read on the next lines sits inside this block too. An exception while reading
        ' ChartStyleActiveIndex or CbxSettings.SelectedIndex is therefore logged before any
        ' setting has been assigned.
        Try
            ' The slot is read only once, so every branch writes to the slot that was active on
            ' entry. Only 0–4 have a per-slot setting. Any other value skips the slot copy in
            ' every branch but still updates the TableActive copy.
            Dim activePreset As Integer = My.Settings.ChartStyleActiveIndex
            ' The index encodes row kind and column as 7 × kind + column. Row kinds are 0 header,
            ' 1 header gap, 2 body, 3 total and 4 grand total. Columns are 0 category, 1–4 data
            ' 1–4, 5 ABS and 6 REL. For example, 24 = 7 × 3 + 3 is the total row of data 3, which
            ' writes the Data3Total settings. An index outside 0–34, including -1 when nothing is
            ' selected, matches no case, and nothing is written.
            Select Case CbxSettings.SelectedIndex
                ' The cases are not in numeric order (21–34, then 0, 14–20, then 1–13). Each value
                ' appears only once, so the order does not change which branch runs. Keep the
                ' values unique when adding cases, because Select Case takes the first match.
                Case 21
                    ' With no Case Else, an out-of-range slot writes nothing here and falls
                    ' through to the TableActive line below.
                    Select Case activePreset
                        ' With activePreset 0 and SelectedIndex 21, this branch writes
                        ' Table0FillColorCategoryTotal, and the line after the inner block writes
                        ' TableActiveFillColorCategoryTotal. The Table1 to Table4 copies of that
                        ' cell keep their earlier values.
                        Case 0
                            ' Color is a structure, so the setting receives the button's colour as
                            ' it is at this moment. Changing BtnFillColor.BackColor later does not
                            ' alter the stored setting until this method runs again.
                            My.Settings.Table0FillColorCategoryTotal = BtnFillColor.BackColor
                        Case 1
                            ' The slot branches exclude one another, and only one outer case runs.
                            ' One call therefore changes at most one TableN setting and one
                            ' TableActive setting.
                            My.Settings.Table1FillColorCategoryTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorCategoryTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorCategoryTotal = BtnFillColor.BackColor
                        Case 4
                            ' Slot 4 is the highest slot handled. A sixth slot would need a new
                            ' Case in every one of the 35 inner Select blocks, one per index from
                            ' 0 to 34, plus its own set of TableN settings.
                            My.Settings.Table4FillColorCategoryTotal = BtnFillColor.BackColor
                    End Select
                    ' The TableActive copy is written after the slot copy and regardless of it.
                    ' When no exception occurs, both hold the same colour. A new table part needs
                    ' this write as well as all five TableN settings.
                    My.Settings.TableActiveFillColorCategoryTotal = BtnFillColor.BackColor
                ' 22 = 7 × 3 + 1, which is the total row in the data 1 column, so the Data1Total
                ' settings are written.
                Case 22
                    ' Total-row settings add "Total" to the column word: CategoryTotal, Data1Total
                    ' to Data4Total, DataABSTotal and DataRELTotal. A new total-row column has to
                    ' follow the same pattern in all six property names.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData1Total = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData1Total = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData1Total = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData1Total = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData1Total = BtnFillColor.BackColor
                    End Select
                    ' Each outer case ends with one TableActive assignment. Its name matches the
                    ' slot settings, with TableActive in place of the slot number; for example,
                    ' Table3FillColorData1Total pairs with TableActiveFillColorData1Total.
                    My.Settings.TableActiveFillColorData1Total = BtnFillColor.BackColor
                ' 23 = 7 × 3 + 2, which is the total row in the data 2 column, so the Data2Total
                ' settings are written.
                Case 23
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData2Total = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData2Total = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData2Total = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData2Total = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData2Total = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData2Total = BtnFillColor.BackColor
                ' This is the third data column of the total row. Its five slot copies and its
                ' TableActive copy all end in Data3Total.
                Case 24
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData3Total = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData3Total = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData3Total = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData3Total = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData3Total = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData3Total = BtnFillColor.BackColor
                ' 25 = 7 × 3 + 4, which is the total row in the data 4 column, the last plain data
                ' column before ABS and REL.
                Case 25
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData4Total = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData4Total = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData4Total = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData4Total = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData4Total = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData4Total = BtnFillColor.BackColor
                ' 26 = 7 × 3 + 5, which is the ABS column of the total row. In body and total rows
                ' the ABS and REL names carry the word Data (DataABSTotal). In header and header
                ' gap rows they do not (HeaderABS, HeaderGapABS).
                Case 26
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataABSTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataABSTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataABSTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataABSTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataABSTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataABSTotal = BtnFillColor.BackColor
                ' 27 = 7 × 3 + 6, the REL column, closes the total row. Index 28 then returns to
                ' column 0 in the next row kind.
                Case 27
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataRELTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataRELTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataRELTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataRELTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataRELTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataRELTotal = BtnFillColor.BackColor
                ' Indexes 28–34 cover the grand total row, following the total row at 21–27 with
                ' the same column order.
                Case 28
                    ' 28 = 7 × 4 + 0, which is the category column of the grand total row. Grand
                    ' total names end in GrandTotal where total names end in Total, so a text
                    ' search for "Total" finds both families.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorCategoryGrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorCategoryGrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorCategoryGrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorCategoryGrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorCategoryGrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorCategoryGrandTotal = BtnFillColor.BackColor
                ' 29 = 7 × 4 + 1, which is the grand total row in the data 1 column, so the
                ' Data1GrandTotal settings are written.
                Case 29
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData1GrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData1GrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData1GrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData1GrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData1GrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData1GrandTotal = BtnFillColor.BackColor
                ' 30 = 7 × 4 + 2, which is the grand total row in the data 2 column.
                Case 30
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData2GrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData2GrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData2GrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData2GrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData2GrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData2GrandTotal = BtnFillColor.BackColor
                ' 31 = 7 × 4 + 3, which is the grand total row in the data 3 column.
                Case 31
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData3GrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData3GrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData3GrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData3GrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData3GrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData3GrandTotal = BtnFillColor.BackColor
                ' 32 = 7 × 4 + 4, which is the grand total row in the data 4 column.
                Case 32
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData4GrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData4GrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData4GrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData4GrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData4GrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData4GrandTotal = BtnFillColor.BackColor
                ' 33 = 7 × 4 + 5, which is the ABS column of the grand total row, written as
                ' DataABSGrandTotal.
                Case 33
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataABSGrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataABSGrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataABSGrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataABSGrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataABSGrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataABSGrandTotal = BtnFillColor.BackColor
                ' 34 = 7 × 4 + 6 is the last cell in the encoding, the REL column of the grand
                ' total row. A further row kind would start at 35 = 7 × 5, and its seven indexes
                ' would need seven new outer cases.
                Case 34
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataRELGrandTotal = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataRELGrandTotal = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataRELGrandTotal = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataRELGrandTotal = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataRELGrandTotal = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataRELGrandTotal = BtnFillColor.BackColor
                ' Index 0 is the category column of the header row and opens the header block 0–6.
                ' Indexes 1–6 appear further down.
                Case 0
                    ' 0 = 7 × 0 + 0, which is the category column of the header row. Among header
                    ' cells, only this one uses the word Category. The data columns use bare
                    ' digits, as in Header1.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderCategory = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderCategory = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderCategory = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderCategory = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderCategory = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderCategory = BtnFillColor.BackColor
                ' Indexes 14–20 cover the body row: category, data 1–4, ABS, then REL.
                Case 14
                    ' 14 = 7 × 2 + 0, which is the category column of the body row. Body settings
                    ' carry no row word, so FillColorCategory is the body fill. It is a separate
                    ' setting from HeaderCategory, HeaderGapCategory, CategoryTotal and
                    ' CategoryGrandTotal.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorCategory = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorCategory = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorCategory = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorCategory = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorCategory = BtnFillColor.BackColor
                    End Select
                    ' Body-row writes follow the same two-step order as every other case: the slot
                    ' copy first, then the TableActive copy.
                    My.Settings.TableActiveFillColorCategory = BtnFillColor.BackColor
                ' 15 = 7 × 2 + 1, which is the body row in the data 1 column, so the settings
                ' written are FillColorData1 with no row suffix.
                Case 15
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData1 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData1 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData1 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData1 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData1 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData1 = BtnFillColor.BackColor
                ' 16 = 7 × 2 + 2, which is the body row in the data 2 column.
                Case 16
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData2 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData2 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData2 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData2 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData2 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData2 = BtnFillColor.BackColor
                ' 17 = 7 × 2 + 3, which is the body row in the data 3 column.
                Case 17
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData3 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData3 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData3 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData3 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData3 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData3 = BtnFillColor.BackColor
                ' 18 = 7 × 2 + 4, which is the body row in the data 4 column.
                Case 18
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorData4 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorData4 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorData4 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorData4 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorData4 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorData4 = BtnFillColor.BackColor
                ' 19 = 7 × 2 + 5, which is the ABS column of the body row, written as DataABS.
                Case 19
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataABS = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataABS = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataABS = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataABS = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataABS = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataABS = BtnFillColor.BackColor
                ' 20 = 7 × 2 + 6, which is the REL column of the body row and the last body cell.
                ' Index 21 begins the total row.
                Case 20
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorDataREL = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorDataREL = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorDataREL = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorDataREL = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorDataREL = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorDataREL = BtnFillColor.BackColor

                ' Indexes 1–6 cover the header row: data 1–4, then ABS, then REL.
                Case 1
                    ' 1 = 7 × 0 + 1, which is the header row in the data 1 column. Header data
                    ' settings use the digit directly (Header1), not Data1 as in the body and
                    ' total rows.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeader1 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeader1 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeader1 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeader1 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeader1 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeader1 = BtnFillColor.BackColor
                ' 2 = 7 × 0 + 2, which is the header row in the data 2 column, so the Header2
                ' settings are written.
                Case 2
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeader2 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeader2 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeader2 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeader2 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeader2 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeader2 = BtnFillColor.BackColor
                ' 3 = 7 × 0 + 3, which is the header row in the data 3 column.
                Case 3
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeader3 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeader3 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeader3 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeader3 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeader3 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeader3 = BtnFillColor.BackColor
                ' 4 = 7 × 0 + 4, which is the header row in the data 4 column.
                Case 4
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeader4 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeader4 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeader4 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeader4 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeader4 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeader4 = BtnFillColor.BackColor
                ' 5 = 7 × 0 + 5, which is the ABS column of the header row, written as HeaderABS
                ' without the word Data.
                Case 5
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderABS = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderABS = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderABS = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderABS = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderABS = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderABS = BtnFillColor.BackColor
                ' 6 = 7 × 0 + 6, the REL column, is the last header cell. Index 7 starts the
                ' header gap row.
                Case 6
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderREL = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderREL = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderREL = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderREL = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderREL = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderREL = BtnFillColor.BackColor
                ' Indexes 7–13 cover the header gap row, with the same column order as the header
                ' row.
                Case 7
                    ' 7 = 7 × 1 + 0, which is the category column of the header gap row, so the
                    ' HeaderGapCategory settings are written.
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGapCategory = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGapCategory = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGapCategory = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGapCategory = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGapCategory = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGapCategory = BtnFillColor.BackColor
                ' 8 = 7 × 1 + 1, which is the header gap row in the data 1 column. Like the header
                ' row, the name uses the bare digit: HeaderGap1.
                Case 8
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGap1 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGap1 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGap1 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGap1 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGap1 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGap1 = BtnFillColor.BackColor
                ' 9 = 7 × 1 + 2, which is the header gap row in the data 2 column.
                Case 9
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGap2 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGap2 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGap2 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGap2 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGap2 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGap2 = BtnFillColor.BackColor
                ' 10 = 7 × 1 + 3, which is the header gap row in the data 3 column.
                Case 10
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGap3 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGap3 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGap3 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGap3 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGap3 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGap3 = BtnFillColor.BackColor
                ' 11 = 7 × 1 + 4, which is the header gap row in the data 4 column.
                Case 11
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGap4 = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGap4 = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGap4 = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGap4 = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGap4 = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGap4 = BtnFillColor.BackColor
                ' 12 = 7 × 1 + 5, which is the ABS column of the header gap row, written as
                ' HeaderGapABS.
                Case 12
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGapABS = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGapABS = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGapABS = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGapABS = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGapABS = BtnFillColor.BackColor
                    End Select
                    My.Settings.TableActiveFillColorHeaderGapABS = BtnFillColor.BackColor
                ' 13 = 7 × 1 + 6, which is the REL column of the header gap row. Index 14 then
                ' starts the body row.
                Case 13
                    Select Case activePreset
                        Case 0
                            My.Settings.Table0FillColorHeaderGapREL = BtnFillColor.BackColor
                        Case 1
                            My.Settings.Table1FillColorHeaderGapREL = BtnFillColor.BackColor
                        Case 2
                            My.Settings.Table2FillColorHeaderGapREL = BtnFillColor.BackColor
                        Case 3
                            My.Settings.Table3FillColorHeaderGapREL = BtnFillColor.BackColor
                        Case 4
                            My.Settings.Table4FillColorHeaderGapREL = BtnFillColor.BackColor
                    End Select
                    ' After this last TableActive write, control leaves both Select blocks and the
                    ' Try with no further step. The method returns nothing, so callers cannot tell
                    ' which settings, if any, were assigned.
                    My.Settings.TableActiveFillColorHeaderGapREL = BtnFillColor.BackColor
            End Select
        Catch ex As Exception
            ' Every exception is logged and swallowed, so the caller gets no signal. If a failure
            ' comes after the slot write, the slot copy holds the new colour while the TableActive
            ' copy keeps the old one.
            Log.Error(ex, "Error in FillColorSETUP proc")
        End Try
    End Sub


End Class
