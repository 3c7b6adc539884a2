' Resizes a block of worksheet rows tied to a chart, then rewrites the workbook names and chart
' sizes that depend on that block. cr finds the chart's anchor name and inserts or deletes rows
' just above its last cell. It then trims each related name to the data row count, copies each
' column's first cell down into the new rows, resets a check array and rescales the width of every
' matching chart. Main and Modify2DArrayName each rewrite a name holding a constant array: they
' force its second value to 99.9 and append fixed extra entries. All three take the Excel
' application from AddinModule.CurrentInstance and catch every error, so a failed step can leave
' the workbook partly changed while no exception reaches the caller.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Reflection

Public Class ResizeChart


    ''' <summary>
    ''' oldSize and newSize are row counts: their difference sets how many rows are inserted or
    ''' deleted, and their ratio scales the chart width. The steps must run in this order. Rows are
    ''' changed first, then every related name is redrawn from _1stDataRow and _LastDataRow, and
    ''' only then are the recorded ranges copied down. If the anchor name cannot be found, the sub
    ''' returns before touching the sheet.
    ''' </summary>
    Public Sub cr(wb As Microsoft.Office.Interop.Excel.Workbook, chtName As String, oldSize As Integer, newSize As Integer)

        Dim oXlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim oWS As Excel.Worksheet = Nothing
        Dim oXlSheets As Excel.Sheets = Nothing
        Dim oXlCharts As Excel.ChartObjects = Nothing
        Dim oXlChart As Excel.ChartObject = Nothing
        Dim oXlShapes As Excel.Shapes = Nothing
        Dim oXlShape As Excel.Shape = Nothing
        Dim oXlPlotArea As Excel.PlotArea = Nothing
        Dim oXlChartArea As Excel.ChartArea = Nothing

        Dim dnams As Excel.Names = Nothing
        Dim oName As Excel.Name = Nothing

        Dim p01 As Excel.Range = Nothing
        Dim p02 As Excel.Range = Nothing

        ' Problem with user request where only the labels are used
        Dim dnam_LAB_Front As Excel.Name
        Dim dnam_LAB_Back As Excel.Name

        Dim xlRng_DATA_FRONT1 As Excel.Range = Nothing
        Dim xlRng_DATA_FRONT2 As Excel.Range = Nothing
        Dim xlRng_DATA_FRONT3 As Excel.Range = Nothing
        Dim xlRng_DATA_FRONT4 As Excel.Range = Nothing

        Dim xlRng_DATA_BACK1 As Excel.Range = Nothing
        Dim xlRng_DATA_BACK2 As Excel.Range = Nothing
        Dim xlRng_DATA_BACK3 As Excel.Range = Nothing
        Dim xlRng_DATA_BACK4 As Excel.Range = Nothing

        Dim xlRng_DATA_AXIS As Excel.Range = Nothing

        Dim xlRng_VL0_F As Excel.Range = Nothing
        Dim xlRng_VL0_B As Excel.Range = Nothing


        ' Problem with user request where only the labels are used
        Dim xlRng_LAB_FRONT_VAL_PL As Excel.Range = Nothing
        Dim xlRng_LAB_FRONT_VAL_MN As Excel.Range = Nothing
        Dim xlRng_LAB_BACK_VAL_PL As Excel.Range = Nothing
        Dim xlRng_LAB_BACK_VAL_MN As Excel.Range = Nothing

        Dim xlRng As Excel.Range = Nothing
        Dim xlRng_1 As Excel.Range = Nothing
        Dim xlRng_2 As Excel.Range = Nothing

        Dim xlRng_DATA_F1_HL_BASE As Excel.Range = Nothing
        Dim xlRng_DATA_F2_HL_BASE As Excel.Range = Nothing
        Dim xlRng_DATA_F3_HL_BASE As Excel.Range = Nothing
        Dim xlRng_DATA_F4_HL_BASE As Excel.Range = Nothing
        Dim xlRng_DATA_B1_HL_BASE As Excel.Range = Nothing
        ' --------------------------------------------------------------------------------------------
        ' Pour bien modifier les cellules conditional Format
        ' il y a d'abord des rangs qu'il faut modifier et garder ceux qui sont copier

        Dim dnam_chtName As String
        Dim _1stDataRow As Integer
        Dim _LastDataRow As Integer
        Dim lRng As Excel.Range
        ' Ranges whose whole data column is overwritten by the column's first cell, so formulas
        ' and formats reach every row, including the inserted ones.
        Dim oRng_1D_Y_Delete As List(Of Excel.Range)
        ' Ranges whose first cell is copied only into empty cells of the column, so values already
        ' present are kept.
        Dim oRng_2D_Y_Paste As List(Of Excel.Range)
        Dim dnam_name1 As String
        Dim dnam_name2 As String
        Dim dnam_name3 As String
        Dim dnam_name4 As String
        Dim dnam_name5 As String
        Dim dnam_name6 As String
        Dim dnam_name7 As String
        Dim dnam_name8 As String
        Dim dnam_LAB_Front_Value_P As String
        Dim dnam_LAB_Front_Value_N As Excel.Name = Nothing

        Dim dnam_DATA_F1_HL_BASE As String
        Dim dnam_DATA_F2_HL_BASE As String
        Dim dnam_DATA_F3_HL_BASE As String
        Dim dnam_DATA_F4_HL_BASE As String
        Dim dnam_DATA_B1_HL_BASE As String

        Try
            dnams = wb.Names
            ' 2018/02/19
            dnam_chtName = Replace(chtName, VELBENO_Language.Prefix, VELBENO_Language.PrefixCht, , , CompareMethod.Binary)
            ' Item throws when the name does not exist. The empty Catch leaves oName as Nothing,
            ' and the next check then leaves the sub.
            Try
                oName = dnams.Item(dnam_chtName, Missing.Value, Missing.Value)
            Catch ex As Exception
            End Try
            If oName Is Nothing Then
                Exit Sub
            End If
            p01 = oName.RefersToRange
            ' lRng is the last cell of the anchor range. Every insert or delete happens next to
            ' it, so the range's first and last rows stay as the borders of the block.
            lRng = CType(p01.Item(p01.Count, Missing.Value), Excel.Range)
            oWS = CType(p01.Worksheet, Excel.Worksheet)

            ' Growing inserts newSize - oldSize entire rows above the last cell, e.g. 5 to 8
            ' inserts 3 rows. Shrinking deletes oldSize - newSize rows from just above the last
            ' cell, and equal sizes make the loop run zero times. Whole rows are affected, so
            ' anything else on those rows of the sheet is shifted or removed too.
            If newSize > oldSize Then
                For idx As Integer = newSize - oldSize To 1 Step -1
                    lRng.EntireRow.Insert()
                Next

            Else
                For idx As Integer = oldSize - newSize To 1 Step -1
                    lRng.Offset(-idx, 0).EntireRow.Delete()
                Next
            End If

            ' The data rows are those strictly inside the anchor range as p01 reports it here. If
            ' p01 spans rows 10 to 20, _1stDataRow is 11 and _LastDataRow is 19, so each name
            ' below is cut to 19 + 1 - 11 = 9 cells.
            _1stDataRow = p01.Row + 1
            _LastDataRow = p01.Rows.Count + p01.Row - 2
            oRng_1D_Y_Delete = New List(Of Excel.Range)
            oRng_2D_Y_Paste = New List(Of Excel.Range)


            ' The suffixes are appended to chtName itself, not to the prefix-replaced
            ' dnam_chtName.
            dnam_name1 = chtName & "_DATA_FRONT1"
            dnam_name2 = chtName & "_DATA_FRONT2"
            dnam_name3 = chtName & "_DATA_FRONT3"
            dnam_name4 = chtName & "_DATA_FRONT4"

            dnam_name5 = chtName & "_DATA_BACK1"
            dnam_name6 = chtName & "_DATA_BACK2"
            dnam_name7 = chtName & "_DATA_BACK3"
            dnam_name8 = chtName & "_DATA_BACK4"

            dnam_DATA_F1_HL_BASE = dnam_name1 & "_HIGHLIGHT_BASE"
            dnam_DATA_F2_HL_BASE = dnam_name2 & "_HIGHLIGHT_BASE"
            dnam_DATA_F3_HL_BASE = dnam_name3 & "_HIGHLIGHT_BASE"
            dnam_DATA_F4_HL_BASE = dnam_name4 & "_HIGHLIGHT_BASE"
            dnam_DATA_B1_HL_BASE = dnam_name5 & "_HIGHLIGHT_BASE"


            ' Each block below follows one pattern. It looks up a name, records the name's current
            ' range in one of the two lists, then redefines the name from its first cell to the
            ' cell at index _LastDataRow + 1 - _1stDataRow. Item on a single-column range counts
            ' down the rows, so the name ends up as tall as the data rows. A missing name makes
            ' Item throw before Add, so absent names are skipped and never enter the copy lists.
            Try
                dnam_LAB_Front = dnams.Item(dnam_name1, Missing.Value, Missing.Value)
                xlRng_DATA_FRONT1 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_FRONT1)
                p01 = CType(xlRng_DATA_FRONT1.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_FRONT1.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                ' The new reference is built on the anchor's sheet oWS from the name's own first
                ' and n-th cells.
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_name2, Missing.Value, Missing.Value)
                xlRng_DATA_FRONT2 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_FRONT2)
                p01 = CType(xlRng_DATA_FRONT2.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_FRONT2.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_name3, Missing.Value, Missing.Value)
                xlRng_DATA_FRONT3 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_FRONT3)
                p01 = CType(xlRng_DATA_FRONT3.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_FRONT3.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_name4, Missing.Value, Missing.Value)
                xlRng_DATA_FRONT4 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_FRONT4)
                p01 = CType(xlRng_DATA_FRONT4.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_FRONT4.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_name5, Missing.Value, Missing.Value)
                xlRng_DATA_BACK1 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_BACK1)
                p01 = CType(xlRng_DATA_BACK1.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_BACK1.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            ' dnam_LAB_Back and dnam_LAB_Front are only reusable holders; which one a block uses
            ' makes no difference.
            Try
                dnam_LAB_Back = dnams.Item(dnam_name6, Missing.Value, Missing.Value)
                xlRng_DATA_BACK2 = dnam_LAB_Back.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_BACK2)
                p01 = CType(xlRng_DATA_BACK2.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_BACK2.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Back.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_name7, Missing.Value, Missing.Value)
                xlRng_DATA_BACK3 = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_BACK3)
                p01 = CType(xlRng_DATA_BACK3.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_BACK3.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Back = dnams.Item(dnam_name8, Missing.Value, Missing.Value)
                xlRng_DATA_BACK4 = dnam_LAB_Back.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_BACK4)
                p01 = CType(xlRng_DATA_BACK4.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_BACK4.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Back.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Back = dnams.Item(chtName & "_DATA_AXIS", Missing.Value, Missing.Value)
                xlRng_DATA_AXIS = dnam_LAB_Back.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_DATA_AXIS)
                p01 = CType(xlRng_DATA_AXIS.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_AXIS.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Back.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            ' Problem with user request - 2016/03/09

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_VL0_F", Missing.Value, Missing.Value)
                xlRng_VL0_F = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_VL0_F)
                p01 = CType(xlRng_VL0_F.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_VL0_F.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_VL0_B", Missing.Value, Missing.Value)
                xlRng_VL0_B = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_VL0_B)
                p01 = CType(xlRng_VL0_B.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_VL0_B.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_LAB_FRONT_VAL_PL", Missing.Value, Missing.Value)
                xlRng_LAB_FRONT_VAL_PL = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_LAB_FRONT_VAL_PL)
                p01 = CType(xlRng_LAB_FRONT_VAL_PL.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_LAB_FRONT_VAL_PL.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_LAB_FRONT_VAL_MN", Missing.Value, Missing.Value)
                xlRng_LAB_FRONT_VAL_MN = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_LAB_FRONT_VAL_MN)
                p01 = CType(xlRng_LAB_FRONT_VAL_MN.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_LAB_FRONT_VAL_MN.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_LAB_BACK_VAL_PL", Missing.Value, Missing.Value)
                xlRng_LAB_BACK_VAL_PL = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_LAB_BACK_VAL_PL)
                p01 = CType(xlRng_LAB_BACK_VAL_PL.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_LAB_BACK_VAL_PL.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(chtName & "_LAB_BACK_VAL_MN", Missing.Value, Missing.Value)
                xlRng_LAB_BACK_VAL_MN = dnam_LAB_Front.RefersToRange
                oRng_1D_Y_Delete.Add(xlRng_LAB_BACK_VAL_MN)
                p01 = CType(xlRng_LAB_BACK_VAL_MN.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_LAB_BACK_VAL_MN.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            ' The HIGHLIGHT_BASE names go into oRng_2D_Y_Paste instead, so their columns are
            ' filled only where cells are empty.
            Try
                dnam_LAB_Front = dnams.Item(dnam_DATA_F1_HL_BASE, Missing.Value, Missing.Value)
                xlRng_DATA_F1_HL_BASE = dnam_LAB_Front.RefersToRange
                oRng_2D_Y_Paste.Add(xlRng_DATA_F1_HL_BASE)
                p01 = CType(xlRng_DATA_F1_HL_BASE.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_F1_HL_BASE.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_DATA_F2_HL_BASE, Missing.Value, Missing.Value)
                xlRng_DATA_F2_HL_BASE = dnam_LAB_Front.RefersToRange
                oRng_2D_Y_Paste.Add(xlRng_DATA_F2_HL_BASE)
                p01 = CType(xlRng_DATA_F2_HL_BASE.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_F2_HL_BASE.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_DATA_F3_HL_BASE, Missing.Value, Missing.Value)
                xlRng_DATA_F3_HL_BASE = dnam_LAB_Front.RefersToRange
                oRng_2D_Y_Paste.Add(xlRng_DATA_F3_HL_BASE)
                p01 = CType(xlRng_DATA_F3_HL_BASE.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_F3_HL_BASE.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_DATA_F4_HL_BASE, Missing.Value, Missing.Value)
                xlRng_DATA_F4_HL_BASE = dnam_LAB_Front.RefersToRange
                oRng_2D_Y_Paste.Add(xlRng_DATA_F4_HL_BASE)
                p01 = CType(xlRng_DATA_F4_HL_BASE.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_F4_HL_BASE.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            Try
                dnam_LAB_Front = dnams.Item(dnam_DATA_B1_HL_BASE, Missing.Value, Missing.Value)
                xlRng_DATA_B1_HL_BASE = dnam_LAB_Front.RefersToRange
                oRng_2D_Y_Paste.Add(xlRng_DATA_B1_HL_BASE)
                p01 = CType(xlRng_DATA_B1_HL_BASE.Item(1, Missing.Value), Excel.Range)
                p02 = CType(xlRng_DATA_B1_HL_BASE.Item(_LastDataRow + 1 - _1stDataRow, Missing.Value), Excel.Range)
                dnam_LAB_Front.RefersTo = oWS.Range(p01, p02)
                p01 = Nothing
                p02 = Nothing
            Catch ex As Exception
            End Try

            ' For each recorded range, the first cell is copied over its sheet column from
            ' _1stDataRow to _LastDataRow. Pasting with xlPasteAll carries formats and formulas,
            ' with relative references shifted per row, so the inserted rows match the first data
            ' row. The recorded range objects are used here only for their first cell and column.
            For Each xlRng_1 In oRng_1D_Y_Delete
                xlRng_2 = CType(xlRng_1.Item(1, Missing.Value), Excel.Range)
                p01 = CType(oWS.Cells(_1stDataRow, xlRng_2.Column), Excel.Range)
                p02 = CType(oWS.Cells(_LastDataRow, xlRng_2.Column), Excel.Range)
                xlRng = oWS.Range(p01, p02)
                xlRng_2.Copy(Missing.Value)
                xlRng.PasteSpecial(XlPasteType.xlPasteAll, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                xlRng = Nothing
                p02 = Nothing
                p01 = Nothing
                xlRng_2 = Nothing
            Next
            For Each xlRng_1 In oRng_2D_Y_Paste
                xlRng_2 = CType(xlRng_1.Item(1, Missing.Value), Excel.Range)
                p01 = CType(oWS.Cells(_1stDataRow, xlRng_2.Column), Excel.Range)
                p02 = CType(oWS.Cells(_LastDataRow, xlRng_2.Column), Excel.Range)
                xlRng = oWS.Range(p01, p02)
                ' Walks the column from the bottom up and stops before index 1, which is the
                ' source cell itself. Only cells whose value equals the empty string are pasted
                ' over. xlRng_1 is reused as the holder for each cell.
                For x = xlRng.Count To 2 Step -1
                    xlRng_1 = CType(xlRng.Item(x, Missing.Value), Excel.Range)
                    If xlRng_1.Value(Missing.Value) = "" Then
                        xlRng_2.Copy(Missing.Value)
                        xlRng_1.PasteSpecial(XlPasteType.xlPasteAll, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    End If
                    xlRng_1 = Nothing
                Next
                xlRng = Nothing
                p02 = Nothing
                p01 = Nothing
                xlRng_2 = Nothing
            Next

            ' Reset the check range 
            dnam_LAB_Front_Value_P = chtName & "_DATA_AXIS_CHECK"
            ' The check name becomes a constant array of newSize ones, e.g. newSize 4 gives
            ' {1,1,1,1}. If the name is missing, Item throws and nothing changes.
            Try
                dnam_LAB_Front_Value_N = dnams.Item(dnam_LAB_Front_Value_P, Missing.Value, Missing.Value)
                Dim vals(newSize - 1) As Double
                For idx As Integer = 1 To newSize
                    vals(idx - 1) = 1
                Next
                dnam_LAB_Front_Value_N.RefersTo = vals
            Catch ex As Exception
            End Try
            ' --------------------------------------------------------------------------------------------
            oXlSheets = wb.Sheets

            ' Visits every worksheet and every chart object from last to first. Chart sheets fail
            ' the TryCast and are skipped.
            For xlS = oXlSheets.Count To 1 Step -1
                Dim oSheetWS As Excel.Worksheet = TryCast(oXlSheets.Item(xlS), Excel.Worksheet)
                If oSheetWS Is Nothing Then Continue For
                oXlCharts = CType(oSheetWS.ChartObjects(Missing.Value), Excel.ChartObjects)
                For xlC = oXlCharts.Count To 1 Step -1
                    oXlChart = CType(oXlCharts.Item(xlC), Excel.ChartObject)

                    oXlShapes = oXlChart.Chart.Shapes
                    Try
                        ' Only the first shape drawn inside the chart is tested. A chart with no
                        ' shapes throws here, which leaves oXlShape as Nothing.
                        oXlShape = oXlShapes.Item(1)
                    Catch ex As Exception
                    End Try
                    If Not oXlShape Is Nothing Then
                        ' The test is containment, not equality, so several charts can match one
                        ' dnam_chtName and all of them are resized.
                        If oXlShape.Name.Contains(dnam_chtName) Then

                            With oXlChart.Chart
                                oXlPlotArea = .PlotArea
                                oXlChartArea = .ChartArea
                                ' The width scales with the row count. A 400-point chart area with
                                ' oldSize 8 gives 50 points per row, and newSize 10 makes it 500.
                                Dim widthPerRow As Double = oXlChartArea.Width / oldSize
                                oXlChartArea.Width = widthPerRow * newSize
                                ' The plot area is then placed slightly above and left of the
                                ' chart area's origin and set to twice the chart area's width and
                                ' height.
                                oXlPlotArea.Left = -10
                                oXlPlotArea.Top = -10
                                oXlPlotArea.Width = oXlChartArea.Width * 2
                                oXlPlotArea.Height = oXlChartArea.Height * 2
                            End With
                        End If
                    End If
                    ' Clearing these for each chart keeps a shape found in one chart from being
                    ' tested again for a later chart whose shape lookup fails.
                    oXlShape = Nothing
                    oXlShapes = Nothing
                    oXlChart = Nothing
                Next

                oXlCharts = Nothing
            Next

            oXlSheets = Nothing

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Rewrites a name that holds a constant list of numbers; oldSize and newSize are not read. The
    ''' name is evaluated and every numeric element is kept in order. The second element becomes
    ''' 99.9, and 6, 7 and 8 are appended. For example, a column {1.6;101.9;3.5} becomes
    ''' ={1.6;99.9;3.5;6;7;8}.
    ''' </summary>
    Public Sub Main(nm As Excel.Name, oldSize As Integer, newSize As Integer)

        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Try
            ' Récuperer la valeur de l'élément de namedrange 
            Dim evaluatedValue = xlApp.Evaluate(nm.Name) ' Should be name of Named range

            ' Liste pour stocker les coefficients de façon systématique 
            Dim coefficients As New List(Of Double)

            ' Remplir la liste de coefficients en fonction de la structure de données existante
            If evaluatedValue IsNot Nothing AndAlso evaluatedValue.GetType.IsArray Then
                ' Pour un namedrage de vecteur qui ressemble {1.6;101.9;3.5}
                Dim arrayValues As Array = CType(evaluatedValue, Array)
                ' For Each over a multi-dimensional Array visits every element, so a 2D result is
                ' flattened into one list. Non-numeric entries such as text are dropped, which
                ' shortens the list.
                For Each item In arrayValues
                    If IsNumeric(item) Then
                        coefficients.Add(Convert.ToDouble(item))
                    End If
                Next
            ElseIf IsNumeric(evaluatedValue) Then
                ' Pour un namedrage de un element qui ressemble {1.6} 
                coefficients.Add(Convert.ToDouble(evaluatedValue))
            End If

            ' Le deuxième coefficient est fixé à 99.9
            If coefficients.Count >= 2 Then
                ' Applied only when at least two numbers were found; a single value is kept as it
                ' is.
                coefficients(1) = 99.9 ' valeur parce que user veut garder à 99
            End If

            ' on ajoute 3 coefficients qui sont utilisé comme fix line 
            coefficients.Add(6) ' 0_Y_CHECK
            coefficients.Add(7) ' 100_Y_CHECK
            coefficients.Add(8) ' VL_Q_CHECK


            ' Convertir chaque coefficient en chaîne et les joindre
            Dim sep As String = ","
            ' The separator keeps the orientation of a column vector. A 2D result with more than
            ' one row and exactly one column is joined with semicolons, as rows. Anything else,
            ' including a single value, is joined with commas as one row.
            If evaluatedValue IsNot Nothing AndAlso evaluatedValue.GetType.IsArray AndAlso CType(evaluatedValue, Array).Rank = 2 AndAlso CType(evaluatedValue, Array).GetLength(0) > 1 AndAlso CType(evaluatedValue, Array).GetLength(1) = 1 Then sep = ";"
            ' Invariant culture makes the text use a dot as the decimal mark whatever the thread
            ' culture is, which matches the formula syntax RefersTo is given.
            Dim arrayString = "={" & String.Join(sep, coefficients.Select(Function(n) n.ToString(System.Globalization.CultureInfo.InvariantCulture))) & "}"

            ' Mettre à jour le nom du range avec la nouvelle chaîne
            nm.RefersTo = arrayString


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Rewrites a name holding a 2D constant array and keeps its shape. Each cell becomes a number,
    ''' with non-numeric cells set to 0, and the value in the first row's second column becomes
    ''' 99.9. When there are exactly five rows, a further column holding 101.5 to 105.5 is appended.
    ''' A value that does not evaluate to a 2D array leaves the name unchanged.
    ''' </summary>
    Public Sub Modify2DArrayName(nm As Excel.Name)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Try
            ' Obtenir la valeur évaluée de l'élément nommé
            Dim evaluatedValue = xlApp.Evaluate(nm.Name)

            ' Liste pour stocker les coefficients de façon systématique
            Dim coefficients As New List(Of List(Of Double))


            ' Remplir la liste de coefficients en fonction de la structure de données existante
            If evaluatedValue IsNot Nothing AndAlso evaluatedValue.GetType.IsArray Then
                Dim arrayValues As Array = CType(evaluatedValue, Array)
                If arrayValues.Rank = 2 Then ' S'assurer que c'est un tableau 2D
                    Dim rowCount = arrayValues.GetLength(0)
                    Dim colCount = arrayValues.GetLength(1)

                    ' Indices start at 1 because the arrays Excel returns from Evaluate are
                    ' 1-based.
                    For i As Integer = 1 To rowCount
                        Dim rowList As New List(Of Double)
                        For j As Integer = 1 To colCount
                            Dim item = arrayValues.GetValue(i, j)
                            If IsNumeric(item) Then
                                rowList.Add(Convert.ToDouble(item))
                            Else
                                ' Writing 0 instead of skipping the cell keeps every row the same
                                ' length, which the array text needs.
                                rowList.Add(0) ' Ajouter une valeur par défaut si l'élément n'est pas numérique
                            End If
                        Next
                        coefficients.Add(rowList)
                    Next
                End If
            End If

            ' Vérifier si le tableau a des éléments
            If coefficients.Count = 0 Then
                Exit Sub
            End If

            ' 2018-10-24
            ' Le cas de Q75 Q25 Q50 Q10 Q90 les dizaine 0 15 35 40 50 TEXT ROTATION droite gauche
            ' pour bien ajuster la range D170:I174 tableau, on modifier le premier element de D170 qui devient 99.9
            ' de façon que l'élément de A171:A175 devient 182;192.9;183;184;185 au lieu de  182;82.2;183;184;185
            ' et le Y next label prend la dernier valeur qui est F174 
            If coefficients.Count > 0 AndAlso coefficients(0).Count > 1 Then
                ' Applied only when the first row has at least two columns.
                coefficients(0)(1) = 99.9 ' valeur parce que user veut garder à 99
            End If

            ' Vérifier le nombre de colonnes et ajouter des éléments si nécessaire
            If coefficients.Count = 5 Then
                coefficients(0).Add(101.5) ' 0_Y_CHECK
                coefficients(1).Add(102.5) ' 100_Y_CHECK
                coefficients(2).Add(103.5) ' VL_Q_CHECK
                coefficients(3).Add(104.5)
                coefficients(4).Add(105.5)
            End If


            ' Convertir le tableau 2D en chaîne (au format Excel)
            ' {1.6,4.1,4.2000000000000002;5.2000000000000002,101.9,3.3999999999999999;3.3999999999999999,3.8999999999999999,4.4000000000000004}
            Dim rowStrings As New List(Of String)
            ' Columns are joined with commas and rows with semicolons, so rows {1,2} and {3,4}
            ' give ={1,2;3,4}.
            For Each row In coefficients
                Dim rowString = String.Join(",", row.Select(Function(n) n.ToString(System.Globalization.CultureInfo.InvariantCulture)))
                rowStrings.Add(rowString)
            Next

            ' Joindre les lignes du tableau pour créer la chaîne finale
            Dim arrayString = "={" & String.Join(";", rowStrings) & "}"


            ' Mettre à jour le nom du range avec la nouvelle chaîne
            nm.RefersTo = arrayString

        Catch ex As Exception
            ' The error is only written to the console. RefersTo is the last step, so after a
            ' failure the name keeps its earlier reference.
            Console.WriteLine("Error modifying 2D array: " & ex.Message)
        End Try
    End Sub


End Class
