Partial Public Class FrmTable
    Inherits Form

    ''' <summary>
    ''' Stores the font from the name, size and style controls in two My.Settings entries for the
    ''' element chosen in CbxSettings. One is the slot of the theme numbered by
    ''' ChartStyleActiveIndex, and the other is the matching TableActive entry. This method only
    ''' assigns the properties and never calls Save.
    ''' </summary>
    Private Sub FontStyleSETUP()
        ' Every conversion and assignment runs inside this Try, so a bad size or a failing
        ' FontCreator call ends the method without touching the remaining entries.
        Try
            'SET FONTSTYLE
            With My.Settings
                ' The theme index is read once, so every branch writes to the same slot. Only 0 to
                ' 4 have a slot. Any other value leaves every TableN entry untouched, but the
                ' TableActive entry is still written.
                Dim varSelectedTheme As Integer = My.Settings.ChartStyleActiveIndex
                ' The element indexes form four blocks of seven, each in the same order: Category,
                ' 1, 2, 3, 4, ABS, REL. Indexes 0 to 6 are headers, 14 to 20 body cells, 21 to 27
                ' totals and 28 to 34 grand totals. For example, index 30 sits 30 - 28 = 2 places
                ' into the grand-total block, so it lands on Data2GrandTotal. Indexes 7 to 13
                ' match no Case, and neither do -1 (nothing selected) or anything above 34. For
                ' those, nothing is saved and no error is raised. The order of the Case blocks has
                ' no effect because each value appears once. A new element needs its own Case with
                ' all five theme slots plus the TableActive line.
                Select Case CbxSettings.SelectedIndex
                    ' Index 21 is offset 0 in the total block, the category column's total. It
                    ' sits 7 above Category at 14.
                    Case 21
                        ' This inner Select has no Case Else, so a theme index outside 0 to 4
                        ' skips it silently and execution goes on to the TableActive line.
                        Select Case varSelectedTheme
                            ' Theme 0 selects the Table0 prefix. In every inner Select the digit
                            ' after Table equals the theme index. For example, with
                            ' ChartStyleActiveIndex at 3 and index 21 selected, the write goes to
                            ' Table3FontStyleCategoryTotal and then to
                            ' TableActiveFontStyleCategoryTotal. Only one of the five Case lines
                            ' runs per call, so the other four theme slots for this element keep
                            ' whatever font they already held.
                            Case 0
                                ' CSng converts with the current culture, so the decimal separator
                                ' it expects follows the regional settings. Empty or non-numeric
                                ' text throws before the assignment happens, so nothing is written
                                ' for this element. The exception is caught and logged below.
                                .Table0FontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            ' The five slot lines differ only in the digit of the setting name.
                            ' The members are reached through the With block on the strongly typed
                            ' My.Settings, so a misspelt name fails at compile time rather than at
                            ' run time. Any new slot must exist in My.Settings with a type that
                            ' accepts what FontCreator returns.
                            Case 1
                                .Table1FontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            ' TxtFontName.Text is passed exactly as typed. This method does no
                            ' trimming and no check for an empty box, so any check on the name can
                            ' only happen inside FontCreator.
                            Case 2
                                .Table2FontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            ' The four Cbx controls are passed as they stand, not read into local
                            ' values first. So whatever FontCreator takes from them is taken at
                            ' the moment of each call, once for the slot and again for the active
                            ' entry.
                            Case 3
                                .Table3FontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            ' The size is only converted here, never range-checked. Text such as 0
                            ' or -2 converts without error and reaches FontCreator unchanged. CSng
                            ' rejects only text it cannot read as a number.
                            Case 4
                                .Table4FontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' The theme slot is assigned before the active entry. If the first
                        ' assignment throws, the active style keeps its previous font. FontCreator
                        ' is called a second time from the control values rather than reusing the
                        ' first result, so the two entries match only while those values stay the
                        ' same between the calls.
                        .TableActiveFontStyleCategoryTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Indexes 22 to 25 are the totals of data columns 1 to 4, in that order, so
                    ' index 22 + n - 1 holds DatanTotal.
                    Case 22
                        ' Index 22 is offset 1 in the total block: 22 - 21 = 1, the first data
                        ' column. Its body entry sits 7 lower at 15, Data1, and its grand total 7
                        ' higher at 29, Data1GrandTotal. So the three non-header Data1 styles are
                        ' always 15, 22 and 29, and the header is 1.
                        Select Case varSelectedTheme
                            Case 0
                                ' Each FontCreator call rereads the two text boxes and converts
                                ' the size again, so this branch converts the same text twice. A
                                ' size CSng cannot read throws on the first conversion, while the
                                ' argument list is built and before FontCreator runs. The second
                                ' call is then never reached.
                                .Table0FontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' The same write to the active style happens after the slot write in every
                        ' branch, whichever theme slot was chosen.
                        .TableActiveFontStyleData1Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 23 holds Data2Total, offset 2 in the total block. Subtracting 7 gives
                    ' 16, the Data2 body entry. Adding 7 gives 30, Data2GrandTotal. The fixed
                    ' stride of 7 between body, total and grand total holds for all seven columns.
                    Case 23
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' For index 23 with theme 2, the two writes are Table2FontStyleData2Total
                        ' and TableActiveFontStyleData2Total. Because the active line sits outside
                        ' the inner Select, a theme value such as 5 still changes this active
                        ' entry. After such a call the active font can match none of the five
                        ' stored TableN slots.
                        .TableActiveFontStyleData2Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 24 is Data3Total, offset 3 in the total block. The numbered data
                    ' columns take offsets 1 to 4 in every block, so the column number equals the
                    ' offset: 24 - 21 = 3.
                    Case 24
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' This is the last write of the Data3Total branch. Once it returns,
                        ' control leaves both Select blocks and the With block, and the Catch is
                        ' skipped, so a call that succeeds logs nothing.
                        .TableActiveFontStyleData3Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 25 is Data4Total, the last numbered data column in the total block.
                    ' Its neighbours in the same column are Data4 at 18 and Data4GrandTotal at 32,
                    ' each 7 away, and Header4 at 4.
                    Case 25
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' If TxtFontSize holds text CSng cannot read, the conversion's exception
                        ' is raised here, or at the slot write above when theme is 0 to 4. In
                        ' either case the Catch receives that exception, not one from FontCreator.
                        .TableActiveFontStyleData4Total = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Offset 5 in the total block holds the ABS column, 7 above DataABS at 19 and
                    ' 7 below DataABSGrandTotal at 33.
                    Case 26
                        ' Index 26 is offset 5 in the total block, DataABSTotal. The ABS column
                        ' takes offset 5 in every block, so its header is 5, its body 19, its
                        ' total 26 and its grand total 33. Each of those four is a separate
                        ' setting per theme.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' Besides the one theme slot, only the TableActive entry for DataABSTotal
                        ' changes here. The ABS header, body and grand-total entries, in every
                        ' theme and in TableActive, keep their fonts, because each element is
                        ' stored in its own setting.
                        .TableActiveFontStyleDataABSTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Offset 6 in the total block holds the REL column. This is the last index of
                    ' the totals before the grand-total block begins at 28.
                    Case 27
                        ' Index 27 is DataRELTotal, offset 6 in the total block. The REL column
                        ' follows the same pattern as ABS one place further on: header 6, body 20,
                        ' total 27 and grand total 34.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' Both writes in this branch convert the same text with CSng. A size that
                        ' fails to convert makes the slot write throw first, so the active entry
                        ' is not left holding a new font while the slot keeps an old one for that
                        ' reason. Both stay as they were.
                        .TableActiveFontStyleDataRELTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)

                    ' The grand-total block starts here at 28. Each element's grand-total index is
                    ' its total index plus 7, so CategoryTotal at 21 becomes CategoryGrandTotal at
                    ' 28.
                    Case 28
                        ' Index 28 is offset 0 of the grand-total block. The category column holds
                        ' offset 0 in every block, so its four styles per theme are at 0, 14, 21
                        ' and 28.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' After this write, TableActiveFontStyleCategoryGrandTotal holds a font
                        ' built from the current control values, whether or not a Table slot was
                        ' written just above.
                        .TableActiveFontStyleCategoryGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 29 is Data1GrandTotal, 28 + 1. Choosing it with theme 1 writes
                    ' Table1FontStyleData1GrandTotal, then TableActiveFontStyleData1GrandTotal.
                    Case 29
                        ' Indexes 29 to 32 are the grand totals of data columns 1 to 4, in that
                        ' order, so index 28 + n holds DatanGrandTotal.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleData1GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    Case 30
                        ' Data2GrandTotal uses the same five-slot pattern as every element. A
                        ' theme index of 5 would need a Case 5 in each of the 28 inner Selects,
                        ' plus matching Table5 settings. Without them, such a theme would only
                        ' ever change the TableActive entries.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' With theme 4, the pair of writes for index 30 is
                        ' Table4FontStyleData2GrandTotal followed by
                        ' TableActiveFontStyleData2GrandTotal.
                        .TableActiveFontStyleData2GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    Case 31
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleData3GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 32 is Data4GrandTotal. Here 32 - 28 = 4 matches the column number,
                    ' just as 25 - 21 = 4 for its total and 18 - 14 = 4 for its body.
                    Case 32
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' The setting written here shares its column with Data4Total and Data4 but
                        ' is a separate value. Changing the grand-total font leaves those two
                        ' unchanged.
                        .TableActiveFontStyleData4GrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 33 is DataABSGrandTotal, 28 + 5. The ABS and REL columns never take a
                    ' number in their setting names. They always follow the four numbered data
                    ' columns at offsets 5 and 6.
                    Case 33
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' With index 33 and theme 4, the writes are
                        ' Table4FontStyleDataABSGrandTotal and
                        ' TableActiveFontStyleDataABSGrandTotal. The Table4 write is skipped when
                        ' the theme lies outside 0 to 4.
                        .TableActiveFontStyleDataABSGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 34, the REL grand total, is the highest index this method handles.
                    Case 34
                        ' This inner Select tests the theme value read once before the outer
                        ' Select. Every branch, this one included, therefore writes to the same
                        ' slot that the single read selected.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' A successful write here ends the call with exactly two settings changed:
                        ' the chosen theme's DataRELGrandTotal slot and the active one. Only one
                        ' changes if the theme index had no slot.
                        .TableActiveFontStyleDataRELGrandTotal = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)

                    ' This is the header block, indexes 0 to 6. Adding 14 gives the same column's
                    ' body entry, so 0 maps to Category at 14 and 6 maps to DataREL at 20.
                    Case 0
                        ' Index 0 is the header of the category column. Index 0 is matched here,
                        ' unlike -1 for no selection, so the first item in CbxSettings always
                        ' writes the category header entries.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' HeaderCategory is one of four category settings per theme. The others
                        ' are Category at 14, CategoryTotal at 21 and CategoryGrandTotal at 28, so
                        ' setting the header font changes none of them.
                        .TableActiveFontStyleHeaderCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' This is the body block, indexes 14 to 20. Totals are 7 higher and grand
                    ' totals 14 higher. For example, Data3 at 17 becomes Data3Total at 24 and
                    ' Data3GrandTotal at 31.
                    Case 14
                        ' Index 14 starts the body block with Category, the plain cell style of
                        ' the category column. The body block begins 14 places after the header
                        ' block, and the indexes between the two blocks reach no write.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' After this line, TableActiveFontStyleCategory and the chosen theme's
                        ' Category slot hold fonts built from the same control values, two
                        ' separate FontCreator results.
                        .TableActiveFontStyleCategory = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Indexes 15 to 18 are the body cells of data columns 1 to 4, so index 14 + n
                    ' holds Datan.
                    Case 15
                        ' Index 15 writes Data1, 14 + 1. Its header is at 1, so the header and
                        ' body of any column are 14 apart: 15 - 14 = 1.
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' The active Data1 write runs whether the theme matched or not. With theme
                        ' 0 the preceding write went to Table0FontStyleData1.
                        .TableActiveFontStyleData1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 16 writes Data2. With theme 0 the pair of writes is
                    ' Table0FontStyleData2 and TableActiveFontStyleData2. The Table1 to Table4
                    ' slots for Data2 stay as they were.
                    Case 16
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' This is the second CSng conversion of the same size text in this branch.
                        ' It is only reached when the first, inside the theme Select, succeeded or
                        ' was skipped for a theme outside 0 to 4.
                        .TableActiveFontStyleData2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    Case 17
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleData3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 18 is Data4, the last numbered column in the body block. The next body
                    ' index, 19, switches from numbered names to ABS.
                    Case 18
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleData4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 19 writes DataABS, the ABS body cell, 14 above HeaderABS at 5 and 7
                    ' below DataABSTotal at 26.
                    Case 19
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleDataABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 20 writes DataREL and ends the body block. Index 21, the next one
                    ' matched, begins the totals with CategoryTotal.
                    Case 20
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleDataREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    'COLUMNS
                    Case 1
                        ' Header columns 1 to 4 each write HeaderN with the same number, so index
                        ' 3 writes Header3. Indexes 5 and 6 are the ABS and REL headers.
                        Select Case varSelectedTheme
                            ' For index 1 the setting name has Header in place of Data: Header1,
                            ' against Data1 at 15 and Data1Total at 22.
                            Case 0
                                .Table0FontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' The same control values build this active Header1 font. No other header
                        ' entry is touched by index 1.
                        .TableActiveFontStyleHeader1 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)

                    ' Index 2 writes Header2. Its body cell Data2 is at 2 + 14 = 16, its total at
                    ' 2 + 21 = 23 and its grand total at 2 + 28 = 30.
                    Case 2
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' As in every branch, the active header entry is assigned after the theme
                        ' slot. A failing conversion above leaves it unchanged.
                        .TableActiveFontStyleHeader2 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    Case 3
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleHeader3 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 4 is the last numbered header. Index 5 switches to the ABS header, and
                    ' the numbered names stop.
                    Case 4
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleHeader4 = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 5 with theme 2 writes Table2FontStyleHeaderABS, then
                    ' TableActiveFontStyleHeaderABS.
                    Case 5
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        .TableActiveFontStyleHeaderABS = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                    ' Index 6 is HeaderREL, the last header. Adding 14, 21 or 28 to any header
                    ' index gives the body, total and grand total of the same column, so 6 leads
                    ' to 20, 27 and 34.
                    Case 6
                        Select Case varSelectedTheme
                            Case 0
                                .Table0FontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 1
                                .Table1FontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 2
                                .Table2FontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 3
                                .Table3FontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                            Case 4
                                .Table4FontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                        End Select
                        ' This is the final Case of the outer Select. An index that reached none
                        ' of the Cases falls through to End Select with no write, and the method
                        ' returns normally without logging.
                        .TableActiveFontStyleHeaderREL = FontCreator(TxtFontName.Text, CSng(Me.TxtFontSize.Text), CbxFontBold, CbxFontItalic, CbxFontUnderline, CbxFontStrike)
                End Select
            End With
        Catch ex As Exception
            ' The error is logged and not rethrown, so the caller cannot tell whether the font was
            ' stored. Any entry assigned before the failure keeps its new value.
            Log.Error(ex, "Error in FontStyleSETUP proc")
        End Try
    End Sub
End Class
