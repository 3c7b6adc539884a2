' Restores the number-format drop-down from saved settings for whichever table element is picked
' in the settings drop-down, using the table style slot currently marked active.
' NumberFormatRETURN reads the element index from CbxSettings and the slot from
' My.Settings.ChartStyleActiveIndex. It then copies one stored integer into
' CbxNumberFormat.SelectedIndex. The isProgrammaticNumberFormat flag is raised for exactly the
' span of that assignment, and the Finally block always lowers it again. Any exception is logged,
' not rethrown, so a bad stored value leaves the drop-down unchanged instead of breaking the
' caller.
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Vbe.Interop
Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is chosen by two keys: the element index (15–20, 22–27, 29–34) and the style slot
    ''' (0–4). For example, CbxSettings index 30 with slot 2 loads
    ''' Table2NumberFormatData2GrandTotalINT. Each element family follows the same Data1, Data2,
    ''' Data3, Data4, ABS, REL order, so adding a slot or an element means extending every inner
    ''' Select consistently.
    ''' </summary>
    Private Sub NumberFormatRETURN()
        Try
            ' The flag is set before any assignment to SelectedIndex. In Windows Forms, changing
            ' SelectedIndex raises SelectedIndexChanged synchronously, so any handler that checks
            ' this flag sees True while the restore runs.
            isProgrammaticNumberFormat = True
            ' The slot is read once into a local, so every branch below uses the same value. A
            ' slot outside 0–4 matches no inner Case, and the drop-down keeps its current
            ' selection.
            Dim activeChartStyleIndex As Integer = My.Settings.ChartStyleActiveIndex
            ' Element indices not listed here fall through without a match and change nothing.
            ' These include 21, 28 and anything below 15 or above 34. An unselected combo (-1)
            ' also changes nothing.
            Select Case CbxSettings.SelectedIndex
                ' Indices 22–27 are the total-column family, in the order Data1, Data2, Data3,
                ' Data4, ABS, REL. The Case order in this Select has no effect because every value
                ' is distinct.
                Case 22 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData1TotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData1TotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData1TotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData1TotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData1TotalINT
                    End Select
                ' Same slot-to-setting mapping as index 22, but for the second data series of the
                ' total column.
                Case 23 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData2TotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData2TotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData2TotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData2TotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData2TotalINT
                    End Select
                Case 24 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData3TotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData3TotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData3TotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData3TotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData3TotalINT
                    End Select
                Case 25 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData4TotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData4TotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData4TotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData4TotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData4TotalINT
                    End Select

                ' The ABS entry of the total-column family is the fifth in the sequence, one index
                ' after Data4 (25).
                Case 26 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataABSTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataABSTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataABSTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataABSTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataABSTotalINT
                    End Select
                ' The REL entry closes the total-column family. Index 28 has no branch, so
                ' selecting it leaves the number format untouched.
                Case 27 'Housekeeping TOTAL COLUMN
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataRELTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataRELTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataRELTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataRELTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataRELTotalINT
                    End Select

                    '' 28 = ghost group
                Case 29 'Housekeeping GRAND TOTAL ROW
                    ' Indices 29–34 are the grand-total-row family, starting at 29 with Data1.
                    ' They mirror 22–27 exactly, offset by seven, so index 29 pairs with 22 and 34
                    ' with 27.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData1GrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData1GrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData1GrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData1GrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData1GrandTotalINT
                    End Select
                Case 30 'Housekeeping GRAND TOTAL ROW
                    ' Grand-total-row counterpart of index 23.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData2GrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData2GrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData2GrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData2GrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData2GrandTotalINT
                    End Select
                Case 31 'Housekeeping GRAND TOTAL ROW
                    ' Grand-total-row counterpart of index 24, i.e. the third data series.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData3GrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData3GrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData3GrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData3GrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData3GrandTotalINT
                    End Select
                Case 32 'Housekeeping GRAND TOTAL ROW
                    ' Grand-total-row counterpart of index 25, i.e. the fourth data series.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData4GrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData4GrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData4GrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData4GrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData4GrandTotalINT
                    End Select
                Case 33 'Housekeeping GRAND TOTAL ROW
                    ' Grand-total-row ABS entry, offset seven from the total-column ABS at 26.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataABSGrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataABSGrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataABSGrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataABSGrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataABSGrandTotalINT
                    End Select
                Case 34 'Housekeeping GRAND TOTAL ROW
                    ' Last grand-total-row entry. The listing then returns to the lower per-data
                    ' indices 15–20.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataRELGrandTotalINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataRELGrandTotalINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataRELGrandTotalINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataRELGrandTotalINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataRELGrandTotalINT
                    End Select

                ' Indices 15–20 are the plain data entries, in the same Data1…REL order as the
                ' total families. Index 15 pairs with 22 and 29, so the three families run seven
                ' apart: 15, 22, 29 for Data1, up to 20, 27, 34 for REL.
                Case 15
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData1INT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData1INT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData1INT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData1INT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData1INT
                    End Select
                Case 16
                    ' Second plain data entry, matching 23 and 30 in the total families.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData2INT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData2INT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData2INT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData2INT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData2INT
                    End Select
                Case 17
                    ' Third plain data entry, matching 24 and 31.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData3INT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData3INT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData3INT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData3INT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData3INT
                    End Select
                Case 18
                    ' Fourth plain data entry, matching 25 and 32.
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatData4INT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatData4INT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatData4INT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatData4INT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatData4INT
                    End Select
                ' Plain ABS entry, matching 26 and 33. For example, index 19 with slot 4 loads
                ' Table4NumberFormatDataABSINT.
                Case 19
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataABSINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataABSINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataABSINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataABSINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataABSINT
                    End Select
                ' Plain REL entry, matching 27 and 34. Index 21, between this family and the
                ' total-column family, has no branch.
                Case 20
                    Select Case activeChartStyleIndex
                        Case 0 : CbxNumberFormat.SelectedIndex = My.Settings.Table0NumberFormatDataRELINT
                        Case 1 : CbxNumberFormat.SelectedIndex = My.Settings.Table1NumberFormatDataRELINT
                        Case 2 : CbxNumberFormat.SelectedIndex = My.Settings.Table2NumberFormatDataRELINT
                        Case 3 : CbxNumberFormat.SelectedIndex = My.Settings.Table3NumberFormatDataRELINT
                        Case 4 : CbxNumberFormat.SelectedIndex = My.Settings.Table4NumberFormatDataRELINT
                    End Select
            End Select
        Catch ex As Exception
            ' Reached if a stored integer is outside the combo's item range: an index of -2 or
            ' less, or one at or beyond the item count, makes the assignment throw
            ' ArgumentOutOfRangeException. It is also reached if reading a setting throws. The
            ' selection then stays as it was, and the method returns normally after the Finally
            ' runs.
            Log.Error(ex, "Error in NumberFormatRETURN proc")
        Finally
            ' Runs on success, failure and on no matching Case alike, so the flag never stays True
            ' after this method returns. Later user changes to CbxNumberFormat are therefore not
            ' mistaken for a programmatic restore.
            isProgrammaticNumberFormat = False
        End Try
    End Sub

End Class
