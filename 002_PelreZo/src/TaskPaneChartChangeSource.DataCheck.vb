' Handles two cancel buttons on the chart source task pane, which empty their layer label text
' boxes, and checks a range address typed into a value field before it is used. DataCheck resolves
' the address through the running Excel instance and then runs its checks in order: no text cells
' unless text is allowed, a single area, and a single row or column. The first failed check shows
' a message and returns False. Each exit path passes the COM objects obtained so far to
' VELBENO_COM.Release, and any exception is logged and yields False.
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports MPP = Microsoft.Office.Interop.PowerPoint
Imports MSO = Microsoft.Office.Core
Imports System.Runtime.InteropServices
Imports PelreZo.VELBENOCoreInstaller
Imports Microsoft.Office.Core
Imports System.Runtime.CompilerServices
Imports NLog
Imports NLog.Fluent

Partial Public Class TaskPaneChartChangeSource
    Inherits ADXExcelTaskPane
    ''' <summary>
    ''' Shared logger used by every handler in this partial class, so failures are logged instead of
    ''' reaching the UI event.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    Private Sub BtnLayerLabelCancel7_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel7.Click
        Try
            TxtLayerLabel7.Clear()
        Catch ex As Exception
            ' The exception is logged and swallowed, so a failing clear leaves the text box
            ' unchanged without raising an error.
            Log.Error(ex, "Error in BtnLayerLabelCancel7_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelCancel8_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel8.Click
        Try
            TxtLayerLabel8.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerLabelCancel8_Click event")
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    ' Check värdefältet där man måste ange ett lovligt värde.
    '--------------------------------------------------------------------------------
    Private Function DataCheck(textbox As String, Optional boolText As Boolean = False) As Boolean
        ' An empty address skips every check and returns True. checkOK changes only in the Catch,
        ' so it decides the result only when no early Return fires.
        Dim xlAppl As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim rngAuto As Excel.Range = Nothing
        Dim rngCell As Excel.Range = Nothing
        ' WorksheetFunction is held for the IsText calls and is released alongside the ranges.
        Dim xlCheck As Excel.WorksheetFunction = xlAppl.WorksheetFunction
        Dim xlAreas As Excel.Areas = Nothing
        Dim xlCols As Excel.Range = Nothing
        Dim xlRows As Excel.Range = Nothing
        Dim checkOK As Boolean = True
        Dim index As Integer
        Dim count As Integer

        Try
            If textbox <> "" Then
                'check om ingående är ett giltigt Range-objekt
                rngAuto = xlAppl.Range(textbox)
                ' An address Excel cannot parse throws from Range and goes to the Catch; this
                ' branch handles a result that is not a Range.
                If TypeName(rngAuto) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, Microsoft.VisualBasic.MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rngCell) : VELBENO_COM.Release(xlRows) : VELBENO_COM.Release(xlCols) : VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(rngAuto) : VELBENO_COM.Release(xlCheck)
                    Return False
                End If

                ' When boolText is True the field may hold labels, so the per-cell text test is
                ' skipped.
                If Not boolText Then
                    'check om inga strängar i värdefält
                    rngCell = rngAuto.Cells
                    count = rngCell.count
                    ' Walks the cells by 1-based index up to the cell count, releasing each cell
                    ' before moving to the next.
                    For index = 1 To count
                        Dim oneCell As Excel.Range = rngAuto.Item(index)
                        If xlCheck.IsText(oneCell.Value) Then
                            MsgBox(VELBENO_Language.MsgTextCheck, Microsoft.VisualBasic.MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            VELBENO_COM.Release(oneCell) : VELBENO_COM.Release(rngCell) : VELBENO_COM.Release(xlRows) : VELBENO_COM.Release(xlCols) : VELBENO_COM.Release(xlAreas)
                            VELBENO_COM.Release(rngAuto) : VELBENO_COM.Release(xlCheck)
                            Return False
                        End If
                        VELBENO_COM.Release(oneCell)
                    Next
                End If
                'check om inte mer än en area
                xlAreas = rngAuto.Areas
                ' For example, "A1:A3,C1:C3" has two areas and is rejected here.
                If xlAreas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, Microsoft.VisualBasic.MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rngCell) : VELBENO_COM.Release(xlRows) : VELBENO_COM.Release(xlCols) : VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(rngAuto) : VELBENO_COM.Release(xlCheck)
                    Return False
                End If
                'check om inte både kolumn och rad
                xlCols = rngAuto.Columns
                xlRows = rngAuto.Rows
                ' "A1:B5" gives 2 columns and 5 rows and is rejected, while "A1:A5" and "A1:E1"
                ' pass; And evaluates both counts.
                If xlCols.Count > 1 And xlRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, Microsoft.VisualBasic.MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rngCell) : VELBENO_COM.Release(xlRows) : VELBENO_COM.Release(xlCols) : VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(rngAuto) : VELBENO_COM.Release(xlCheck)
                    Return False
                End If
            End If

        Catch ex As Exception
            Log.Error(ex, "Error TP source change DataCheck")
            checkOK = False
        Finally
            ' This also runs after the early Returns, because Finally executes on every exit from
            ' the Try block.
            VELBENO_COM.Release(rngCell) : VELBENO_COM.Release(xlRows) : VELBENO_COM.Release(xlCols)
            VELBENO_COM.Release(xlAreas) : VELBENO_COM.Release(rngAuto) : VELBENO_COM.Release(xlCheck)
        End Try
        Return checkOK
    End Function
End Class
