' Removes leftover chart-engine data from the active workbook and converts formulas to the user's
' local formula syntax, both through Excel interop. The cleanup counts chart objects on every
' worksheet. Only when that total is zero does it delete the hidden calculation sheet and every
' defined name that starts with the language prefix. The localizer writes a formula into a cell of
' that same calculation sheet, reads it back in local form and clears the cell, so it needs that
' sheet to exist. Both methods log and swallow errors, and release their workbook, sheet and range
' wrappers in Finally blocks.
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_ChartsNEW

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#Region "Chart delete event (clean-up)"

    ''' <summary>
    ''' Fallback delete case where there are no charts, 
    ''' but Prefix names are present in Name Manager 
    ''' or _chartsNEW hidden sheet is also present.
    ''' </summary>
    Private Shared Sub EngineSheetFallbackDelete()
        Dim xlApp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWB As Workbook = Nothing
        Dim xlSheets As Sheets = Nothing
        Dim xlSheet As Worksheet = Nothing
        Dim xlCharts As ChartObjects = Nothing
        Dim xlHiddenSheet As Worksheet = Nothing
        Dim xlNames As Names = Nothing
        Dim xlName As Name = Nothing

        ' Starts at zero and adds the ChartObjects count of each sheet; the cleanup branch runs
        ' only if the total is still zero after all sheets.
        Dim chartCount As Integer

        Try

            xlWB = xlApp.ActiveWorkbook
            xlNames = xlWB.Names
            xlSheets = xlWB.Worksheets
            Dim xlSheetsCount = xlSheets.Count
            'first, check whether there are still some charts in any of sheets ...
            For i As Integer = 1 To xlSheetsCount
                xlSheet = xlSheets(i)
                '''check if myApp is still active!
                Try
                    xlCharts = xlSheet.ChartObjects()
                Catch ex As Exception
                    ' Error thrown if Excel object is no longer valid
                    xlCharts = Nothing
                End Try
                ' If any sheet's ChartObjects cannot be read, the method leaves without deleting
                ' anything, and the Finally block still releases what was obtained.
                If IsNothing(xlCharts) Then Exit Sub
                chartCount += xlCharts.Count
                ' Releasing and clearing per-sheet objects inside the loop keeps the Finally block
                ' from releasing the same wrapper twice.
                VELBENO_COM.Release(xlCharts)
                xlCharts = Nothing
                VELBENO_COM.Release(xlSheet)
                xlSheet = Nothing
            Next

            'if not, clean-up names' manager with prefix and also remove _chartsNEW hidden sheet
            If chartCount = 0 Then
                For i As Integer = xlSheetsCount To 1 Step -1
                    xlHiddenSheet = xlSheets(i)
                    If xlHiddenSheet.Name = VELBENO_Language.CalcSheetName Then
                        ' Turning alerts off suppresses Excel's delete confirmation, and the inner
                        ' Finally turns them back on even if Delete throws.
                        xlApp.DisplayAlerts = False
                        Try
                            xlHiddenSheet.Visible = XlSheetVisibility.xlSheetVisible 'unhide prior to delete
                            xlHiddenSheet.Delete() ' Clear chart setting in hidden setting sheet 
                        Finally
                            xlApp.DisplayAlerts = True
                        End Try

                        'delete also names manager items
                        Dim xlNamesCount = xlNames.Count
                        ' Names are walked from last to first because deleting one shifts later
                        ' indexes down. With names 1 to 3, deleting 1 makes the old 2 become 1, so
                        ' a forward loop would skip it.
                        For ii As Integer = xlNamesCount To 1 Step -1
                            xlName = xlNames.Item(ii)
                            ' Left takes the first Prefix.Length characters; a name shorter than
                            ' the prefix matches only if it equals it.
                            If xlName IsNot Nothing AndAlso Left(xlName.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then
                                xlName.Delete()
                            End If
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        Next

                        ' Name cleanup depends on finding the sheet, so if no sheet has the
                        ' calculation name, prefixed names are left in place.
                        Exit For
                    End If
                    VELBENO_COM.Release(xlHiddenSheet)
                    xlHiddenSheet = Nothing
                Next
            End If

        Catch ex As Exception
            Log.Error(ex, "Error during chart delete event.")
        Finally
            VELBENO_COM.Release(xlName)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlHiddenSheet)
            VELBENO_COM.Release(xlCharts)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlSheets)
            VELBENO_COM.Release(xlWB)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Converts a formula by round-tripping it through cell A100 of the calculation sheet: Formula
    ''' takes the standard syntax and FormulaLocal returns the locale's form. On any error the input
    ''' string is returned unchanged.
    ''' </summary>
    Public Shared Function LocalizeFormula(originalFormula As String) As String
        Dim xlApp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlRange As Range = Nothing
        Dim xlWB As Workbook = Nothing
        Dim xlSheets As Sheets = Nothing
        Dim xlSheet As Worksheet = Nothing

        Dim localizedFormula As String = originalFormula
        Try
            xlWB = xlApp.ActiveWorkbook
            xlSheets = xlWB.Worksheets
            xlSheet = xlSheets.Item(VELBENO_Language.CalcSheetName)

            xlRange = xlSheet.Range("A100")
            xlRange.Formula = originalFormula

            localizedFormula = xlRange.FormulaLocal

            ' If an earlier step throws, this is skipped and the cell may keep the formula.
            xlRange.ClearContents()
        Catch ex As Exception
            Log.Error(ex, "Error while localizing formula")
        Finally
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlSheets)
            VELBENO_COM.Release(xlWB)
            VELBENO_COM.Release(xlRange)
        End Try
        Return localizedFormula
    End Function

End Class
