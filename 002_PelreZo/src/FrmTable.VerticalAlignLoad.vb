Imports NLog
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports ObroVik.PP


Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the stored vertical font alignment for the table element chosen in CbxSettings, under
    ''' the style given by ChartStyleActiveIndex, and shows it in CbxFontAlignVertical. Settings are
    ''' only read here, never written. Each call makes at most one assignment, so a failure leaves
    ''' nothing half-updated.
    ''' </summary>
    Private Sub FontVerAlignRETURN()

        ' The Try also covers the settings reads and any exception thrown by a
        ' SelectedIndexChanged handler on CbxFontAlignVertical, because those handlers run inside
        ' the assignment itself. Either kind of failure reaches the Catch and is logged. The outer
        ' Select Case evaluates CbxSettings.SelectedIndex once, and the style index is copied into
        ' a local. So a handler that changes either value during the assignment cannot switch this
        ' call to another branch.
        Try
            ' This picks which of the five per-style setting groups, Table0 to Table4, is read. A
            ' value outside 0 to 4 matches no inner case, so the alignment box is left unchanged
            ' and no error is raised. Supporting a sixth style needs a Case 5 in every inner
            ' block.
            Dim styleIndex As Integer = My.Settings.ChartStyleActiveIndex

            ' The case values are item positions in CbxSettings, so inserting, removing or
            ' reordering its items shifts every mapping below. Positions 7 to 13 have no branch,
            ' and neither does -1 for no selection. For these values the alignment box keeps
            ' whatever it showed before. Branch order has no effect, since each value matches one
            ' case only.
            Select Case CbxSettings.SelectedIndex
                ' Positions 21 to 27 are the Total rows and follow the same element order as 14 to
                ' 20, seven places later. For example 23 is 21 plus 2 and reads the Data2Total
                ' settings, just as 16 is 14 plus 2 and reads Data2.
                Case 21 : Select Case styleIndex
                        ' Assigning SelectedIndex raises SelectedIndexChanged on
                        ' CbxFontAlignVertical whenever the value differs, so its handlers run
                        ' while the stored value is being loaded. The stored integer must be -1 or
                        ' a valid item position in that box. Anything else throws
                        ' ArgumentOutOfRangeException, which lands in the Catch below and leaves
                        ' the previous selection in place.
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerCategoryTotal
                        ' Each inner case pairs a style number with the setting group of the same
                        ' number, so Case 1 reads Table1 and so on. A mismatched pair would load
                        ' another style's value with no error, so check the digit in both places
                        ' when editing a row.
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerCategoryTotal
                        ' Only the row that matches both selectors is evaluated. Settings for
                        ' other styles and elements are not read during this call.
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerCategoryTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerCategoryTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerCategoryTotal
                    End Select
                ' Position 22 is Data1 in the Total block, which is 21 plus 1 and also body
                ' position 15 plus 7. With style 3 active it reads
                ' Table3FontAlignmentVerData1Total.
                Case 22 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData1Total
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData1Total
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData1Total
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData1Total
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData1Total
                    End Select
                ' Each Total position is also its header position plus 21, since headers sit 14
                ' below the body and totals sit 7 above it. Here Header2 at 2 plus 21 gives 23.
                Case 23 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData2Total
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData2Total
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData2Total
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData2Total
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData2Total
                    End Select
                ' Position 24, Data3 in the Total block, is body position 17 plus 7. Its
                ' GrandTotal counterpart is 31.
                Case 24 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData3Total
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData3Total
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData3Total
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData3Total
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData3Total
                    End Select
                ' Position 25, Data4 in the Total block, is body position 18 plus 7. It pairs with
                ' GrandTotal position 32.
                Case 25 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData4Total
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData4Total
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData4Total
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData4Total
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData4Total
                    End Select
                ' Position 26 reads DataABSTotal, the sixth entry of the Total block. That is 21
                ' plus 5, matching body DataABS at 19.
                Case 26 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataABSTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataABSTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataABSTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataABSTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataABSTotal
                    End Select
                ' Position 27, DataRELTotal, closes the Total block. The next position, 28, starts
                ' the GrandTotal block with Category again.
                Case 27 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataRELTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataRELTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataRELTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataRELTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataRELTotal
                    End Select
                ' Positions 28 to 34 are the GrandTotal rows, seven places after the Total rows.
                ' For example 30 is 28 plus 2 and reads Data2GrandTotal, while 23 reads
                ' Data2Total.
                Case 28 : Select Case styleIndex
                        ' Each GrandTotal position is its body position plus 14, so Category at 14
                        ' maps to 28 here. With style 0 the value comes from
                        ' Table0FontAlignmentVerCategoryGrandTotal.
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerCategoryGrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerCategoryGrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerCategoryGrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerCategoryGrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerCategoryGrandTotal
                    End Select
                ' Position 29 is Data1GrandTotal, which is 28 plus 1, or Total position 22 plus 7.
                ' With style 0 it reads Table0FontAlignmentVerData1GrandTotal.
                Case 29 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData1GrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData1GrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData1GrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData1GrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData1GrandTotal
                    End Select
                Case 30 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData2GrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData2GrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData2GrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData2GrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData2GrandTotal
                    End Select
                ' Position 31 reads Data3GrandTotal, which is 28 plus 3 and seven places after
                ' Data3Total at 24.
                Case 31 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData3GrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData3GrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData3GrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData3GrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData3GrandTotal
                    End Select
                ' Position 32 reads Data4GrandTotal. It is seven places after Data4Total at 25 and
                ' fourteen after body Data4 at 18.
                Case 32 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData4GrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData4GrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData4GrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData4GrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData4GrandTotal
                    End Select
                ' Position 33 reads DataABSGrandTotal, which is 28 plus 5. It is the GrandTotal
                ' counterpart of HeaderABS at 5, since 5 plus 28 gives 33.
                Case 33 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataABSGrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataABSGrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataABSGrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataABSGrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataABSGrandTotal
                    End Select
                ' Position 34, DataRELGrandTotal, is the highest position handled. Any larger
                ' SelectedIndex matches no case and leaves the alignment box as it was.
                Case 34 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataRELGrandTotal
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataRELGrandTotal
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataRELGrandTotal
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataRELGrandTotal
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataRELGrandTotal
                    End Select
                ' Position 0 is the category header. Together with positions 1 to 6 it forms the
                ' header block: Header1 to Header4, then HeaderABS and HeaderREL.
                Case 0 : Select Case styleIndex
                        ' The two zeros here come from different selectors. The outer 0 is the
                        ' CbxSettings position of the category header, and this inner 0 is the
                        ' style, so this row reads Table0FontAlignmentVerHeaderCategory.
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeaderCategory
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeaderCategory
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeaderCategory
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeaderCategory
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeaderCategory
                    End Select
                ' Positions 14 to 20 are the body elements in the order Category, Data1 to Data4,
                ' DataABS, DataREL. The Total and GrandTotal blocks repeat this order, so a new
                ' element needs a matching case in all three blocks.
                Case 14 : Select Case styleIndex
                        ' Category at body position 14 is the base of its column. Its header is at
                        ' 0, its Total at 21 and its GrandTotal at 28.
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerCategory
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerCategory
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerCategory
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerCategory
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerCategory
                    End Select
                ' Data1 at 15 lines up with Header1 at 1, Data1Total at 22 and Data1GrandTotal at
                ' 29. Changing one of these settings names without the others breaks that pattern
                ' for this element only.
                Case 15 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData1
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData1
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData1
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData1
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData1
                    End Select
                ' Data2 at 16 lines up with Header2 at 2, Data2Total at 23 and Data2GrandTotal at
                ' 30.
                Case 16 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData2
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData2
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData2
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData2
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData2
                    End Select
                ' Data3 at 17 lines up with Header3 at 3, Data3Total at 24 and Data3GrandTotal at
                ' 31.
                Case 17 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData3
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData3
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData3
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData3
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData3
                    End Select
                ' Data4 at 18 lines up with Header4 at 4, Data4Total at 25 and Data4GrandTotal at
                ' 32.
                Case 18 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerData4
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerData4
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerData4
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerData4
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerData4
                    End Select
                ' DataABS at 19 lines up with DataABSTotal at 26 and DataABSGrandTotal at 33.
                Case 19 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataABS
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataABS
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataABS
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataABS
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataABS
                    End Select
                ' DataREL at 20 is the last body element. Its header is at 6, its Total at 27 and
                ' its GrandTotal at 34.
                Case 20 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerDataREL
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerDataREL
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerDataREL
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerDataREL
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerDataREL
                    End Select
                ' Header positions are the matching body positions minus 14. For example Data1 at
                ' 15 gives Header1 at 1, DataABS at 19 gives HeaderABS at 5, and Category at 14
                ' gives HeaderCategory at 0.
                Case 1 : Select Case styleIndex
                        ' Header1 at position 1 is one place after the category header, just as
                        ' Data1 at 15 is one place after Category at 14. With style 0 it reads
                        ' Table0FontAlignmentVerHeader1.
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeader1
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeader1
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeader1
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeader1
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeader1
                    End Select
                ' Header2 at 2 corresponds to Data2 at 16, since 2 plus 14 gives 16.
                Case 2 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeader2
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeader2
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeader2
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeader2
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeader2
                    End Select
                ' Header3 at 3 corresponds to Data3 at 17 and Data3Total at 24.
                Case 3 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeader3
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeader3
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeader3
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeader3
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeader3
                    End Select
                ' Header4 at 4 corresponds to Data4 at 18 and Data4GrandTotal at 32.
                Case 4 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeader4
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeader4
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeader4
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeader4
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeader4
                    End Select
                ' HeaderABS at 5 also pairs with DataABSTotal at 26, since 5 plus 21 gives 26.
                Case 5 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeaderABS
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeaderABS
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeaderABS
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeaderABS
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeaderABS
                    End Select
                ' HeaderREL at 6 is the last header position. The next position with a branch is
                ' 14, where the body block starts.
                Case 6 : Select Case styleIndex
                        Case 0 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table0FontAlignmentVerHeaderREL
                        Case 1 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table1FontAlignmentVerHeaderREL
                        Case 2 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table2FontAlignmentVerHeaderREL
                        Case 3 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table3FontAlignmentVerHeaderREL
                        Case 4 : CbxFontAlignVertical.SelectedIndex = My.Settings.Table4FontAlignmentVerHeaderREL
                    End Select
            End Select

        Catch ex As Exception
            ' The exception is logged and not rethrown. The failure stops here and the caller
            ' carries on as if loading had worked.
            Log.Error(ex, "Error in FontVerAlignRETURN proc")
        End Try

    End Sub

End Class
