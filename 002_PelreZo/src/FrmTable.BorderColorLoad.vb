Partial Public Class FrmTable
    Inherits Form

    ''' <summary>
    ''' Pass through method for defining Border Colors
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BorderColorRETURN(ByVal Btn As Windows.Forms.Button, ByVal Pos As Integer)
        ' The whole lookup sits in one Try, so any failure leaves Btn with the colour it already
        ' had. That covers a Pos outside the stored entries, a stored value FromHtml cannot parse,
        ' and a Btn of Nothing. BackColor is only assigned after FromHtml has returned, so a throw
        ' never half-sets it. Settings are only read here, never written.
        Try
            ' The outer key is the item position in CbxSettings and the inner key is the active
            ' preset. Positions form five blocks of seven: 0-6 header, 7-13 header gap, 14-20
            ' body, 21-27 total and 28-34 grand total. Inside each block the order is Category, 1,
            ' 2, 3, 4, ABS, REL. The combo box items must keep exactly this order, because
            ' inserting or moving an item shifts every later index and the button would show
            ' another section's colour. An index of -1 (nothing selected) or above 34 matches no
            ' Case, so the button is left as it is and nothing is logged.
            Select Case CbxSettings.SelectedIndex
                ' The Case clauses are not in numeric order, but that changes nothing, since every
                ' constant is distinct and only one can match. Example: position 21 with preset 2
                ' and Pos 1 reads entry 1 of Table2BorderColorCategoryTotal.
                Case 21
                    ' Only presets 0 to 4 are handled. Any other ChartStyleActiveIndex falls
                    ' through with no colour set and no error, so adding a preset means adding a
                    ' Case to all 35 blocks.
                    Select Case My.Settings.ChartStyleActiveIndex
                        ' The inner Select picks one of five parallel settings by the preset digit
                        ' that follows Table in the name. Preset 0 reads
                        ' Table0BorderColorCategoryTotal here, and the arms below read Table1 to
                        ' Table4 under the same name. At most one arm runs per call.
                        Case 0
                            ' Pos selects the border position inside the section's stored value.
                            ' The same Pos is applied to every section and preset, so each setting
                            ' has to keep its border positions in the same order. Worked example:
                            ' a stored "#1F4E79" gives R 31, G 78, B 121 with alpha 255.
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorCategoryTotal(Pos))
                        ' Btn is passed ByVal, but a Button is a reference type, so this
                        ' assignment changes the caller's own control rather than a copy. The
                        ' method returns nothing, and the caller sees the result only through that
                        ' control's BackColor.
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorCategoryTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorCategoryTotal(Pos))
                        ' If Pos is negative or past the last element of the chosen setting, the
                        ' indexed read throws before FromHtml is called. BackColor then stays as
                        ' it was, and the Catch at the end of the method logs the error.
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorCategoryTotal(Pos))
                        ' FromHtml also accepts the three-digit hex form and doubles each digit.
                        ' Worked example: a stored "#F80" expands to FF, 88 and 00, giving R 255,
                        ' G 136 and B 0 on the button.
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorCategoryTotal(Pos))
                    End Select
                ' Positions 22 to 25 map to data columns 1 to 4 of the total row, in that order.
                Case 22
                    ' This block serves the Data1 column of the total row. Worked example:
                    ' SelectedIndex 22, ChartStyleActiveIndex 0 and Pos 3 land here, the first
                    ' inner arm runs, and element 3 of Table0BorderColorData1Total becomes the
                    ' button's BackColor.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData1Total(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData1Total(Pos))
                        Case 2
                            ' FromHtml also resolves colour names, so a stored entry such as "Red"
                            ' yields the named colour Red instead of failing. Only text that is
                            ' neither a known name nor valid hex makes it throw, and that throw
                            ' lands in the Catch below.
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData1Total(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData1Total(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData1Total(Pos))
                    End Select
                Case 23
                    ' This block serves Data2 of the total row. Every block reads
                    ' My.Settings.ChartStyleActiveIndex again when it is reached, so the preset in
                    ' force at the moment of the call decides the colour. Calling again after the
                    ' preset changes repaints the button from the other preset's setting.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData2Total(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData2Total(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData2Total(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData2Total(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData2Total(Pos))
                    End Select
                Case 24
                    ' This block serves Data3 of the total row and is reached only for
                    ' SelectedIndex 24. Worked example: preset 3 and Pos 0 give the button element
                    ' 0 of Table3BorderColorData3Total.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData3Total(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData3Total(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData3Total(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData3Total(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData3Total(Pos))
                    End Select
                Case 25
                    ' This block serves Data4 of the total row. Each block repeats the same five
                    ' arms, so a setting for a new column needs one copy per preset, named Table0
                    ' to Table4 in the pattern used here, plus one arm per copy.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData4Total(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData4Total(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData4Total(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData4Total(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData4Total(Pos))
                    End Select
                ' Positions 26 and 27 are the ABS and REL columns of the total row. They close the
                ' total block before the grand total block starts at 28.
                Case 26
                    ' This block serves the ABS column of the total row. Worked example: preset 2
                    ' and Pos 1 read element 1 of Table2BorderColorDataABSTotal. A preset value of
                    ' 7 would match no arm and leave Btn as it was.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataABSTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataABSTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataABSTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataABSTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataABSTotal(Pos))
                    End Select
                Case 27
                    ' This block serves the REL column of the total row at position 27. It reads
                    ' the DataREL name with the Total suffix, while the body row counterpart at 20
                    ' reads the same name without a suffix.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataRELTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataRELTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataRELTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataRELTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataRELTotal(Pos))
                    End Select
                ' The grand total block, positions 28 to 34, mirrors positions 21 to 27 one for
                ' one. The only change is that each setting name ends in GrandTotal instead of
                ' Total.
                Case 28
                    ' This block serves the Category column of the grand total row. Worked
                    ' example: SelectedIndex 28, preset 4 and Pos 2 read element 2 of
                    ' Table4BorderColorCategoryGrandTotal.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorCategoryGrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorCategoryGrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorCategoryGrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorCategoryGrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorCategoryGrandTotal(Pos))
                    End Select
                Case 29
                    ' Data1 of the grand total row sits at 29, seven places after Data1 of the
                    ' total row at 22. The same offset of seven links every grand total position
                    ' to its total counterpart, for example 26 and 33 for ABS.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData1GrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData1GrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData1GrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData1GrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData1GrandTotal(Pos))
                    End Select
                Case 30
                    ' This block serves Data2 of the grand total row. With preset 1, element Pos
                    ' of Table1BorderColorData2GrandTotal is parsed. If that parse fails, the
                    ' button keeps whatever colour an earlier call gave it.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData2GrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData2GrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData2GrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData2GrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData2GrandTotal(Pos))
                    End Select
                Case 31
                    ' This block serves Data3 of the grand total row at position 31. Nothing in
                    ' the method clears BackColor first, so when no arm matches, the button keeps
                    ' the colour of the last successful call, which may have come from another
                    ' position or preset.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData3GrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData3GrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData3GrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData3GrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData3GrandTotal(Pos))
                    End Select
                Case 32
                    ' This block serves Data4 of the grand total row at position 32. Worked
                    ' example: preset 0 and Pos 0 read element 0 of
                    ' Table0BorderColorData4GrandTotal.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData4GrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData4GrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData4GrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData4GrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData4GrandTotal(Pos))
                    End Select
                Case 33
                    ' This block serves the ABS column of the grand total row at 33. The name ends
                    ' in DataABSGrandTotal, so a text search for DataABSTotal finds only the total
                    ' row block at 26 and not this one.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataABSGrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataABSGrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataABSGrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataABSGrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataABSGrandTotal(Pos))
                    End Select
                Case 34
                    ' This block serves the REL column of the grand total row, and 34 is the
                    ' highest position with a Case. Worked example: preset 3 and Pos 1 read
                    ' element 1 of Table3BorderColorDataRELGrandTotal.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataRELGrandTotal(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataRELGrandTotal(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataRELGrandTotal(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataRELGrandTotal(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataRELGrandTotal(Pos))
                    End Select
                ' Position 0 opens the header block even though it appears after the totals in
                ' this listing. Its inner Select still keys on the preset in the same way as every
                ' other block.
                Case 0
                    ' This block serves the header Category at position 0. Worked example: preset
                    ' 1 and Pos 0 read element 0 of Table1BorderColorHeaderCategory.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderCategory(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderCategory(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderCategory(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderCategory(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderCategory(Pos))
                    End Select
                ' Positions 14 to 20 are the body rows, with Category first and then Data1 to
                ' Data4, DataABS and DataREL. The settings carry no suffix, unlike the total and
                ' grand total variants.
                Case 14
                    ' This block serves the Category column of the body rows at 14. Worked
                    ' example: preset 2 and Pos 3 read element 3 of Table2BorderColorCategory.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorCategory(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorCategory(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorCategory(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorCategory(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorCategory(Pos))
                    End Select
                Case 15
                    ' This block serves the Data1 body column at 15. That is seven places before
                    ' Data1 of the total row at 22 and fourteen before Data1 of the grand total
                    ' row at 29. The same Pos read at those three positions comes from three
                    ' different settings.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData1(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData1(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData1(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData1(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData1(Pos))
                    End Select
                Case 16
                    ' This block serves the Data2 body column at 16. The bare name Data2 is also
                    ' the start of Data2Total and Data2GrandTotal, so a text search for it lands
                    ' in three blocks. Worked example: preset 4 reads Table4BorderColorData2.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData2(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData2(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData2(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData2(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData2(Pos))
                    End Select
                Case 17
                    ' This block serves the Data3 body column at 17. Worked example: preset 0 and
                    ' Pos 2 read element 2 of Table0BorderColorData3.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData3(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData3(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData3(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData3(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData3(Pos))
                    End Select
                Case 18
                    ' This block serves the Data4 body column at 18. Worked example: preset 1 and
                    ' Pos 1 read element 1 of Table1BorderColorData4.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorData4(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorData4(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorData4(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorData4(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorData4(Pos))
                    End Select
                Case 19
                    ' This block serves the ABS body column at 19. Whatever the position and
                    ' preset, a call performs at most one settings read and one FromHtml call,
                    ' because each level of Select runs a single arm.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataABS(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataABS(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataABS(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataABS(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataABS(Pos))
                    End Select
                Case 20
                    ' This block serves the REL body column at 20, which ends the body block.
                    ' Position 21, handled near the top of the outer Select, starts the total row
                    ' with its Category.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorDataREL(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorDataREL(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorDataREL(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorDataREL(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorDataREL(Pos))
                    End Select
                ' Positions 1 to 4 are header columns 1 to 4. They sit between HeaderCategory at 0
                ' and HeaderABS at 5, following the same Category, 1-4, ABS, REL pattern as the
                ' other blocks.
                Case 1
                    ' This block serves header column 1. Worked example: SelectedIndex 1, preset 0
                    ' and Pos 0 read element 0 of Table0BorderColorHeader1.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeader1(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeader1(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeader1(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeader1(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeader1(Pos))
                    End Select
                Case 2
                    ' This block serves header column 2. Worked example: preset 2 and Pos 1 read
                    ' element 1 of Table2BorderColorHeader2.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeader2(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeader2(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeader2(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeader2(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeader2(Pos))
                    End Select
                Case 3
                    ' This block serves header column 3. Worked example: preset 3 and Pos 2 read
                    ' element 2 of Table3BorderColorHeader3. In that name the first 3 is the
                    ' preset and the second is the column.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeader3(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeader3(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeader3(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeader3(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeader3(Pos))
                    End Select
                Case 4
                    ' This block serves header column 4, the last numbered header column. Worked
                    ' example: preset 1 and Pos 3 read element 3 of Table1BorderColorHeader4.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeader4(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeader4(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeader4(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeader4(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeader4(Pos))
                    End Select
                ' Positions 5 and 6 finish the plain header block with the ABS and REL columns.
                Case 5
                    ' This block serves the header ABS column at 5. Worked example: preset 4 and
                    ' Pos 1 read element 1 of Table4BorderColorHeaderABS.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderABS(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderABS(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderABS(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderABS(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderABS(Pos))
                    End Select
                Case 6
                    ' This block serves the header REL column at 6, which closes the plain header
                    ' block. Position 7 starts the header gap settings, whose names insert Gap
                    ' after Header.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderREL(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderREL(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderREL(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderREL(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderREL(Pos))
                    End Select
                ' Positions 7 to 13 repeat the header pattern for the header gap settings, in the
                ' same Category, 1-4, ABS, REL order as positions 0 to 6.
                Case 7
                    ' This block serves the header gap Category at 7, seven places after
                    ' HeaderCategory at 0. Worked example: preset 2 and Pos 0 read element 0 of
                    ' Table2BorderColorHeaderGapCategory.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGapCategory(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGapCategory(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGapCategory(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGapCategory(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGapCategory(Pos))
                    End Select
                Case 8
                    ' This block serves header gap column 1 at 8. Worked example: preset 0 and Pos
                    ' 1 read element 1 of Table0BorderColorHeaderGap1.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGap1(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGap1(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGap1(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGap1(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGap1(Pos))
                    End Select
                Case 9
                    ' This block serves header gap column 2 at 9. Worked example: preset 4 and Pos
                    ' 2 read element 2 of Table4BorderColorHeaderGap2.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGap2(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGap2(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGap2(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGap2(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGap2(Pos))
                    End Select
                Case 10
                    ' This block serves header gap column 3 at 10. Worked example: preset 1 and
                    ' Pos 0 read element 0 of Table1BorderColorHeaderGap3.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGap3(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGap3(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGap3(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGap3(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGap3(Pos))
                    End Select
                Case 11
                    ' This block serves header gap column 4 at 11. Worked example: preset 3 and
                    ' Pos 3 read element 3 of Table3BorderColorHeaderGap4.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGap4(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGap4(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGap4(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGap4(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGap4(Pos))
                    End Select
                Case 12
                    ' This block serves the header gap ABS column at 12. It is seven places after
                    ' HeaderABS at 5 and follows the same arm layout.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGapABS(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGapABS(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGapABS(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGapABS(Pos))
                        Case 4
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGapABS(Pos))
                    End Select
                Case 13
                    ' This block serves the header gap REL column at 13, the last header gap
                    ' position. Position 14 begins the body block, so positions 0 to 13 cover both
                    ' header variants.
                    Select Case My.Settings.ChartStyleActiveIndex
                        Case 0
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table0BorderColorHeaderGapREL(Pos))
                        Case 1
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table1BorderColorHeaderGapREL(Pos))
                        Case 2
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table2BorderColorHeaderGapREL(Pos))
                        Case 3
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table3BorderColorHeaderGapREL(Pos))
                        Case 4
                            ' This is the final arm of the last block. After it, both End Select
                            ' statements close with no further work, and the Try completes
                            ' normally when the read and parse succeed.
                            Btn.BackColor = Drawing.ColorTranslator.FromHtml(My.Settings.Table4BorderColorHeaderGapREL(Pos))
                    End Select
            End Select
        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller gets no exception and no result
            ' and cannot tell whether the button was updated. On any failure the button simply
            ' keeps its previous BackColor. The message names this method so its entries can be
            ' found in the log.
            Log.Error(ex, "Error in BorderColorRETURN proc")
        End Try
    End Sub

End Class
