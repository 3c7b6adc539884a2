' Makes sure the active workbook has a worksheet named CalcSheetName and reports when selected
' sheets cannot be unprotected. Create turns off screen updating and alerts. It then finds the
' sheet by name and unhides it, or deletes it when it cannot be unprotected, or else adds it with
' every row and column hidden. Finally always restores both settings and releases the COM objects.
' CheckIfSelectedSheetsAreProtected tries Unprotect on each selected sheet and treats the first
' failure as protection.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports ObroVik.MSO
Imports NLog
Imports PelreZo.Definitions

Public Class VELBENO_CalculationSheet
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()
    Public Sub New()

    End Sub


    Public Shared Sub Create()

        Dim App As Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Dim Sheets As Excel.Sheets = Nothing, MyRange As Excel.Range, xlWS As Excel.Worksheet = Nothing
        Dim xlBook As Excel.Workbook = Nothing
        Dim sheetExists As Boolean
        Dim rg As Excel.Range, rw As Excel.Range

        Try
            xlBook = App.ActiveWorkbook
            Sheets = xlBook.Worksheets


            App.ScreenUpdating = False

            ' Window or structure protection blocks adding or deleting sheets, so the method
            ' leaves early. Finally still restores ScreenUpdating.
            If xlBook.ProtectWindows Or xlBook.ProtectStructure Then
                MsgBox(VELBENO_Language.MsgCalcSheetProtected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(Sheets) : VELBENO_COM.Release(xlBook)
                Sheets = Nothing : xlBook = Nothing
                Exit Sub
            End If


            ' sheetExists is reset on each mismatch and the loop exits on a match, so it ends True
            ' only when the named sheet exists.
            For i As Integer = 1 To Sheets.Count
                xlWS = TryCast(Sheets(i), Excel.Worksheet)
                If xlWS.Name = VELBENO_Language.CalcSheetName Then
                    sheetExists = True


                    ' An Unprotect failure means the existing sheet is protected. After the
                    ' message it is deleted without a prompt because DisplayAlerts is off, but
                    ' sheetExists stays True, so no replacement is added in this call.
                    Try
                        App.DisplayAlerts = False
                        xlWS.Unprotect("")
                        xlWS.Visible = XlSheetVisibility.xlSheetVisible
                    Catch ex As Exception
                        Try
                            MsgBox(VELBENO_Language.MsgCalcSheetUserProtection, MsgBoxStyle.Critical, VELBENO_Language.MsgBoxTITLE)

                            xlWS.Delete()

                        Catch ex2 As Exception

                        End Try
                    End Try

                    VELBENO_COM.Release(xlWS)
                    Exit For
                Else
                    sheetExists = False
                    VELBENO_COM.Release(xlWS)
                End If
            Next

            If Not sheetExists Then
                App.DisplayAlerts = False
                ' Sheets.Add activates the new sheet, so the previous active sheet is kept and
                ' reactivated afterwards.
                Dim PrevSheet As Excel.Worksheet = App.ActiveSheet
                xlWS = Sheets.Add
                MyRange = xlWS.Cells
                xlWS.Name = VELBENO_Language.CalcSheetName

                rg = xlWS.Rows
                rw = xlWS.Columns
                xlWS.Range("B1").Value = "All formulas have been created using PelreZo, reporting add-in for Excel and PowerPoint. Please visit www.reporting-addin.example for more information."

                ' Limiting scrolling to B1 and hiding every row and column leaves only that note
                ' cell reachable.
                xlWS.ScrollArea = "B1"

                rg.EntireRow.Hidden = True
                rw.EntireColumn.Hidden = True
                xlWS.Visible = XlSheetVisibility.xlSheetVisible
                PrevSheet.Activate()
                VELBENO_COM.Release(rw) : VELBENO_COM.Release(rg) : VELBENO_COM.Release(MyRange) : VELBENO_COM.Release(xlWS) : VELBENO_COM.Release(PrevSheet)

            End If
        Catch ex As Exception
            Log.Error(ex, "Error during calculation sheet creation.")
        Finally
            ' Also runs after the early Exit Sub, so alerts and screen updating are never left
            ' off.
            App.DisplayAlerts = True
            App.ScreenUpdating = True
            VELBENO_COM.Release(Sheets) : VELBENO_COM.Release(xlBook)
        End Try

    End Sub


    ''' <summary>
    ''' Each selected sheet that accepts Unprotect is left unprotected as a side effect. The first
    ''' sheet that fails stops the loop, and the message is shown once. An outer error is logged and
    ''' the flag keeps its value at that point.
    ''' </summary>
    Public Shared Function CheckIfSelectedSheetsAreProtected()
        Dim App As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWS As Excel.Worksheet = Nothing, Sheets As Excel.Sheets = Nothing
        Dim SheetsAreProtected As Boolean = False
        Try

            Sheets = App.ActiveWindow.SelectedSheets

            For i As Integer = 1 To Sheets.Count
                xlWS = Sheets.Item(i)

                Try
                    xlWS.Unprotect("")
                Catch ex As Exception
                    SheetsAreProtected = True
                End Try
                VELBENO_COM.Release(xlWS)

                If SheetsAreProtected Then Exit For
            Next

            If SheetsAreProtected Then
                MsgBox(VELBENO_Language.MsgUsedSheetsProtected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error while checking if active sheet is protected.")
        Finally
            VELBENO_COM.Release(xlWS)
            VELBENO_COM.Release(Sheets)
        End Try
        Return SheetsAreProtected
    End Function

End Class
