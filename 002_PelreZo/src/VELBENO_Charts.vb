' Deletes the calculation sheet and the names beginning with Prefix from the active workbook once
' no worksheet holds a chart, and checks whether a destination address lies inside a pivot table.
' Both routines work on the Excel application from AddinModule.CurrentInstance. Every COM object
' they obtain goes to VELBENO_COM.Release in a Finally block, so references are freed on success,
' on failure and on early exit. Deletion errors go to the shared NLog logger rather than being
' raised.
Imports NLog
Partial Public Class VELBENO_Charts
    Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()
    Private Shared Sub EngineSheetFallbackDelete()
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWkb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWkss As Microsoft.Office.Interop.Excel.Sheets = Nothing
        Dim xlWksTmp As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlChtObjs As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
        Dim xlWksEngine As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlNames As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim xlNameTmp As Microsoft.Office.Interop.Excel.Name = Nothing

        Try
            Dim idx As Integer, iCount As Integer

            xlWkb = xlApp.ActiveWorkbook
            xlNames = xlWkb.Names
            xlWkss = xlWkb.Worksheets

            ' Sums chart objects over every worksheet. If ChartObjects cannot be read for any
            ' sheet, the routine exits without deleting anything, though the Finally block still
            ' releases its references.
            For idx = 1 To xlWkss.Count
                xlWksTmp = xlWkss(idx)
                Try
                    xlChtObjs = xlWksTmp.ChartObjects()
                Catch ex As Exception
                    xlChtObjs = Nothing
                End Try
                If IsNothing(xlChtObjs) Then
                    Exit Sub
                End If
                iCount += xlChtObjs.Count
                VELBENO_COM.Release(xlChtObjs)
                xlChtObjs = Nothing
                VELBENO_COM.Release(xlWksTmp)
                xlWksTmp = Nothing
            Next idx

            ' The engine sheet is removed only when no worksheet has a chart; for example, two
            ' charts on one sheet leave iCount at 2 and skip deletion.
            If iCount = 0 Then
                ' Walks backwards so deleting a sheet does not shift the index of sheets not yet
                ' visited.
                For idx = xlWkss.Count To 1 Step -1
                    xlWksEngine = xlWkss(idx)
                    If xlWksEngine.Name = VELBENO_Language.CalcSheetName Then
                        ' Alerts are off so Delete runs without Excel's confirmation prompt, and
                        ' the Finally turns them back on even if Delete fails.
                        xlApp.DisplayAlerts = False
                        Try
                            xlWksEngine.Visible = True
                            xlWksEngine.Delete()
                        Finally
                            xlApp.DisplayAlerts = True
                        End Try

                        ' Names are also visited from the last index down, so each deletion leaves
                        ' the indices still to be read unchanged.
                        For j As Integer = xlNames.Count To 1 Step -1
                            xlNameTmp = xlNames.Item(j)
                            If xlNameTmp IsNot Nothing AndAlso Left(xlNameTmp.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then
                                xlNameTmp.Delete()
                            End If
                            VELBENO_COM.Release(xlNameTmp)
                            xlNameTmp = Nothing
                        Next j
                    End If
                    VELBENO_COM.Release(xlWksEngine)
                    xlWksEngine = Nothing
                Next idx
            End If

        Catch e As Exception
            Log.Error(e, "Error during chart delete event.")
        Finally
            VELBENO_COM.Release(xlNameTmp)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlWksEngine)
            VELBENO_COM.Release(xlChtObjs)
            VELBENO_COM.Release(xlWksTmp)
            VELBENO_COM.Release(xlWkss)
            VELBENO_COM.Release(xlWkb)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True after warning the user when the address is inside a pivot table. Any failure,
    ''' including an address Excel cannot parse, yields False.
    ''' </summary>
    Public Shared Function isPivotInSelection(ByVal rngDestTxt As String) As Boolean
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlPvt As Microsoft.Office.Interop.Excel.PivotTable = Nothing
        Dim xlRng As Microsoft.Office.Interop.Excel.Range = Nothing

        Try
            xlRng = xlApp.Range(rngDestTxt)
            ' Excel raises an error from PivotTable when the range is not part of a pivot table,
            ' and the empty Catch turns that into the False result.
            xlPvt = xlRng.PivotTable

            If xlPvt IsNot Nothing Then
                MsgBox(VELBENO_Language.MsgPivotInRngDest, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Return True
            End If
        Catch
        Finally
            VELBENO_COM.Release(xlPvt)
            VELBENO_COM.Release(xlRng)
        End Try

        Return False
    End Function

End Class
