Imports NLog
Imports System
Imports System.IO
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions

Partial Public Class VELBENO_LibrarySQL

    Partial Public Class ExcelLibrary

        ''' <summary>
        ''' Copies the selected range into a new staging workbook and exports a PNG preview of
        ''' it. The encrypted workbook and the preview are then written into the existing Data
        ''' row for itemId.
        ''' </summary>
        Public Shared Sub AddRange(ByVal itemId As Integer,
                                   ByVal connection As SQLiteConnection)
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim xlWorkbooks As Excel.Workbooks = Nothing
            Dim xlWorkbook As Excel.Workbook = Nothing
            Dim xlWorksheet As Excel.Worksheet = Nothing
            Dim xlRangeSource As Excel.Range = Nothing
            Dim xlRangeDesination As Excel.Range = Nothing
            Dim xlRowsSource As Excel.Range = Nothing
            Dim xlRowsDestination As Excel.Range = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xlName As Excel.Name = Nothing
            Dim workbookClosed As Boolean = False
            Dim chartObjects As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
            Dim chartObject As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            Dim chart As Microsoft.Office.Interop.Excel.Chart = Nothing
            ' Captured before any change so Finally can put back the user's calculation mode.
            Dim originalCalculationMode As Microsoft.Office.Interop.Excel.XlCalculation = xlApp.Calculation
            Dim tempXlsxPath As String
            Dim tempPngPath As String

            Try
                ' What is there to say I literally prayed this will work since programming under stress for long time is the harsh reality of every programmer
                ' Disable screen updates and events to improve performance
                xlApp.ScreenUpdating = False
                xlApp.EnableEvents = False
                xlApp.Calculation = Microsoft.Office.Interop.Excel.XlCalculation.xlCalculationManual

                ' Assigning the selection to a Range variable fails when a non-range item such
                ' as a picture is selected. That failure ends in the Catch with the flag set
                ' to False.
                xlRangeSource = xlApp.Selection

                ' Add workbook and use its first worksheet for staging
                xlWorkbooks = xlApp.Workbooks
                xlWorkbook = xlWorkbooks.Add
                xlWorksheet = xlWorkbook.Sheets(1)
                xlRangeDesination = xlWorksheet.Range("GG1000")

                xlRowsSource = xlRangeSource.Rows

                ' Paste range contents and column widths into the destination range inside the workbook
                xlRangeSource.Copy()
                xlRangeDesination.PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll, Microsoft.Office.Interop.Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                ' A plain paste does not carry column widths, so a second paste from the same
                ' clipboard copy applies them. It must run before anything else replaces the
                ' clipboard.
                xlRangeDesination.PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteColumnWidths, Microsoft.Office.Interop.Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                ' PasteSpecial leaves the pasted block selected in the staging sheet.
                ' Rereading Selection widens the destination from the single anchor cell to
                ' the whole pasted block, and the row heights, the name and the picture below
                ' all depend on that.
                xlRangeDesination = xlApp.Selection

                ' Reset Selection for Chart Creation
                xlRowsDestination = xlRangeDesination.Rows

                ' Set heights of pasted rows to match source row heights
                For i As Integer = 1 To xlRowsSource.Count
                    xlRowsDestination(i).RowHeight = xlRowsSource(i).RowHeight
                Next

                ' Create a name for the range
                xlNames = xlWorksheet.Names
                ' Constant LibrarItemName is defined in language settings
                xlName = xlNames.Add(VELBENO_Language.LibraryItemName, xlRangeDesination)

                ' Copy the Picture with shadow retry logic
                Dim pictureCopied As Boolean = False
                Clipboard.Clear()
                ' Up to 10 attempts with 250 ms pauses between them, so at most 9 waits (about
                ' 2.25 s) before the last failure is rethrown with its cause attached.
                For attempt = 1 To 10
                    Try
                        xlRangeDesination.CopyPicture(Microsoft.Office.Interop.Excel.XlPictureAppearance.xlScreen, Microsoft.Office.Interop.Excel.XlCopyPictureFormat.xlPicture)
                        pictureCopied = True
                        Exit For ' Exit loop if successful
                    Catch ex As Exception
                        If attempt = 10 Then
                            Throw New Exception("Failed to copy picture after " & 10 & " attempts.", ex)
                        End If
                        Thread.Sleep(250) 'Wait before retrying
                    End Try
                Next

                ' Define temporary file paths
                Dim tempDirectory As String = Path.GetTempPath()
                Dim uniqueFilename As String = Guid.NewGuid().ToString() & ".xlsx"
                tempXlsxPath = Path.Combine(tempDirectory, uniqueFilename)
                ' Swapping the extension keeps both temp files under one GUID, e.g.
                ' <guid>.xlsx and <guid>.png.
                tempPngPath = Replace(tempXlsxPath, ".xlsx", ".png")

                ' Create chart to export the picture
                chartObjects = CType(xlWorksheet.ChartObjects(), Microsoft.Office.Interop.Excel.ChartObjects)
                ' Sizing the chart to the source range makes the exported PNG match the
                ' range's size in points.
                chartObject = chartObjects.Add(
                    0,
                    0,
                    xlRangeSource.Width,
                    xlRangeSource.Height
                )
                chartObject.Activate()
                chart = chartObject.Chart

                ' Paste the picture into the chart
                chart.Paste()

                ' Export chart as PNG image
                chart.Export(
                    tempPngPath, "PNG"
                )

                ' Remove the chart object
                chartObject.Delete()

                ' Save as xlsx and read bytes
                xlApp.DisplayAlerts = False

                ' The helper chart is deleted before saving, so the stored workbook holds only
                ' the staged content.
                xlWorkbook.SaveAs(tempXlsxPath)
                xlApp.DisplayAlerts = True
                ' Closing releases Excel's hold on the saved file, which the read below and
                ' the delete in Finally rely on. False avoids a save prompt.
                xlWorkbook.Close(False)
                workbookClosed = True

                ' Reading the xlsx file into a byte array and encrypt the blob
                Dim xlsxImageData As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempXlsxPath))
                ' Reading the png file into a byte array
                Dim pngImageData As Byte() = IO.File.ReadAllBytes(tempPngPath)

                ' Insert both images into the database
                Using insertRecordCommand As New SQLiteCommand(
                "
                    UPDATE Data 
                    SET 
                        ItemFileName = @xlsxBlob, 
                        ItemFileImage = @pngBlob
                    WHERE ItemID = @id", connection)

                    insertRecordCommand.Parameters.AddWithValue("@xlsxBlob", xlsxImageData)
                    insertRecordCommand.Parameters.AddWithValue("@pngBlob", pngImageData)
                    insertRecordCommand.Parameters.AddWithValue("@id", itemId)

                    ' This only updates, so the Data row for itemId must already exist. If no
                    ' row matches, nothing is stored and the success flag below is still set
                    ' to True.
                    insertRecordCommand.ExecuteNonQuery()
                End Using

                ' The outcome is reported only through this shared flag. Exceptions from the
                ' main steps are logged and do not reach the caller.
                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding Excel range to the library.")
            Finally
                If xlWorkbook IsNot Nothing AndAlso Not workbookClosed Then
                    Try
                        xlWorkbook.Close(False)
                    Catch ex As Exception
                        Log.Info("Cannot close staging workbook")
                    End Try
                End If
                ' Delete can the temp image from hell
                Try
                    ' The path is still Nothing when a failure comes before it is assigned,
                    ' hence the check.
                    If Not String.IsNullOrWhiteSpace(tempXlsxPath) AndAlso File.Exists(tempXlsxPath) Then
                        File.Delete(tempXlsxPath)
                    End If
                Catch ex As Exception
                    ' Delete failures are only logged, so the settings below are still
                    ' restored and the recorded result is kept.
                    Log.Info("Cannot delete temp XLSX file")
                End Try
                Try
                    If Not String.IsNullOrWhiteSpace(tempPngPath) AndAlso File.Exists(tempPngPath) Then
                        File.Delete(tempPngPath)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try
                ' Restore original settings
                xlApp.ScreenUpdating = True
                xlApp.EnableEvents = True
                xlApp.Calculation = originalCalculationMode
                xlApp.DisplayAlerts = True
                ' Ends the copy mode started by the range copy above.
                xlApp.CutCopyMode = Nothing
                ' Release COM objects
                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(chartObject)
                VELBENO_COM.Release(chartObjects)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlRowsDestination)
                VELBENO_COM.Release(xlRowsSource)
                VELBENO_COM.Release(xlRangeDesination)
                VELBENO_COM.Release(xlRangeSource)
                VELBENO_COM.Release(xlWorksheet)
                VELBENO_COM.Release(xlWorkbook)
                VELBENO_COM.Release(xlWorkbooks)
            End Try
        End Sub

        ''' <summary>
        ''' Stores a selected picture, or a selected range copied as a picture, the same way
        ''' AddRange stores a range. Here the picture is pasted at A1 of a new workbook, and the
        ''' encrypted workbook plus a PNG preview go into the Data row for itemId.
        ''' </summary>
        Public Shared Sub AddImageFromRange(ByVal itemId As Integer,
                                             ByVal connection As SQLiteConnection)
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim objectToCopy As Object = Nothing
            Dim xlWorkbooks As Excel.Workbooks = Nothing
            Dim xlWorkbook As Excel.Workbook = Nothing
            Dim xlWorksheet As Excel.Worksheet = Nothing
            Dim xlRangeSource As Excel.Range = Nothing
            Dim xlRangeDestination As Excel.Range = Nothing
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim workbookClosed As Boolean = False
            Dim chartObjects As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
            Dim chartObject As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            Dim chart As Microsoft.Office.Interop.Excel.Chart = Nothing
            ' Captured before any change so Finally can put back the user's calculation mode.
            Dim originalCalculationMode As Microsoft.Office.Interop.Excel.XlCalculation = xlApp.Calculation
            Dim tempXlsxPath As String
            Dim tempPngPath As String

            Try
                ' What is there to say I literally prayed this will work since programming under stress for long time is the harsh reality of every programmer
                ' Disable screen updates and events to improve performance
                xlApp.ScreenUpdating = False
                xlApp.EnableEvents = False
                xlApp.Calculation = Microsoft.Office.Interop.Excel.XlCalculation.xlCalculationManual

                ' Validate selection
                objectToCopy = xlApp.Selection

                ' Only "Picture" and "Range" selections are handled. For any other type
                ' nothing is copied in the loop, and width and height stay 0 until they are
                ' clamped below.
                If TypeName(objectToCopy) <> "Picture" Then
                    If TypeName(objectToCopy) = "Range" Then
                        ' If a range is selected, we will use the range's Copy method to copy it as a picture
                        xlRangeSource = xlApp.Selection
                    End If
                End If

                ' Add workbook and use its first worksheet for staging
                xlWorkbooks = xlApp.Workbooks
                xlWorkbook = xlWorkbooks.Add
                xlWorksheet = xlWorkbook.Sheets(1)

                ' Copy the Picture with shadow retry logic
                Dim pictureCopied As Boolean = False
                Clipboard.Clear()
                For attempt = 1 To 10
                    Try
                        If TypeName(objectToCopy) = "Picture" Then
                            ' Copy the image to the clipboard using the object method
                            objectToCopy.Copy()
                        ElseIf TypeName(objectToCopy) = "Range" Then
                            ' Copy the range as a picture to the clipboard
                            xlRangeSource.CopyPicture(Microsoft.Office.Interop.Excel.XlPictureAppearance.xlScreen, Microsoft.Office.Interop.Excel.XlCopyPictureFormat.xlPicture)
                        End If
                        pictureCopied = True
                        Exit For ' Exit loop if successful
                    Catch ex As Exception
                        If attempt = 10 Then
                            Throw New Exception("Failed to copy picture after " & 10 & " attempts.", ex)
                        End If
                        Thread.Sleep(250) 'Wait before retrying
                    End Try
                Next

                ' Paste the Picture into the worksheet
                xlRangeDestination = xlWorksheet.Range("A1") ' Define the range in the Worksheet where the range should be pasted
                xlWorksheet.Paste(xlRangeDestination)
                xlShapes = xlWorksheet.Shapes
                ' Shapes is 1-based and the staging sheet starts empty, so the last shape is
                ' the one just pasted.
                xlShape = xlShapes.Item(xlShapes.Count)
                ' Constant LibrarItemName is defined in language settings
                xlShape.Name = VELBENO_Language.LibraryItemName

                ' Define temporary file paths
                Dim tempDirectory As String = Path.GetTempPath()
                Dim uniqueFilename As String = Guid.NewGuid().ToString() & ".xlsx"
                tempXlsxPath = Path.Combine(tempDirectory, uniqueFilename)
                tempPngPath = Replace(tempXlsxPath, ".xlsx", ".png")

                ' Create chart to export the picture
                chartObjects = CType(xlWorksheet.ChartObjects(), Microsoft.Office.Interop.Excel.ChartObjects)
                Dim width As Double, height As Double
                ' For a picture the chart matches the pasted shape. For a range it matches the
                ' source range.
                If TypeName(objectToCopy) = "Picture" Then
                    width = xlShape.Width
                    height = xlShape.Height
                ElseIf TypeName(objectToCopy) = "Range" Then
                    width = xlRangeSource.Width
                    height = xlRangeSource.Height
                End If

                ' Ensure minimum size for the chart
                If width < 2 Then width = 2
                If height < 2 Then height = 2

                chartObject = chartObjects.Add(
                    0,
                    0,
                    width,
                    height
                )
                chartObject.Activate()
                chart = chartObject.Chart

                ' Paste the picture into the chart
                chart.Paste()

                ' Export chart as PNG image
                chart.Export(
                    tempPngPath, "PNG"
                )

                ' Remove the chart object
                chartObject.Delete()

                ' Save as xlsx and read bytes
                xlApp.DisplayAlerts = False

                ' The helper chart is already deleted, so it is not part of the saved
                ' workbook.
                xlWorkbook.SaveAs(tempXlsxPath)
                xlApp.DisplayAlerts = True
                ' Closing releases Excel's hold on the saved file before it is read and
                ' deleted.
                xlWorkbook.Close(False)
                workbookClosed = True

                ' Reading the xlsx file into a byte array and encrypt the blob
                Dim xlsxImageData As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempXlsxPath))
                ' Reading the png file into a byte array
                Dim pngImageData As Byte() = IO.File.ReadAllBytes(tempPngPath)

                ' Insert both images into the database
                Using insertRecordCommand As New SQLiteCommand(
                    "
                        UPDATE Data 
                        SET 
                            ItemFileName = @xlsxBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)

                    insertRecordCommand.Parameters.AddWithValue("@xlsxBlob", xlsxImageData)
                    insertRecordCommand.Parameters.AddWithValue("@pngBlob", pngImageData)
                    insertRecordCommand.Parameters.AddWithValue("@id", itemId)

                    insertRecordCommand.ExecuteNonQuery()
                End Using

                ' The outcome is reported only through this shared flag. Exceptions from the
                ' main steps are logged and do not reach the caller.
                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding Excel image to the library.")
            Finally
                If xlWorkbook IsNot Nothing AndAlso Not workbookClosed Then
                    Try
                        xlWorkbook.Close(False)
                    Catch ex As Exception
                        Log.Info("Cannot close staging workbook")
                    End Try
                End If
                ' Delete can the temp image from hell
                Try
                    ' The path is still Nothing when a failure comes before it is assigned,
                    ' hence the check.
                    If Not String.IsNullOrWhiteSpace(tempXlsxPath) AndAlso File.Exists(tempXlsxPath) Then
                        File.Delete(tempXlsxPath)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try
                Try
                    If Not String.IsNullOrWhiteSpace(tempPngPath) AndAlso File.Exists(tempPngPath) Then
                        File.Delete(tempPngPath)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try
                ' Restore original settings
                xlApp.ScreenUpdating = True
                xlApp.EnableEvents = True
                xlApp.Calculation = originalCalculationMode
                xlApp.DisplayAlerts = True
                ' Release COM objects
                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(chartObject)
                VELBENO_COM.Release(chartObjects)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlRangeDestination)
                VELBENO_COM.Release(xlRangeSource)
                VELBENO_COM.Release(xlWorksheet)
                VELBENO_COM.Release(xlWorkbook)
                VELBENO_COM.Release(xlWorkbooks)
                VELBENO_COM.Release(objectToCopy)
            End Try
        End Sub

    End Class
End Class
