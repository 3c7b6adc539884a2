Imports System.Data.SqlTypes
Imports System.Runtime.Remoting
Imports System.Security.Principal
Imports System.Windows
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ObroVik.MSO
Imports ObroVik.XL
Imports EntryPoint
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports QlmLicenseLib
Partial Public Class FrmTable
	Inherits System.Windows.Forms.Form

#Region "Soubor Rutiny pro Table Border Color"
	''' <summary>
	''' Stores Btn's back colour as the border colour at slot Pos for the table element picked in
	''' CbxSettings. The same text is written twice. The first target is the setting of the style
	''' numbered by ChartStyleActiveIndex. The second is the TableActive copy that holds the current
	''' active-style settings. After a normal run the two agree for that element and slot. Pos is
	''' used only as an index. Its valid range is whatever the setting behind each name allows, and
	''' nothing here checks it. Nothing here calls My.Settings.Save, so the values stay in memory
	''' until something else saves them.
	''' </summary>
	Private Sub BorderColorSETUP(ByVal Btn As System.Windows.Forms.Button, ByVal Pos As Integer)
        ' The Try spans the whole body, including the reads of ChartStyleActiveIndex and
        ' CbxSettings.SelectedIndex. An exception from either read ends the call before any
        ' setting is written. There is no Finally block, so nothing is restored or undone on the
        ' way out, and the method always returns normally to its caller.
        Try
            ' ChartStyleActiveIndex is read once, so every write in this call uses the same style
            ' number. Only 0 to 4 have a numbered target. Any other number skips the inner Select
            ' without error. The TableActive line after it still runs, so the active copy changes
            ' while no numbered style does.
            Dim ActiveStyle As Integer = My.Settings.ChartStyleActiveIndex
            ' SelectedIndex picks the element, and each index from 0 to 34 has exactly one case.
            ' An index of -1 (nothing selected) or any index above 34 matches no case, so the
            ' method ends without writing anything. The labels are tied to the position of items
            ' in CbxSettings. Inserting, removing or reordering items there changes which setting
            ' a pick writes to, unless these labels move with them.
            Select Case CbxSettings.SelectedIndex
                ' The cases are not listed in numeric order. That has no effect, because each
                ' label is a distinct constant and only its value picks the branch. By index: 0 is
                ' the header category, 1 to 6 are headers, 7 to 13 are header gaps, 14 to 20 are
                ' body cells, 21 to 27 are totals and 28 to 34 are grand totals.
                Case 21 'Table_Category_Total
                    ' The numbered write comes before the active write. If indexing with Pos
                    ' throws here, control goes to the catch before the active copy is touched, so
                    ' neither value changes. If only the active line throws, the numbered style
                    ' keeps the new value. The two then disagree until the colour is set again.
                    Select Case ActiveStyle
                        ' Every case repeats this pattern: five numbered targets, then the active
                        ' copy. A new style number needs its own Case in all 35 inner Selects.
                        ' Without it, colours picked while that style is active reach only the
                        ' active copy.
                        Case 0
                            ' ToHtml gives "#RRGGBB" for a colour built from numbers. For example,
                            ' Color.FromArgb(0, 112, 192) gives "#0070C0". The alpha channel is
                            ' dropped, so FromArgb(128, 0, 112, 192) also gives "#0070C0" and the
                            ' transparency is lost. A known colour comes back as its name, such as
                            ' "Red" for Color.Red. A system colour comes back as a lower-case
                            ' system name, such as "buttonface" for SystemColors.Control. Code
                            ' that reads these settings must accept names as well as hex, as
                            ' ColorTranslator.FromHtml does.
                            My.Settings.Table0BorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        ' Worked example: ActiveStyle 1, index 21, Pos 0 and Btn.BackColor set to
                        ' Color.Red. This line stores "Red" in Table1BorderColorCategoryTotal(0),
                        ' and the line after the inner Select stores "Red" in
                        ' TableActiveBorderColorCategoryTotal(0). The Table0, Table2, Table3 and
                        ' Table4 settings for this element keep the values they had.
                        Case 1
                            My.Settings.Table1BorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        ' A colour built from numbers is stored as hex even when its channels
                        ' match a named colour. FromArgb(255, 0, 0) gives "#FF0000", while
                        ' Color.Red gives "Red". The same visible colour can therefore sit in
                        ' these settings as two different strings. Comparing the stored text does
                        ' not tell whether two stored colours look the same.
                        Case 2
                            My.Settings.Table2BorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        ' ToHtml has one spelling exception among named colours: Color.LightGray
                        ' is written as "LightGrey". Other known colours come back under their own
                        ' Name. ColorTranslator.FromHtml accepts that spelling too, so a round
                        ' trip through these settings still yields light grey.
                        Case 3
                            My.Settings.Table3BorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        ' Case 4 is the last numbered style for every element. Each of the 35
                        ' element cases names five numbered settings plus one TableActive setting,
                        ' so the method can reach 210 setting names. A single call writes at most
                        ' two of them: one numbered target and the active copy.
                        Case 4
                            ' Color.Transparent is a known colour, so it is stored by name as
                            ' "Transparent". Read back through FromHtml, it keeps its zero alpha.
                            ' A numeric colour with the same channels would lose that alpha.
                            My.Settings.Table4BorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' This runs after the inner Select whatever ActiveStyle holds, so the active
                    ' copy always follows the latest pick for this element. Worked example: index
                    ' 15, ChartStyleActiveIndex 2, Pos 1 and a back colour of FromArgb(0, 112,
                    ' 192). That sets both Table2BorderColorData1(1) and
                    ' TableActiveBorderColorData1(1) to "#0070C0".
                    My.Settings.TableActiveBorderColorCategoryTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 22 is the total row of Data1 and writes the Data1Total settings. Index 15
                ' writes the plain Data1 settings. The two are separate values, so a colour set on
                ' one never shows on the other.
                Case 22 'Table_Data1_Total
                    ' Worked example for the Data1 total row: index 22, ActiveStyle 0, Pos 2 and
                    ' FromArgb(255, 255, 0). That stores "#FFFF00" in
                    ' Table0BorderColorData1Total(2) and in TableActiveBorderColorData1Total(2).
                    ' Slot 2 of the plain Data1 settings at index 15 keeps its old value.
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' Btn.BackColor is read again here rather than reused from the numbered line.
                    ' Nothing between the two reads changes it, so both settings get the same
                    ' text. If Btn is Nothing, the first read of BackColor throws and the catch
                    ' logs it. No setting for this element is written, whichever line made that
                    ' first read.
                    My.Settings.TableActiveBorderColorData1Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' The Data2 total row follows the same two-step write as index 22, and only the
                ' element suffix in the names differs. When a branch is built by copying a
                ' neighbour, both the five numbered names and the active name need the new suffix.
                ' Otherwise the colour lands on the neighbouring element.
                Case 23 'Table_Data2_Total
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' Select Case runs at most one branch, so this call writes no other element,
                    ' even where several items in CbxSettings have similar names. Colouring two
                    ' elements alike takes two calls, each made with a different selection.
                    My.Settings.TableActiveBorderColorData2Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Worked example for the Data3 total row: ActiveStyle 3, Pos 0 and Color.White.
                ' That stores "White" in Table3BorderColorData3Total(0) and in
                ' TableActiveBorderColorData3Total(0).
                Case 24 'Table_Data3_Total
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' Calling again with the same colour, index, style and Pos writes the same
                    ' text to the same two settings. Repeated calls therefore change nothing after
                    ' the first, and a duplicate click does no harm.
                    My.Settings.TableActiveBorderColorData3Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 25 writes the Data4 total row. Pos picks one slot within each setting, and
                ' only that slot changes. Border colours held at other slots of the same settings
                ' are left as they were, so each slot can be set one call at a time.
                Case 25 'Table_Data4_Total
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' The method reads Btn.BackColor but never sets it. The caller has to give Btn
                    ' its new colour before this call. Otherwise the colour the button held before
                    ' is what gets stored.
                    My.Settings.TableActiveBorderColorData4Total(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' ABS and REL each have their own setting names in every group: body, total, grand
                ' total, header and header gap. A colour for one is never copied to the other.
                Case 26 'Table_Data_ABS_Total
                    ' Worked example for the ABS total row: ActiveStyle 4, Pos 1 and FromArgb(0,
                    ' 0, 0). "#000000" goes to Table4BorderColorDataABSTotal(1) and to
                    ' TableActiveBorderColorDataABSTotal(1). Even though the channels match black,
                    ' the text is hex, not "Black".
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' The method returns nothing and passes no error on to the caller. A caller
                    ' cannot tell from the call whether this line ran. Reading
                    ' TableActiveBorderColorDataABSTotal(Pos) back afterwards is the way to see
                    ' the result.
                    My.Settings.TableActiveBorderColorDataABSTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 27 ends the total block. Every block of seven runs Category, Data1 to
                ' Data4, ABS and REL in that order, so the same element is seven places further on
                ' in each later block. Data1, for example, is 1 as a header, 8 as a header gap, 15
                ' in the body, 22 in totals and 29 in grand totals.
                Case 27 'Table_Data_REL_Total
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' Nothing in this method copies a numbered style into the TableActive settings
                    ' or back. When ChartStyleActiveIndex changes, this method does nothing to
                    ' bring the active values in line with the newly chosen style.
                    My.Settings.TableActiveBorderColorDataRELTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' The grand-total cases, 28 to 34, match the total cases, 21 to 27, one for one
                ' and in the same element order. Each writes its own GrandTotal setting, never the
                ' Total one.
                Case 28 'Table_Category_GrandTotal
                    ' Worked example for the category grand total: index 28, ActiveStyle 2, Pos 0
                    ' and Color.Navy. That stores "Navy" in Table2BorderColorCategoryGrandTotal(0)
                    ' and in TableActiveBorderColorCategoryGrandTotal(0). The category total at
                    ' index 21 is not touched.
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorCategoryGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Data1 appears at 15, 22 and 29 in the body, total and grand-total blocks. Each
                ' of those indexes writes its own setting names, ending in Data1, Data1Total or
                ' Data1GrandTotal. Giving all three rows one border colour takes three calls with
                ' three different selections.
                Case 29 'Table_Data1_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData1GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Every branch runs the same ToHtml conversion on Btn.BackColor, and only the
                ' destination name changes. The stored text format is therefore the same across
                ' all 35 elements and all five numbered styles.
                Case 30 'Table_Data2_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData2GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' The grand-total cases can be chosen only when CbxSettings holds at least 35
                ' items. SelectedIndex never goes past the last item, so with a shorter list these
                ' branches are never reached.
                Case 31 'Table_Data3_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData3GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Worked example for the Data4 grand total: ActiveStyle 0, Pos 4 and FromArgb(192,
                ' 0, 0). That stores "#C00000" in Table0BorderColorData4GrandTotal(4) and in
                ' TableActiveBorderColorData4GrandTotal(4).
                Case 32 'Table_Data4_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData4GrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' ABS and REL grand totals close the last block of seven. An element added to
                ' CbxSettings after index 34 needs a new outer Case with its own five numbered
                ' names and one active name. Without that Case, picking it stores nothing.
                Case 33 'Table_Data_ABS_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorDataABSGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Worked example for the REL grand total: ActiveStyle 3, Pos 2 and Color.Black.
                ' That stores "Black" in Table3BorderColorDataRELGrandTotal(2) and in
                ' TableActiveBorderColorDataRELGrandTotal(2). The ABS grand total at index 33
                ' keeps its slot 2.
                Case 34 'Table_Data_REL_GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorDataRELGrandTotal(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Case 0 sits among the higher cases but is the first item of the list, the header
                ' category. It writes HeaderCategory, which is a different setting from Category
                ' (index 14) and HeaderGapCategory (index 7).
                Case 0 'Table_Header_Category 
                    ' Index 0 is an ordinary label, so selecting the first item is a valid pick,
                    ' and only -1 means nothing is selected. Worked example: ActiveStyle 4, Pos 0
                    ' and Color.Gray store "Gray" in Table4BorderColorHeaderCategory(0) and in
                    ' TableActiveBorderColorHeaderCategory(0).
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 14 writes Category, the plain body cell of the category column. It is
                ' separate from the header and total versions of the same column.
                Case 14 'Table_Category 
                    ' The category body row at 14 sits seven after the category header gap at 7
                    ' and seven before the category total at 21. Each of the three writes its own
                    ' names, so their border colours are set independently.
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 15 'Table_Data1 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' The Data2 body setting is reached only through index 16. The header for the same
                ' column is index 2 and its header gap is index 9, each with its own names. All
                ' three can hold different colours at the same Pos.
                Case 16 'Table_Data2 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Worked example for the Data3 body row: ActiveStyle 1, Pos 3 and FromArgb(128,
                ' 128, 128). That stores "#808080" in Table1BorderColorData3(3). Color.Gray has
                ' the same channels but would be stored as "Gray".
                Case 17 'Table_Data3 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 18 is the last numbered data column in the body block. Index 19 follows
                ' with the ABS column, so the four numbered columns always occupy the four places
                ' after the category in each block.
                Case 18 'Table_Data4 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorData4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' ABS has a separate setting in every block: header 5, header gap 12, body 19,
                ' total 26 and grand total 33. Setting the body ABS border here leaves the other
                ' four ABS settings as they were.
                Case 19 'Table_Data_ABS 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorDataABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' REL likewise appears at 6, 13, 20, 27 and 34. Index 20 changes only the body REL
                ' names. Example: ActiveStyle 2, Pos 1 and Color.White store "White" in
                ' Table2BorderColorDataREL(1) and in the active copy.
                Case 20 'Table_Data_REL 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorDataREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Indexes 1 to 4 are the numbered headers, matching Data1 to Data4 of the body.
                ' Each header keeps its own border colour apart from its column.
                Case 1 ' Header1 
                    ' Worked example for the first numbered header: ActiveStyle 0, Pos 2 and
                    ' FromArgb(0, 128, 0). That stores "#008000" in Table0BorderColorHeader1(2)
                    ' and in TableActiveBorderColorHeader1(2). The Data1 body setting at index 15
                    ' is unchanged.
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeader1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 2 ' Header2
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeader2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Headers 3 and 4 follow the same shape as headers 1 and 2. Each header index
                ' writes only its own Header name, so picking Header3 never changes Header4, even
                ' at the same Pos.
                Case 3 ' Header3
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeader3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 4 ' Header4
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeader4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' HeaderABS at index 5 is the ABS column's header. Its header gap is seven further
                ' on at 12, so the header and the gap below it are coloured by separate picks.
                Case 5 ' HeaderABS 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 6 ' HeaderREL 
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Indexes 7 to 13 are the header gaps, in the same element order as the headers 0
                ' to 6. Each gap case writes its own HeaderGap setting, apart from the header with
                ' the same suffix.
                Case 7 ' HeaderGapCategory
                    ' Worked example for the category header gap: ActiveStyle 1, Pos 0 and
                    ' Color.Navy. That stores "Navy" in Table1BorderColorHeaderGapCategory(0) and
                    ' in TableActiveBorderColorHeaderGapCategory(0). HeaderCategory at index 0
                    ' keeps its value.
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGapCategory(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 8 ' HeaderGap1
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGap1(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Each header gap index is the matching header index plus 7. HeaderGap2 is
                ' therefore 9, because Header2 is 2. Moving a header item in CbxSettings without
                ' moving its gap breaks that pairing for any code that relies on it.
                Case 9 ' HeaderGap2
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGap2(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 10 ' HeaderGap3
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGap3(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                Case 11 ' HeaderGap4
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGap4(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Worked example for the ABS header gap: ActiveStyle 3, Pos 1 and FromArgb(255,
                ' 255, 255). That stores "#FFFFFF" in Table3BorderColorHeaderGapABS(1) and in the
                ' active copy, not "White", because the colour was built from numbers.
                Case 12 ' HeaderGapABS
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    My.Settings.TableActiveBorderColorHeaderGapABS(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

                ' Index 13 is the last label, so nothing in the list can go past 34 and still be
                ' stored.
                Case 13 ' HeaderGapREL
                    Select Case ActiveStyle
                        Case 0
                            My.Settings.Table0BorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 1
                            My.Settings.Table1BorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 2
                            My.Settings.Table2BorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 3
                            My.Settings.Table3BorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                        Case 4
                            My.Settings.Table4BorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)
                    End Select
                    ' After this line control leaves both Selects and reaches End Try with nothing
                    ' left to run. The method raises no event and redraws no control, so anything
                    ' showing these colours is not refreshed by this call.
                    My.Settings.TableActiveBorderColorHeaderGapREL(Pos) = System.Drawing.ColorTranslator.ToHtml(Btn.BackColor)

            End Select

        Catch ex As Exception
            ' Any exception ends the method here and is only logged, never rethrown. The caller
            ' and the user see no error, and Btn is not reset here. Its colour may then differ
            ' from what the settings hold. Writes that finished before the throw are kept.
            Log.Error(ex, "Error in BorderColorSETUP proc")
        End Try
    End Sub

#End Region

End Class
