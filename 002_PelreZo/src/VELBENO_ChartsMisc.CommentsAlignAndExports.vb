' Lines up comment shapes on the active sheet, and exports the current selection (a cell range or
' a chart) to a PDF or JPG file the user names. Each routine exits quietly when the selected
' sheets are protected. Each works against the add-in's running Excel instance, logs any failure
' instead of raising it, and releases the COM objects it acquired in a Finally block. Alignment
' makes two passes over the shape collection: the first finds the smallest left and top, and the
' second applies one of them. Image export of a range pastes a picture of it into a temporary
' chart, because only a chart is exported to an image file.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc
    Partial Public Class VELBENO_Comments
        ''' <summary>
        ''' Lines up every shape whose name contains "VELBENO_COM_COM_" on the active sheet. pos "LEFT"
        ''' aligns left edges, and any other value aligns top edges.
        ''' </summary>
        Public Shared Sub Align(pos As String)
            Dim oApp As Excel.Application = CType(PelreZo.AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim oWS As Excel.Worksheet = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Try
                ' Returns before touching any shape, so nothing is moved on a protected sheet.
                If PelreZo.VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then Exit Sub
                oWS = CType(oApp.ActiveSheet, Excel.Worksheet)
                oShapes = oWS.Shapes
                ' Large starting values let the first matching shape replace them; if no shape
                ' matches, the second pass changes nothing because the same name filter applies.
                Dim minL As Double = 1000000000
                Dim minT As Double = 1000000000
                For o = 1 To oShapes.Count
                    oShape = oShapes.Item(o)
                    If oShape.Name.Contains("VELBENO_COM_COM_") Then
                        If oShape.Left < minL Then
                            minL = oShape.Left
                        End If
                        If oShape.Top < minT Then
                            minT = oShape.Top
                        End If
                    End If
                    ' Cleared on each iteration, so the Finally release only acts on a shape left
                    ' over when an exception breaks the loop.
                    oShape = Nothing
                Next
                For o = 1 To oShapes.Count
                    ' The comparison is case-sensitive, so "left" aligns tops. With matching
                    ' shapes at Left 120 and 80, "LEFT" sets both to 80.
                    If pos = "LEFT" Then
                        oShape = oShapes.Item(o)
                        If oShape.Name.Contains("VELBENO_COM_COM_") Then oShape.Left = CSng(minL)
                        oShape = Nothing
                    Else
                        oShape = oShapes.Item(o)
                        If oShape.Name.Contains("VELBENO_COM_COM_") Then oShape.Top = CSng(minT)
                        oShape = Nothing
                    End If
                Next
            Catch ex As Exception
                ' The requested position is put into the log text so the failing call can be told
                ' apart.
                VELBENO_ChartsMisc.Log.Error(ex, "Error while comment align to " & pos)
            Finally
                PelreZo.VELBENO_COM.Release(oShape)
                PelreZo.VELBENO_COM.Release(oShapes)
                PelreZo.VELBENO_COM.Release(oWS)
            End Try
        End Sub
    End Class
    Public Class VELBENO_Exports
        ''' <summary>
        ''' Asks for a target file, then publishes either the selected range or the chart that owns
        ''' the selected chart element, and opens the PDF afterwards.
        ''' </summary>
        Public Shared Sub Export_as_PDF()
            Dim oApp As Excel.Application = CType(PelreZo.AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim oCA As Object = Nothing
            Dim oRg As Excel.Range = Nothing
            Dim oWB As Excel.Workbook = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oPlot As Excel.PlotArea = Nothing
            Try
                If PelreZo.VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then Exit Sub
                oCA = oApp.Selection
                oWB = oApp.ActiveWorkbook
                Dim ftype As String = "PDF files (*.pdf), *.pdf"
                ' GetSaveAsFilename returns the Boolean False when the dialog is cancelled, and
                ' ToString turns that into "False".
                Dim strSave As String = oApp.GetSaveAsFilename("", ftype).ToString
                If strSave = "False" Then Exit Sub

                ' TypeName gives the COM class name of the selection; any other kind of selection,
                ' such as a drawing shape, falls through and exports nothing.
                If TypeName(oCA) = "Range" Then
                    oRg = CType(oCA, Excel.Range)
                    ' IgnorePrintAreas is True so that exactly the selected cells are exported
                    ' rather than the sheet's print area.
                    oRg.ExportAsFixedFormat(Type:=Excel.XlFixedFormatType.xlTypePDF, Filename:=strSave, Quality:=Excel.XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=True, OpenAfterPublish:=True)
                ElseIf TypeName(oCA) = "ChartArea" Or TypeName(oCA) = "PlotArea" Then
                    ' A selected plot area fails the ChartArea cast, and the Catch then repeats
                    ' the export through the PlotArea parent; both paths reach the same Chart.
                    Try
                        oChartArea = CType(oCA, Excel.ChartArea)
                        oChart = CType(oChartArea.Parent, Excel.Chart)
                        oChart.ExportAsFixedFormat(Type:=Excel.XlFixedFormatType.xlTypePDF, Filename:=strSave, Quality:=Excel.XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=True, OpenAfterPublish:=True)
                    Catch ex As Exception
                        oPlot = CType(oCA, Excel.PlotArea)
                        oChart = CType(oPlot.Parent, Excel.Chart)
                        oChart.ExportAsFixedFormat(Type:=Excel.XlFixedFormatType.xlTypePDF, Filename:=strSave, Quality:=Excel.XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True, IgnorePrintAreas:=True, OpenAfterPublish:=True)
                    End Try
                End If
            Catch ex As Exception
                VELBENO_ChartsMisc.Log.Error(ex, "Error during export as pdf")
            Finally
                PelreZo.VELBENO_COM.Release(oPlot)
                PelreZo.VELBENO_COM.Release(oChartArea)
                PelreZo.VELBENO_COM.Release(oChart)
                PelreZo.VELBENO_COM.Release(oWB)
                PelreZo.VELBENO_COM.Release(oRg)
                PelreZo.VELBENO_COM.Release(oCA)
            End Try
        End Sub
        Public Shared Sub Export_as_Image()
            Dim oApp As Excel.Application = CType(PelreZo.AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim oCA As Object = Nothing
            Dim oRg As Excel.Range = Nothing
            Dim oWB As Excel.Workbook = Nothing
            Dim oWS As Excel.Worksheet = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oPlot As Excel.PlotArea = Nothing
            Dim oChartObjects As Excel.ChartObjects = Nothing
            Dim oChartOjb As Excel.ChartObject = Nothing
            Try
                If PelreZo.VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then Exit Sub
                oCA = oApp.Selection
                oWB = oApp.ActiveWorkbook
                oWS = CType(oApp.ActiveSheet, Excel.Worksheet)

                Dim ftype As String = "JPG files (*.jpg), *.jpg"
                Dim strSave As String = oApp.GetSaveAsFilename("", ftype).ToString
                ' This cancel check ignores case, unlike the PDF export.
                If strSave Is Nothing OrElse strSave.ToString.ToLower = "false" Then Exit Sub
                ' Forces the extension, for example "report" becomes "report.jpg", while "a.JPG"
                ' is kept as is.
                If Not strSave.ToLower.EndsWith(".jpg") Then strSave = strSave & ".jpg"

                If TypeName(oCA) = "Range" Then
                    oRg = CType(oCA, Excel.Range)
                    ' Puts a screen-appearance picture of the range on the clipboard for the paste
                    ' below.
                    oRg.CopyPicture(Appearance:=Excel.XlPictureAppearance.xlScreen, Format:=Excel.XlCopyPictureFormat.xlPicture)
                    oChartObjects = CType(oWS.ChartObjects(), Excel.ChartObjects)
                    ' The temporary chart object is placed over the range and sized to it, so the
                    ' pasted picture fills the exported image.
                    oChartOjb = oChartObjects.Add(oRg.Left, oRg.Top, oRg.Width, oRg.Height)
                    With oChartOjb
                        ' The chart is activated before Paste so the clipboard picture lands in
                        ' this chart.
                        .Activate()
                        oChart = .Chart
                        oChart.Paste()
                        oChart.Export(strSave, "JPG")
                        ' Deleted right after export so the temporary chart does not stay on the
                        ' sheet.
                        oChartOjb.Delete()
                        ' Opens the file with its associated program only when it was actually
                        ' written with a .jpg extension.
                        If File.Exists(strSave) AndAlso Path.GetExtension(strSave).ToLower = ".jpg" Then Process.Start(strSave)
                    End With
                ElseIf TypeName(oCA) = "ChartArea" Or TypeName(oCA) = "PlotArea" Then
                    ' Same ChartArea-then-PlotArea fallback as the PDF export, here writing a JPG
                    ' through Chart.Export.
                    Try
                        oChartArea = CType(oCA, Excel.ChartArea)
                        oChart = CType(oChartArea.Parent, Excel.Chart)
                        oChart.Export(strSave, "JPG")
                        If File.Exists(strSave) AndAlso Path.GetExtension(strSave).ToLower = ".jpg" Then Process.Start(strSave)
                    Catch ex As Exception
                        oPlot = CType(oCA, Excel.PlotArea)
                        oChart = CType(oPlot.Parent, Excel.Chart)
                        oChart.Export(strSave, "JPG")
                        If File.Exists(strSave) AndAlso Path.GetExtension(strSave).ToLower = ".jpg" Then Process.Start(strSave)
                    End Try
                End If
            Catch ex As Exception
                VELBENO_ChartsMisc.Log.Error(ex, "Error during export as image")
            Finally
                ' The temporary chart object and its collection are released first, then the
                ' remaining objects.
                PelreZo.VELBENO_COM.Release(oChartOjb)
                PelreZo.VELBENO_COM.Release(oChartObjects)
                PelreZo.VELBENO_COM.Release(oPlot)
                PelreZo.VELBENO_COM.Release(oChartArea)
                PelreZo.VELBENO_COM.Release(oChart)
                PelreZo.VELBENO_COM.Release(oWS)
                PelreZo.VELBENO_COM.Release(oWB)
                PelreZo.VELBENO_COM.Release(oRg)
                PelreZo.VELBENO_COM.Release(oCA)
            End Try
        End Sub
    End Class
    Partial Public Class VELBENO_Bands_Lines
    End Class
End Class
