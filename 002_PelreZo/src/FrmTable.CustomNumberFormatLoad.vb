' Fills the number format textbox with a stored custom format string, but only when the number
' format combobox is on its custom entry at index 12. The settings combobox index decides which
' table element's format is read. My.Settings.ChartStyleActiveIndex decides which of five numbered
' setting families, Table0 to Table4, supplies it. The form-level isProgrammaticNumberFormat flag
' is True while the textbox is cleared and written, and a Finally block resets it. Any exception
' is logged through the form's Log object and is not rethrown, so the caller continues normally.
Imports Microsoft.Office.Interop.Excel
Imports ObroVik.MSO

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers in the partial class can attach through Handles clauses.
    ''' CustomNumberFormatReturn clears this box and then writes at most one stored format string
    ''' into it.
    ''' </summary>
    Friend WithEvents TxtNumberFormat As System.Windows.Forms.TextBox

#Region "Private fields and non-ribbon controls"

    ' Single instance of the Logger class that this form will use for logging

    ' Tracks whether the number format textbox is currently being updated programmatically

#End Region

#Region "Private helper methods for number format combobox"

    ''' <summary>
    ''' When a custom style item has been selected from the number format combobox, a dialog input box will appear that allows the user to
    ''' type in a custom style.  The textbox will be automatically populated with the last custom style selected.  This procedure
    ''' handles the population of the textbox when the dialog input box is programatically called upon if the last selected
    ''' custom style exists for the currently selected table element from the settings combobox.  The text is pulled from the 
    ''' appropriate custom number format field stored in settings.
    ''' </summary>
    Private Sub CustomNumberFormatReturn()

        ' The whole body sits inside one Try so that the Finally below returns
        ' isProgrammaticNumberFormat to False on every path. That includes the path where the
        ' number format index is not 12, where no case matches, and where reading a setting
        ' throws.
        Try

            ' Set the bool to True since textboxes will be programatically updated for the active selection combobox item
            isProgrammaticNumberFormat = True

            ' Check if the custom style is selected from the number format combobox
            If CbxNumberFormat.SelectedIndex = 12 Then

                ' Pick the number format stored in settings based upon which element is selected and which custom slot is active

                ' Get active chart style index for table
                Dim ChartStyleIndex As Integer = My.Settings.ChartStyleActiveIndex

                ' Clear the textbox
                TxtNumberFormat.Clear()

                ' Only indices 15 to 20, 22 to 27 and 29 to 34 have a case. Any other settings
                ' index, such as 21, 28 or anything below 15, matches nothing, so the textbox
                ' stays empty after the Clear above. The three groups list their elements in the
                ' same order and sit seven apart. So one element appears at i, i + 7 and i + 14;
                ' for example, DataABS is at 19, 26 and 33. The cases are listed out of numeric
                ' order, which changes nothing because every value is distinct.
                Select Case CbxSettings.SelectedIndex

                    ' Every case uses the same two-level lookup. The outer index fixes the element
                    ' and group, and ChartStyleIndex picks the numbered setting. For example,
                    ' settings index 22 with ChartStyleIndex 3 reads Table3NumberFormatData1Total.
                    ' A ChartStyleIndex outside 0 to 4 matches no inner case, so the textbox is
                    ' left empty.
                    Case 22 ' Data1 Total
                        Select Case ChartStyleIndex
                            Case 0
                                ' Setting Text on a TextBox raises TextChanged when the value
                                ' differs from the current text. This write therefore happens
                                ' while isProgrammaticNumberFormat is True, so any handler reading
                                ' the flag sees it set.
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData1Total
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData1Total
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData1Total
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData1Total
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData1Total
                        End Select


                    ' This case has the same shape as index 22, and only the element part of the
                    ' setting name changes. Adding a sixth numbered slot means adding an inner
                    ' case here and in every sibling case.
                    Case 23 ' Data2 Total
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData2Total
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData2Total
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData2Total
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData2Total
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData2Total
                        End Select

                    ' Index 24 pairs with plain Data3 at 17 and Data3 GrandTotal at 31. Each of
                    ' the three reads a separate setting family, so a stored value for one never
                    ' appears under another.
                    Case 24 ' Data3 Total
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData3Total
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData3Total
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData3Total
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData3Total
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData3Total
                        End Select

                    ' For example, with ChartStyleIndex 2 this case reads
                    ' Table2NumberFormatData4Total.
                    Case 25 ' Data4 Total
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData4Total
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData4Total
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData4Total
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData4Total
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData4Total
                        End Select

                    ' DataABS Total is the fifth entry of the Total group, matching its position
                    ' in the plain and GrandTotal groups.
                    Case 26 ' DataABS Total
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataABSTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataABSTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataABSTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataABSTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataABSTotal
                        End Select

                    ' Index 27 closes the Total group. The next index, 28, has no case and leaves
                    ' an empty textbox.
                    Case 27 ' DataREL Total
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataRELTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataRELTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataRELTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataRELTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataRELTotal
                        End Select


                    ' The GrandTotal group starts at 29, fourteen above plain Data1 at 15. It
                    ' reads settings whose names end in GrandTotal rather than Total.
                    Case 29 ' Data1 GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData1GrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData1GrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData1GrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData1GrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData1GrandTotal
                        End Select

                    ' For example, index 30 with ChartStyleIndex 4 reads
                    ' Table4NumberFormatData2GrandTotal.
                    Case 30 ' Data2 GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData2GrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData2GrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData2GrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData2GrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData2GrandTotal
                        End Select

                    ' Index 31 is Data3 Total at 24 plus seven, and it follows the same inner
                    ' lookup as every other case.
                    Case 31 ' Data3 GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData3GrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData3GrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData3GrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData3GrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData3GrandTotal
                        End Select

                    ' Index 32 with ChartStyleIndex 0 reads Table0NumberFormatData4GrandTotal.
                    Case 32 ' Data4 GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData4GrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData4GrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData4GrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData4GrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData4GrandTotal
                        End Select


                    ' DataABS GrandTotal is the fifth entry of its group, at 33, which is 19 plus
                    ' fourteen.
                    Case 33 ' DataABS GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataABSGrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataABSGrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataABSGrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataABSGrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataABSGrandTotal
                        End Select

                    ' Index 34 is the highest settings index with a case. Higher indices fall
                    ' through the outer Select with the textbox left empty.
                    Case 34 ' DataREL GrandTotal
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataRELGrandTotal
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataRELGrandTotal
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataRELGrandTotal
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataRELGrandTotal
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataRELGrandTotal
                        End Select

                    ' The plain element group, 15 to 20, reads settings with no Total suffix. For
                    ' example, index 15 with ChartStyleIndex 0 reads Table0NumberFormatData1.
                    Case 15 ' Data1
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData1
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData1
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData1
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData1
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData1
                        End Select

                    ' Index 16 is the plain form of Data2 Total at 23 and Data2 GrandTotal at 30.
                    Case 16 ' Data2
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData2
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData2
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData2
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData2
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData2
                        End Select

                    ' With ChartStyleIndex 1 this case reads Table1NumberFormatData3.
                    Case 17 ' Data3
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData3
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData3
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData3
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData3
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData3
                        End Select

                    ' Index 18 is seven below Data4 Total at 25, matching the spacing between
                    ' groups.
                    Case 18 ' Data4
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatData4
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatData4
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatData4
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatData4
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatData4
                        End Select

                    ' Index 19 with ChartStyleIndex 4 reads Table4NumberFormatDataABS.
                    Case 19 ' DataABS
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataABS
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataABS
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataABS
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataABS
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataABS
                        End Select

                    ' Index 20 closes the plain group. The next index, 21, has no case before the
                    ' Total group begins at 22.
                    Case 20 ' DataREL
                        Select Case ChartStyleIndex
                            Case 0
                                TxtNumberFormat.Text = My.Settings.Table0NumberFormatDataREL
                            Case 1
                                TxtNumberFormat.Text = My.Settings.Table1NumberFormatDataREL
                            Case 2
                                TxtNumberFormat.Text = My.Settings.Table2NumberFormatDataREL
                            Case 3
                                TxtNumberFormat.Text = My.Settings.Table3NumberFormatDataREL
                            Case 4
                                TxtNumberFormat.Text = My.Settings.Table4NumberFormatDataREL
                        End Select
                End Select
            End If

        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller carries on. If the failure
            ' happens after the Clear, the textbox is left empty rather than showing a stale
            ' format.
            Log.Error(ex, "Error in CustomNumberFormatReturn proc")

        Finally
            ' This runs on every exit from the Try, including when the number format index is not
            ' 12 and nothing was written. As a result, the flag never stays True after this
            ' procedure returns.
            isProgrammaticNumberFormat = False

        End Try

    End Sub

#End Region

End Class
