' Saves the position chosen in the number-format combo box into application settings. The target
' slot is picked by two indices: the settings entry selected in CbxSettings (15–20 for body
' values, 22–27 for totals, 29–34 for grand totals) and the active table (0–4), read from
' My.Settings.ChartStyleActiveIndex. Each write goes both to a table-specific slot and to a
' matching TableActive slot, so the active table's choice can also be read under one fixed name.
' NumberFormatSETUP takes no arguments and reads only current control state and settings, so both
' combo selections and the active table index must be set before it is called. While it runs, the
' shared flag isProgrammaticNumberFormat is True, and it is reset in Finally on every exit path.
Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex is the value stored, not the item text. Reordering or inserting items
    ''' therefore changes what every stored integer refers to. WithEvents lets handlers in other
    ''' parts of this partial class attach through Handles clauses.
    ''' </summary>
    Friend WithEvents CbxNumberFormat As System.Windows.Forms.ComboBox

#Region "CbxNumberFormat: Sets number formats for all tables (toggles on border if number format has been selected) one after the other)"

    ''' <summary>
    ''' Copies CbxNumberFormat.SelectedIndex into at most one per-table setting plus its TableActive
    ''' mirror, or into nothing when CbxSettings points outside the handled indices. Example:
    ''' CbxSettings at 23, ChartStyleActiveIndex at 2 and CbxNumberFormat at 4 write 4 to
    ''' Table2NumberFormatData2TotalINT and to TableActiveNumberFormatData2TotalINT, and leave every
    ''' other slot unchanged.
    ''' </summary>
    Private Sub NumberFormatSETUP()
        Try
            ' Raised before any setting is touched and lowered only in Finally, so code that
            ' checks this flag sees True for the whole time the writes happen, including when one
            ' of them throws.
            isProgrammaticNumberFormat = True
            ' Read once so that every branch uses the same table index. Values 0 to 4 each have a
            ' per-table slot. Any other value matches no inner case, but it still reaches the
            ' TableActive assignment that follows each inner Select.
            Dim currentTableID As Integer = My.Settings.ChartStyleActiveIndex

            ' Dispatches on the settings entry being edited. The handled indices form three groups
            ' of six, each in the same order: series 1 to 4, then ABS, then REL. Indices 21 and
            ' 28, values below 15 or above 34, and -1 for no selection all reach Case Else and
            ' write nothing.
            Select Case CbxSettings.SelectedIndex
                ' Totals group, first series. The inner Select chooses the table slot, and the
                ' assignment after End Select copies the same index into the active-table setting.
                Case 22
                    'TBD 1 TotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            ' If CbxNumberFormat has no selection, SelectedIndex is -1 and that -1
                            ' is stored as it is. The other table cases follow the same pattern,
                            ' with the table number in the setting name.
                            My.Settings.Table0NumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                    End Select
                    ' Assigned after the inner Select whatever table index was read, so the mirror
                    ' reflects the latest choice even when an out-of-range index changed no
                    ' per-table slot.
                    My.Settings.TableActiveNumberFormatData1TotalINT = CbxNumberFormat.SelectedIndex
                ' Totals, second series. The structure matches case 22, with Data2 in every
                ' setting name.
                Case 23
                    'TBD 2 TotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                    End Select
                    My.Settings.TableActiveNumberFormatData2TotalINT = CbxNumberFormat.SelectedIndex
                ' Totals, third series. Same two-step write: the per-table slot first, then the
                ' active mirror.
                Case 24
                    'TBD 3 TotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                    End Select
                    My.Settings.TableActiveNumberFormatData3TotalINT = CbxNumberFormat.SelectedIndex
                ' Totals, fourth and last numbered series. The next two cases hold the ABS and REL
                ' slots for totals.
                Case 25
                    'TBD 4 TotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                    End Select
                    My.Settings.TableActiveNumberFormatData4TotalINT = CbxNumberFormat.SelectedIndex
                ' Totals, ABS slot. Only the combo position is stored; the format string quoted in
                ' the comment above is not applied anywhere in this method.
                Case 26
                    'TBD ΔNumberFormatABSTotal (symmetrical - numberformat="0;-0")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                    End Select
                    My.Settings.TableActiveNumberFormatDataABSTotalINT = CbxNumberFormat.SelectedIndex
                ' Totals, REL slot. This is the last totals case, and index 28 is skipped before
                ' the grand-totals group begins.
                Case 27
                    'TBD ΔNumberFormatRELTotal (symmetrical - numberformat="0%;-0.0%")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                        ' This empty Case Else acts the same as leaving it out, as the earlier
                        ' inner Selects do: an out-of-range table index writes no per-table slot
                        ' here either.
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatDataRELTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, first series, starting at 29 because 28 has no case.
                Case 29
                    'TBD 1 GrandTotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData1GrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, second series. Same shape as case 29, with Data2 in the setting
                ' names.
                Case 30
                    'TBD 2 GrandTotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData2GrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, third series. The per-table write is followed by the active
                ' mirror, as in every group.
                Case 31
                    'TBD 3 GrandTotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData3GrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, fourth series.
                Case 32
                    'TBD 4 GrandTotalNumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData4GrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, ABS slot. Like case 26, it stores the combo position only.
                Case 33
                    'TBD ΔNumberFormatABSGrandTotal (symmetrical - numberformat="0;-0")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatDataABSGrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Grand totals, REL slot. This is the highest handled CbxSettings index; anything
                ' above it writes nothing.
                Case 34
                    'TBD ΔNumberFormatRELGrandTotal (symmetrical - numberformat="0%;-0.0%")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatDataRELGrandTotalINT = CbxNumberFormat.SelectedIndex
                ' Body-value group, placed after the totals groups even though its indices are the
                ' lowest. Select Case matches by value, so the order of the Case blocks does not
                ' change which one runs.
                Case 15
                    'TBD 1 NumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData1INT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData1INT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData1INT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData1INT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData1INT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData1INT = CbxNumberFormat.SelectedIndex
                ' Body values, second series. The pairing is the same: a per-table slot and a
                ' TableActive mirror.
                Case 16
                    'TBD 2 NumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData2INT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData2INT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData2INT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData2INT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData2INT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData2INT = CbxNumberFormat.SelectedIndex
                ' Body values, third series.
                Case 17
                    'TBD 3 NumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData3INT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData3INT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData3INT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData3INT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData3INT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData3INT = CbxNumberFormat.SelectedIndex
                ' Body values, fourth series. The next two cases cover the ABS and REL body slots.
                Case 18
                    'TBD 4 NumberFormat
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatData4INT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatData4INT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatData4INT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatData4INT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatData4INT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatData4INT = CbxNumberFormat.SelectedIndex
                ' Body values, ABS slot. It is stored as a combo position like every other case.
                ' The totals and grand-totals ABS slots are separate settings, so changing one
                ' does not change the others.
                Case 19
                    'TBD ΔNumberFormatABS (symmetrical - numberformat="0;-0")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatDataABSINT = CbxNumberFormat.SelectedIndex
                ' Body values, REL slot. Index 21, just after it, has no case.
                Case 20
                    'TBD ΔNumberFormatREL (symmetrical - numberformat="0%;-0.0%")
                    Select Case currentTableID
                        Case 0
                            My.Settings.Table0NumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                        Case 1
                            My.Settings.Table1NumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                        Case 2
                            My.Settings.Table2NumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                        Case 3
                            My.Settings.Table3NumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                        Case 4
                            My.Settings.Table4NumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                        Case Else
                    End Select
                    My.Settings.TableActiveNumberFormatDataRELINT = CbxNumberFormat.SelectedIndex
                ' Reached for unhandled CbxSettings indices. No setting changes, and Finally still
                ' resets the flag.
                Case Else
            End Select

        Catch ex As Exception
            ' An exception from any settings assignment is logged here and not rethrown, so
            ' callers cannot tell whether the write succeeded. Writes completed before the throw
            ' remain in place, which means a per-table slot can hold a new value while its
            ' TableActive mirror still holds the old one.
            Log.Error(ex, "Error in NumberFormatSETUP proc")
        Finally
            ' Runs on both the normal path and the exception path, so the flag never stays True
            ' after this method returns.
            isProgrammaticNumberFormat = False
        End Try
    End Sub

#End Region

End Class
