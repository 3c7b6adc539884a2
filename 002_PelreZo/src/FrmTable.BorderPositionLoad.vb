Imports System.Data.SQLite
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.PowerPoint
Imports MsgBox
Imports PelreZo.FrmTable
Imports Microsoft.Office.Core
Imports RibbonPresenter.Panels
Imports RibbonPresenter.Controls
Imports Wpf.Ui.Demo.Helpers
Imports RibbonPresenter
Imports Wpf.Ui.Demo.ViewModels

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one stored border-position flag into Check. Three keys pick the flag: the area chosen
    ''' in CbxSettings, the active saved style (0 to 4), and Pos, an index into that area's stored
    ''' setting. It only reads settings and never writes them back. When no branch matches, the box
    ''' keeps the value it already had. If Check is Nothing, the failure is logged like any other.
    ''' </summary>
    Private Sub BorderPositionRETURN(ByVal Check As System.Windows.Forms.CheckBox, ByVal Pos As Integer)
        ' Only one Checked assignment can run in any call, so a failure anywhere inside this Try
        ' never leaves a partly applied load: the single box either takes its new value or keeps
        ' the one it had.
        Try
            ' The style slot is read once per call from ChartStyleActiveIndex, so every branch
            ' below follows that one setting. A value outside 0 to 4 matches no inner Case and
            ' leaves the box untouched.
            Dim ActiveStyle = My.Settings.ChartStyleActiveIndex
            ' Each SelectedIndex from 0 to 34 stands for a fixed area by position alone.
            ' Inserting, removing or reordering items in CbxSettings silently moves every later
            ' area onto another setting. The indexes run in five groups of seven: header, header
            ' gap, body, total and grand total. Each group is ordered Category, 1, 2, 3, 4, ABS,
            ' REL. For example, 29 = 4 * 7 + 1 gives Data1GrandTotal, and 17 = 2 * 7 + 3 gives
            ' Data3. SelectedIndex -1, when nothing is picked, and anything above 34 match no Case
            ' and change nothing.
            Select Case CbxSettings.SelectedIndex
                ' Indexes 21 to 27 are the total areas, group 3 of the seven-per-group layout.
                ' Select Case matches by value, so the order of the Cases in the source does not
                ' matter.
                Case 21
                    'CategoryTotal
                    Select Case ActiveStyle
                        ' Every inner block uses the same order, so style slot n always reads the
                        ' Table n property of the current area. A new area needs all five
                        ' branches, or some styles will silently show nothing for it.
                        Case 0
                            ' Pos is used directly as the index into the stored setting. With
                            ' ActiveStyle 0 and Pos 2 this reads element 2 of
                            ' Table0BorderPositionCategoryTotal. If Pos is past the end, or the
                            ' element cannot be read, the exception lands in the Catch below and
                            ' the box keeps its old state. Assigning a different value to Checked
                            ' raises the box's CheckedChanged event, so any handler on it runs
                            ' during this load.
                            Check.Checked = My.Settings.Table0BorderPositionCategoryTotal(Pos)
                        ' Style slot 1 reads the Table1 family. The same Pos selects the same
                        ' element number in whichever family is chosen, so only the setting name
                        ' differs between these five branches.
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionCategoryTotal(Pos)
                        ' A worked trace: SelectedIndex 21, ActiveStyle 2 and Pos 3 reach this
                        ' line and read element 3 of Table2BorderPositionCategoryTotal into Check.
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionCategoryTotal(Pos)
                        ' The element read here is handed straight to Checked, so it has to be
                        ' usable as a Boolean. If it cannot be converted, the assignment throws
                        ' and the Catch below logs it.
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionCategoryTotal(Pos)
                        ' Slot 4 is the highest style handled. A ChartStyleActiveIndex of 5 passes
                        ' through this inner Select with no assignment and no log entry, so
                        ' nothing shows that the load was skipped.
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionCategoryTotal(Pos)
                    End Select
                ' 22 = 3 * 7 + 1 is offset 1 of the total group, so this branch serves Data1Total.
                ' The indexes 23 to 27 that follow carry offsets 2 to 6 of the same group.
                Case 22
                    'Data1Total
                    Select Case ActiveStyle
                        ' My.Settings returns the values held in memory for this run, so a flag
                        ' changed elsewhere in the program is seen here even if it has not been
                        ' saved yet.
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData1Total(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData1Total(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData1Total(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData1Total(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData1Total(Pos)
                    End Select
                ' 23 = 3 * 7 + 2 selects Data2Total. Subtracting 7 gives 16, the body area Data2
                ' that holds the same column one group earlier.
                Case 23
                    'Data2Total
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData2Total(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData2Total(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData2Total(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData2Total(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData2Total(Pos)
                    End Select
                ' 24 = 3 * 7 + 3 selects Data3Total. SelectedIndex 24, ActiveStyle 3 and Pos 1
                ' reach the branch that reads element 1 of Table3BorderPositionData3Total.
                Case 24
                    'Data3Total
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData3Total(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData3Total(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData3Total(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData3Total(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData3Total(Pos)
                    End Select
                ' 25 = 3 * 7 + 4 selects Data4Total, the last numbered data column in the total
                ' group before its ABS and REL areas.
                Case 25
                    'Data4Total
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData4Total(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData4Total(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData4Total(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData4Total(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData4Total(Pos)
                    End Select
                ' 26 = 3 * 7 + 5 lands on offset 5, which each group gives to its ABS area. Here
                ' that area is DataABSTotal.
                Case 26
                    'DataABSTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataABSTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionDataABSTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionDataABSTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataABSTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataABSTotal(Pos)
                    End Select
                ' 27 = 3 * 7 + 6 closes the total group with DataRELTotal. Index 28 opens the
                ' grand totals rather than adding another total area.
                Case 27
                    'DataRELTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataRELTotal(Pos)
                        Case 1
                            ' With ActiveStyle 1 this reads Table1BorderPositionDataRELTotal. Its
                            ' neighbours in the other slots are separate settings, so a flag
                            ' stored for one style never shows up under another.
                            Check.Checked = My.Settings.Table1BorderPositionDataRELTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionDataRELTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataRELTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataRELTotal(Pos)
                    End Select
                ' Indexes 28 to 34 are the grand total areas, group 4, in the same Category, 1 to
                ' 4, ABS, REL order as the totals above.
                Case 28
                    'CategoryGrandTotal
                    Select Case ActiveStyle
                        ' The grand total settings are separate families from the total ones. A
                        ' flag set for CategoryTotal at index 21 is not visible here at index 28,
                        ' even with the same style and Pos.
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionCategoryGrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionCategoryGrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionCategoryGrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionCategoryGrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionCategoryGrandTotal(Pos)
                    End Select
                ' Data1GrandTotal sits exactly seven indexes after Data1Total at 22. That
                ' seven-step links each area to its counterpart in the next group.
                Case 29
                    'Data1GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData1GrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData1GrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData1GrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData1GrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData1GrandTotal(Pos)
                    End Select
                ' 30 = 4 * 7 + 2 selects Data2GrandTotal. Its total counterpart is 30 - 7 = 23,
                ' Data2Total.
                Case 30
                    'Data2GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData2GrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData2GrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData2GrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData2GrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData2GrandTotal(Pos)
                    End Select
                ' 31 = 4 * 7 + 3 selects Data3GrandTotal, the grand total counterpart of
                ' Data3Total at 24.
                Case 31
                    'Data3GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData3GrandTotal(Pos)
                        Case 1
                            ' A worked trace: SelectedIndex 31, ActiveStyle 1 and Pos 2 read
                            ' element 2 of Table1BorderPositionData3GrandTotal. The same Pos with
                            ' SelectedIndex 24 would read element 2 of
                            ' Table1BorderPositionData3Total instead.
                            Check.Checked = My.Settings.Table1BorderPositionData3GrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData3GrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData3GrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData3GrandTotal(Pos)
                    End Select
                ' 32 = 4 * 7 + 4 selects Data4GrandTotal.
                Case 32
                    'Data4GrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData4GrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData4GrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData4GrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData4GrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData4GrandTotal(Pos)
                    End Select
                ' 33 = 4 * 7 + 5 is the grand total group's ABS offset, so it selects
                ' DataABSGrandTotal.
                Case 33
                    'DataABSGrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataABSGrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionDataABSGrandTotal(Pos)
                        Case 2
                            ' A worked trace: SelectedIndex 33, ActiveStyle 2 and Pos 0 read
                            ' element 0 of Table2BorderPositionDataABSGrandTotal.
                            Check.Checked = My.Settings.Table2BorderPositionDataABSGrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataABSGrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataABSGrandTotal(Pos)
                    End Select
                ' 34 = 4 * 7 + 6 is the highest index handled. Five groups of seven give the valid
                ' range 0 to 34, 35 entries in all.
                Case 34
                    'DataRELGrandTotal
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataRELGrandTotal(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionDataRELGrandTotal(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionDataRELGrandTotal(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataRELGrandTotal(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataRELGrandTotal(Pos)
                    End Select
                ' Index 0 opens the header group (0 to 6). Its Case sits after the totals here but
                ' still matches only SelectedIndex 0.
                Case 0
                    'HeaderCategory
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderCategory(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderCategory(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderCategory(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderCategory(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderCategory(Pos)
                    End Select
                ' Indexes 14 to 20 are the body areas, group 2. Offset 0 is Category and offsets 1
                ' to 6 are Data1 to DataREL.
                Case 14
                    'Category
                    Select Case ActiveStyle
                        ' Category at 14 = 2 * 7 + 0 and HeaderCategory at index 0 share offset 0
                        ' but sit two groups apart, and each reads its own family of settings.
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionCategory(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionCategory(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionCategory(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionCategory(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionCategory(Pos)
                    End Select
                ' 15 = 2 * 7 + 1 gives Data1 in the body group. The same offset 1 gives Header1 at
                ' 1, HeaderGap1 at 8, Data1Total at 22 and Data1GrandTotal at 29.
                Case 15
                    'Data1
                    Select Case ActiveStyle
                        Case 0
                            ' Body areas follow the same style mapping as the others: slot 0 here
                            ' reads Table0BorderPositionData1 at element Pos.
                            Check.Checked = My.Settings.Table0BorderPositionData1(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData1(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData1(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData1(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData1(Pos)
                    End Select
                ' 16 = 2 * 7 + 2 selects Data2.
                Case 16
                    'Data2
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData2(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData2(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData2(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData2(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData2(Pos)
                    End Select
                ' Data3 at 17 has its header, header gap, total and grand total counterparts at 3,
                ' 10, 24 and 31, each 7 apart.
                Case 17
                    'Data3
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionData3(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData3(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData3(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData3(Pos)
                        Case 4
                            ' With ActiveStyle 4 and Pos 0 this reads element 0 of
                            ' Table4BorderPositionData3, the last style slot for this area.
                            Check.Checked = My.Settings.Table4BorderPositionData3(Pos)
                    End Select
                ' 18 = 2 * 7 + 4 selects Data4.
                Case 18
                    'Data4
                    Select Case ActiveStyle
                        Case 0
                            ' If Pos is negative, reading the element throws and the Catch logs
                            ' it. Check keeps its previous state, so a bad Pos leaves no visible
                            ' sign in the dialog.
                            Check.Checked = My.Settings.Table0BorderPositionData4(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionData4(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionData4(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionData4(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionData4(Pos)
                    End Select
                ' 19 = 2 * 7 + 5 selects DataABS, the body group's ABS area.
                Case 19
                    'DataABS
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataABS(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionDataABS(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionDataABS(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataABS(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataABS(Pos)
                    End Select
                ' 20 = 2 * 7 + 6 is the last body area. The next index, 21, starts the total
                ' group.
                Case 20
                    'DataREL
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionDataREL(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionDataREL(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionDataREL(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionDataREL(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionDataREL(Pos)
                    End Select
                ' Header1 to HeaderREL fill offsets 1 to 6 of group 0, right after HeaderCategory
                ' at index 0.
                Case 1
                    'Header1
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeader1(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeader1(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeader1(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeader1(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeader1(Pos)
                    End Select
                ' 2 = 0 * 7 + 2 selects Header2. Header indexes equal their offsets because the
                ' header group starts at 0.
                Case 2
                    'Header2
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeader2(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeader2(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeader2(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeader2(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeader2(Pos)
                    End Select
                ' Index 3 is Header3, offset 3 of the header group. The body area Data3 sits two
                ' groups later at 17.
                Case 3
                    'Header3
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeader3(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeader3(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeader3(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeader3(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeader3(Pos)
                    End Select
                ' Index 4 is Header4. Its header gap counterpart is 4 + 7 = 11.
                Case 4
                    'Header4
                    Select Case ActiveStyle
                        Case 0
                            ' A worked trace: SelectedIndex 4, ActiveStyle 0 and Pos 1 read
                            ' element 1 of Table0BorderPositionHeader4.
                            Check.Checked = My.Settings.Table0BorderPositionHeader4(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeader4(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeader4(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeader4(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeader4(Pos)
                    End Select
                ' Index 5 is HeaderABS. Offset 5 is the ABS area in each group: 5, 12, 19, 26 and
                ' 33.
                Case 5
                    'HeaderABS
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderABS(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderABS(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderABS(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderABS(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderABS(Pos)
                    End Select
                ' Index 6 is HeaderREL, the last header area. Offset 6 is the REL area in each
                ' group: 6, 13, 20, 27 and 34.
                Case 6
                    'HeaderREL
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderREL(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderREL(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderREL(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderREL(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderREL(Pos)
                    End Select
                ' Indexes 7 to 13 are the header gap areas, group 1, ordered like the header group
                ' they follow.
                Case 7
                    'HeaderGapCategory
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGapCategory(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGapCategory(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGapCategory(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGapCategory(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGapCategory(Pos)
                    End Select
                ' 8 = 1 * 7 + 1 selects HeaderGap1, the header gap counterpart of Header1 at index
                ' 1.
                Case 8
                    'HeaderGap1
                    Select Case ActiveStyle
                        Case 0
                            ' The header gap families are distinct from the header ones, so
                            ' HeaderGap1 flags never load for Header1 even at the same style and
                            ' Pos.
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGap1(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGap1(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGap1(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGap1(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGap1(Pos)
                    End Select
                ' 9 = 1 * 7 + 2 selects HeaderGap2.
                Case 9
                    'HeaderGap2
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGap2(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGap2(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGap2(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGap2(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGap2(Pos)
                    End Select
                ' 10 = 1 * 7 + 3 selects HeaderGap3.
                Case 10
                    'HeaderGap3
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGap3(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGap3(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGap3(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGap3(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGap3(Pos)
                    End Select
                ' 11 = 1 * 7 + 4 selects HeaderGap4.
                Case 11
                    'HeaderGap4
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGap4(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGap4(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGap4(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGap4(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGap4(Pos)
                    End Select
                ' 12 = 1 * 7 + 5 selects HeaderGapABS.
                Case 12
                    'HeaderGapABS
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGapABS(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGapABS(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGapABS(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGapABS(Pos)
                        Case 4
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGapABS(Pos)
                    End Select
                ' 13 = 1 * 7 + 6 selects HeaderGapREL, the last header gap area. Index 14 begins
                ' the body group.
                Case 13
                    'HeaderGapREL
                    Select Case ActiveStyle
                        Case 0
                            Check.Checked = My.Settings.Table0BorderPositionHeaderGapREL(Pos)
                        Case 1
                            Check.Checked = My.Settings.Table1BorderPositionHeaderGapREL(Pos)
                        Case 2
                            Check.Checked = My.Settings.Table2BorderPositionHeaderGapREL(Pos)
                        Case 3
                            Check.Checked = My.Settings.Table3BorderPositionHeaderGapREL(Pos)
                        Case 4
                            ' This is the last branch of the table. The outer Select has no Case
                            ' Else, so an unmatched area or style falls out here silently, with no
                            ' log entry.
                            Check.Checked = My.Settings.Table4BorderPositionHeaderGapREL(Pos)
                    End Select
            End Select
        Catch ex As Exception
            ' Catching every exception keeps a bad index, an unreadable setting or a missing
            ' control from escaping into the dialog. The caller gets no signal, and the only trace
            ' is this log entry.
            Log.Error(ex, "Error in BorderPositionRETURN proc")
        End Try
    End Sub

End Class
