' Moves Excel content between the running Excel instance and the Data table of a SQLite library.
' AddWorkbook saves the active workbook as an encrypted .xlsx blob, together with a PNG snapshot
' of the window's visible area, into the row with the given ItemID. InsertShapeOrImage and
' InsertRange go the other way. They read and decrypt that blob, write it to a temporary .xlsx
' file and open it with its window hidden. They then copy a shape or a range named by
' LibraryItemName from its first worksheet and paste it into the user's active sheet or selection.
' Each method turns screen updating off while it works and records the outcome in
' boolLibraryAddInsert. In a Finally block it restores the Excel settings it changed and releases
' the COM objects it holds.
Imports System.Data.SQLite
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports PelreZo.VELBENO_CodeWorx
Imports Microsoft.Office.Core

Partial Public Class VELBENO_LibrarySQL

    Partial Public Class ExcelLibrary

        ''' <summary>
        ''' Stores the active workbook and a preview image in the Data row for itemId. The preview
        ''' is produced first, by copying the visible range as a picture, pasting it into a
        ''' throwaway chart and exporting that chart as PNG. The workbook is then saved as a copy,
        ''' reopened, saved again as .xlsx and closed. Its bytes are encrypted and written next to
        ''' the PNG with an UPDATE. Failures are logged and leave boolLibraryAddInsert False instead
        ''' of propagating to the caller.
        ''' </summary>
        Public Shared Sub AddWorkbook(itemId As Integer, connection As SQLiteConnection)
            Dim XlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim XlWBks As Excel.Workbooks = Nothing
            Dim XlSheet As Excel.Worksheet = Nothing
            Dim XlActiveBk As Excel.Workbook = Nothing
            Dim XlCurrentBk As Excel.Workbook = Nothing
            Dim XlWdw As Excel.Window = Nothing
            Dim XlVisibleRng As Excel.Range = Nothing
            Dim XlChtObjs As Excel.ChartObjects = Nothing
            Dim XlChtObj As Excel.ChartObject = Nothing
            Dim XlCht As Excel.Chart = Nothing
            ' The calculation mode is read before any change so the Finally block can put back
            ' exactly what the user had, whether the method succeeds or fails.
            Dim xlCalculationState As Excel.XlCalculation = XlApp.Calculation
            Dim tempFilename As String
            Dim strTempFilenamePNG As String

            Try

                ' Turning off screen updating, events and automatic recalculation keeps the
                ' temporary chart and the save-and-reopen steps from flickering, firing handlers
                ' or recalculating while the method runs.
                XlApp.ScreenUpdating = False
                XlApp.EnableEvents = False
                XlApp.Calculation = XlCalculation.xlCalculationManual
                XlWdw = XlApp.ActiveWindow
                XlActiveBk = XlApp.ActiveWorkbook

                XlSheet = XlApp.ActiveSheet
                ' The visible range is the part of the sheet currently shown in the window, so the
                ' preview matches what the user sees rather than the whole used area.
                XlVisibleRng = XlWdw.VisibleRange

                Dim bSuccess As Boolean = False
                Const maxAttempts As Integer = 10

                ' Clearing the clipboard first means the chart paste below can only pick up the
                ' picture copied in this loop.
                System.Windows.Forms.Clipboard.Clear()
                ' CopyPicture is retried because it can throw while Excel or the clipboard is
                ' busy. With 10 attempts and a 250 ms pause after each failure except the last,
                ' the method waits at most 9 × 250 = 2.25 seconds before giving up.
                For attempt As Integer = 1 To maxAttempts
                    Try
                        XlVisibleRng.CopyPicture(XlPictureAppearance.xlScreen, XlCopyPictureFormat.xlPicture)
                        bSuccess = True
                        Exit For ' Exit the loop if the task succeeds
                    Catch ex As System.Exception
                        If attempt = maxAttempts Then
                            ' On the last failed attempt the original exception is wrapped, so the
                            ' outer Catch logs both the attempt count and the underlying error.
                            Throw New System.Exception("Failed to copy picture after " & maxAttempts & " attempts.", ex)
                        Else
                            ' If the task fails, wait for 250 milliseconds before the next attempt
                            System.Threading.Thread.Sleep(250)
                        End If
                    End Try
                Next attempt

                ' Build the temporary file names for the workbook and its preview image
                Dim tempPath As String = Path.GetTempPath()
                ' A GUID file name keeps concurrent or repeated saves from colliding in the shared
                ' temp folder.
                Dim tempName As String = Guid.NewGuid().ToString() & ".xlsx"
                tempFilename = Path.Combine(tempPath, tempName)
                ' The PNG sits beside the workbook under the same GUID, for example "…\1a2b….xlsx"
                ' becomes "…\1a2b….png", so both files can be found and deleted together in
                ' Finally.
                strTempFilenamePNG = Replace(tempFilename, ".xlsx", ".png")

                ' Passing Type.Missing returns the whole ChartObjects collection of the sheet
                ' instead of a single chart.
                XlChtObjs = XlSheet.ChartObjects(Type.Missing)
                ' The chart is placed at the sheet's top-left and sized to the visible range's
                ' width and height in points, so the exported image has the same proportions as
                ' the captured picture.
                XlChtObj = XlChtObjs.Add(0, 0, XlVisibleRng.Width, XlVisibleRng.Height)
                With XlChtObj
                    ' The chart object is activated before its chart receives the clipboard
                    ' picture. It is then exported as PNG and deleted, so the user's sheet is left
                    ' without the temporary chart.
                    .Activate()
                    XlCht = .Chart
                    XlCht.Paste()
                    XlCht.Export(strTempFilenamePNG, "PNG")
                    .Delete()
                End With

                ' Alerts are suppressed so that saving and reopening cannot stop on a dialog
                ' waiting for the user.
                XlApp.DisplayAlerts = False
                ' Save workbook with temporary path
                XlActiveBk.SaveCopyAs(tempFilename)

                ' Re-open the workbook in the correct path to reset all paths
                XlWBks = XlApp.Workbooks
                ' SaveCopyAs leaves the user's workbook open and unchanged; the copy is opened
                ' separately so it can be re-saved without touching the original.
                XlCurrentBk = XlWBks.Open(tempFilename)
                XlApp.DisplayAlerts = False
                ' Saving onto its own path with xlOpenXMLWorkbook writes the copy as a standard
                ' .xlsx file. Alerts are switched off again just before this call so an overwrite
                ' prompt cannot appear.
                XlCurrentBk.SaveAs(tempFilename, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                XlApp.DisplayAlerts = True
                ' Only need to close the curent work book
                XlCurrentBk.Close(False)

                ' BLOB Encryption
                Dim encryptedFileNameBlob As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempFilename))
                ' Only the workbook bytes pass through EncryptBlob; the PNG preview is stored as
                ' plain bytes.
                Dim itemFileImageBlob As Byte() = File.ReadAllBytes(strTempFilenamePNG)

                ' Store the workbook and its preview image in the Data table
                Using SQLcmd As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @xlsxBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)

                    ' The blobs and the id are bound as parameters, so binary content goes in as
                    ' BLOBs rather than text. If no row has this ItemID, the UPDATE changes
                    ' nothing and no exception is raised.
                    SQLcmd.Parameters.AddWithValue("@xlsxBlob", encryptedFileNameBlob)
                    SQLcmd.Parameters.AddWithValue("@pngBlob", itemFileImageBlob)
                    SQLcmd.Parameters.AddWithValue("@id", itemId)
                    SQLcmd.ExecuteNonQuery()
                End Using

                ' The shared flag reports success only after the database write has run.
                boolLibraryAddInsert = True

            Catch ex As Exception
                boolLibraryAddInsert = False
                Log.[Error](ex, "Error while adding Excel workbook to the library.")
                Try
                    ' If the failure came after the copy was opened, it is closed without saving.
                    ' Any error from closing is swallowed so the logged exception stays the
                    ' original one.
                    If XlCurrentBk IsNot Nothing Then
                        XlCurrentBk.Close(False)
                    End If
                Catch ex2 As Exception

                End Try

            Finally
                ' Clean up the temporary files
                Try
                    ' tempFilename is still unset when the failure happened before the names were
                    ' built, so the null or blank check keeps File.Exists and File.Delete from
                    ' running on an empty path.
                    If Not String.IsNullOrWhiteSpace(tempFilename) AndAlso File.Exists(tempFilename) Then
                        File.Delete(tempFilename)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try
                Try
                    If Not String.IsNullOrWhiteSpace(strTempFilenamePNG) AndAlso File.Exists(strTempFilenamePNG) Then
                        File.Delete(strTempFilenamePNG)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try

                ' These settings are restored on every path through the method; calculation goes
                ' back to the mode captured at the start, while alerts are simply set back to
                ' True.
                XlApp.ScreenUpdating = True
                XlApp.EnableEvents = True
                XlApp.Calculation = xlCalculationState
                XlApp.DisplayAlerts = True

                ' The COM references are released here in Finally so Excel can drop them even
                ' after an exception. XlApp is not released.
                PelreZo.VELBENO_COM.Release(XlCht)
                PelreZo.VELBENO_COM.Release(XlChtObj)
                PelreZo.VELBENO_COM.Release(XlChtObjs)
                PelreZo.VELBENO_COM.Release(XlVisibleRng)
                PelreZo.VELBENO_COM.Release(XlSheet)

                PelreZo.VELBENO_COM.Release(XlWdw)
                PelreZo.VELBENO_COM.Release(XlActiveBk)
                PelreZo.VELBENO_COM.Release(XlCurrentBk)
                PelreZo.VELBENO_COM.Release(XlWBks)

            End Try
        End Sub

        ''' <summary>
        ''' Insert either image or shape from Library as picture from saved Excel file.
        ''' </summary>
        ''' <param name="itemId">For Shapes it's always 1. For images it's the rank of the image.</param>
        ''' <param name="connection">SQLite connection.</param>
        ''' <param name="InsertType">'Image' or 'Drawing'.</param>
        Public Shared Sub InsertShapeOrImage(itemId As Integer, connection As SQLiteConnection, InsertType As String)
            ' Reads the workbook blob for itemId, writes it to a temporary file and opens it with
            ' its window hidden. It then copies the shape named LibraryItemName from that
            ' workbook's first worksheet and pastes it onto the active sheet of the user's
            ' workbook.
            Dim XlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim XlWBks As Excel.Workbooks = Nothing
            Dim XlActiveBk As Excel.Workbook = Nothing
            Dim XlSheet As Excel.Worksheet = Nothing
            Dim XlLibBk As Excel.Workbook = Nothing
            Dim XlWdws As Excel.Windows = Nothing
            Dim XlWdw As Excel.Window = Nothing
            Dim XlLibSheets As Excel.Sheets = Nothing
            Dim XlLibSheet As Excel.Worksheet = Nothing
            Dim XlLibShapes As Excel.Shapes = Nothing
            Dim XlLibShapeToCopy As Excel.Shape = Nothing
            Dim tmpFileName As String = ""

            Try
                XlApp.ScreenUpdating = False
                XlActiveBk = XlApp.ActiveWorkbook
                ' The destination sheet is captured before the library workbook is opened, because
                ' opening it changes which workbook and sheet are active.
                XlSheet = XlActiveBk.ActiveSheet

                ' Retrieve the DrawingObject from the Data table and load it directly into Excel
                Using SQLcmd As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    SQLcmd.Parameters.AddWithValue("@id", itemId)
                    Using rdr As SQLiteDataReader = SQLcmd.ExecuteReader()
                        If rdr.Read() Then
                            ' Decryption and the temporary file write run under a lock on the
                            ' connection object, so code that locks the same connection does not
                            ' run this block at the same time.
                            SyncLock connection
                                ' TryCast yields Nothing when the column value is not a byte
                                ' array, instead of throwing.
                                Dim itemFileNameBlob As Byte() = LibraryConnector.DecryptBlob(TryCast(rdr.Item("ItemFileName"), Byte()))
                                Dim xlTempDir As String = Path.Combine(Path.GetTempPath, "PelreZo")
                                Directory.CreateDirectory(xlTempDir)

                                ' A file is written only when decryption returned data; otherwise
                                ' tmpFileName stays "" and the check below decides what happens
                                ' next.
                                If itemFileNameBlob IsNot Nothing Then
                                    tmpFileName = Path.Combine(xlTempDir, String.Concat(Guid.NewGuid().ToString, ".xlsx"))
                                    File.WriteAllBytes(tmpFileName, itemFileNameBlob)
                                End If
                            End SyncLock
                        End If
                    End Using
                End Using

                ' When isValidOfficeFile rejects the file, the method returns with no message and
                ' without setting the flag. The Finally block still restores screen updating and
                ' releases the COM objects.
                If isValidOfficeFile(tmpFileName, "xlsx") = False Then
                    Return
                End If

                XlWBks = XlApp.Workbooks

                XlLibBk = XlWBks.Open(tmpFileName)
                XlWdws = XlLibBk.Windows
                XlWdw = XlWdws.Item(1)
                ' Hiding the library workbook's window keeps it from showing to the user during
                ' the copy.
                XlWdw.Visible = False
                XlLibSheets = XlLibBk.Worksheets
                XlLibSheet = XlLibSheets.Item(1)

                XlLibShapes = XlLibSheet.Shapes

                ' Shapes.Item looks the shape up by name. A name with no matching shape makes it
                ' throw, which sends control to the Catch block and its error message.
                XlLibShapeToCopy = XlLibShapes.Item(LibraryItemName)
                If XlLibShapeToCopy IsNot Nothing Then
                    XlLibShapeToCopy.Copy()
                    ' Paste puts the copied shape on the destination sheet captured before the
                    ' library workbook was opened.
                    XlSheet.Paste()
                End If

                If XlLibBk IsNot Nothing Then
                    ' The library workbook is closed without saving, then its temporary file is
                    ' deleted, so nothing from the lookup is left open or on disk.
                    XlLibBk.Close(False)
                End If

                If IO.File.Exists(tmpFileName) Then
                    IO.File.Delete(tmpFileName)
                End If

                boolLibraryAddInsert = True
                MsgBox(LibMsgItemRetrievedSuccessfully, vbInformation, MsgBoxTITLE)

            Catch ex As Exception
                boolLibraryAddInsert = False
                Log.[Error](ex, "Error while adding " & InsertType & " from library")
                MsgBox(LibMsgItemRetrievedError, vbExclamation, MsgBoxTITLE)
                Try
                    ' This cleanup repeats the normal-path cleanup for failures, with its own
                    ' errors swallowed so the error message already shown stays the only one.
                    If XlLibBk IsNot Nothing Then
                        XlLibBk.Close(False)
                    End If

                    If IO.File.Exists(tmpFileName) Then
                        IO.File.Delete(tmpFileName)
                    End If
                Catch ex2 As Exception

                End Try

            Finally
                ' Screen updating is turned back on here in every case, including the early return
                ' after a failed file check.
                XlApp.ScreenUpdating = True
                PelreZo.VELBENO_COM.Release(XlLibShapeToCopy)
                PelreZo.VELBENO_COM.Release(XlLibShapes)
                PelreZo.VELBENO_COM.Release(XlLibSheet)
                PelreZo.VELBENO_COM.Release(XlLibSheets)
                PelreZo.VELBENO_COM.Release(XlWdw)
                PelreZo.VELBENO_COM.Release(XlWdws)
                PelreZo.VELBENO_COM.Release(XlLibBk)
                PelreZo.VELBENO_COM.Release(XlSheet)
                PelreZo.VELBENO_COM.Release(XlActiveBk)
                PelreZo.VELBENO_COM.Release(XlWBks)
            End Try

        End Sub
        ''' <summary>
        ''' Like InsertShapeOrImage, but copies the range named LibraryItemName from the first
        ''' worksheet of the stored workbook. It pastes the range at the current selection, then
        ''' copies every source row height and column width onto the pasted cells.
        ''' </summary>
        Public Shared Sub InsertRange(itemId As Integer, connection As SQLiteConnection)
            Dim XlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim XlWBks As Excel.Workbooks = Nothing
            Dim XlActiveBk As Excel.Workbook = Nothing
            Dim XlSheet As Excel.Worksheet = Nothing
            Dim XlLibBk As Excel.Workbook = Nothing
            Dim XlWdws As Excel.Windows = Nothing
            Dim XlWdw As Excel.Window = Nothing
            Dim XlLibSheets As Excel.Sheets = Nothing
            Dim XlLibSheet As Excel.Worksheet = Nothing
            Dim XlLibNames As Excel.Names = Nothing
            Dim XlLibName As Excel.Name = Nothing
            Dim XlLibSource As Excel.Range = Nothing
            Dim XlActiveBkRows As Excel.Range = Nothing
            Dim XlActiveBkDest As Excel.Range = Nothing
            Dim XlActiveBkDestRows As Excel.Range = Nothing
            Dim XlActiveBkDestCols As Excel.Range = Nothing
            Dim XlActiveBkCols As Excel.Range = Nothing
            Dim i As Integer
            Dim tmpFileName As String = ""

            Try
                XlApp.ScreenUpdating = False
                ' Alerts are suppressed so paste operations cannot stop on a confirmation dialog;
                ' Finally sets them back to True.
                XlApp.DisplayAlerts = False

                ' Retrieve the DrawingObject from the Data table and load it directly into Excel
                Using SQLcmd As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    SQLcmd.Parameters.AddWithValue("@id", itemId)
                    Using rdr As SQLiteDataReader = SQLcmd.ExecuteReader()
                        If rdr.Read() Then
                            SyncLock connection
                                Dim itemFileNameBlob As Byte() = LibraryConnector.DecryptBlob(TryCast(rdr.Item("ItemFileName"), Byte()))
                                Dim xlTempDir As String = Path.Combine(Path.GetTempPath, "PelreZo")
                                Directory.CreateDirectory(xlTempDir)

                                If itemFileNameBlob IsNot Nothing Then
                                    tmpFileName = Path.Combine(xlTempDir, String.Concat(Guid.NewGuid().ToString, ".xlsx"))
                                    File.WriteAllBytes(tmpFileName, itemFileNameBlob)
                                End If
                            End SyncLock
                        End If
                    End Using
                End Using

                If isValidOfficeFile(tmpFileName, "xlsx") = False Then
                    Return
                End If

                XlWBks = XlApp.Workbooks

                XlLibBk = XlWBks.Open(tmpFileName)

                XlWdws = XlLibBk.Windows
                XlWdw = XlWdws.Item(1)
                XlWdw.Visible = False
                XlLibSheets = XlLibBk.Worksheets
                XlLibSheet = XlLibSheets.Item(1)

                ' The name is looked up in the first worksheet's own Names collection, and
                ' RefersToRange turns it into the cell range to copy.
                XlLibNames = XlLibSheet.Names()
                XlLibName = XlLibNames.Item(LibraryItemName)
                XlLibSource = XlLibName.RefersToRange
                XlActiveBkRows = XlLibSource.Rows
                XlActiveBkCols = XlLibSource.Columns
                ' The source's Rows and Columns are taken before copying, because their counts and
                ' sizes drive the adjustment loops after the paste.
                XlLibSource.Copy()

                'Use PasteSpecial to preserve column withs
                XlActiveBkDest = XlApp.Selection
                ' The content itself (values, formulas, formats), as AddRange stored it.
                XlActiveBkDest.PasteSpecial(Paste:=Excel.XlPasteType.xlPasteAll, Operation:=Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone, SkipBlanks:=False, Transpose:=False)
                ' A second PasteSpecial with xlPasteColumnWidths applies the source column widths,
                ' which the full paste above does not carry.
                XlActiveBkDest.PasteSpecial(Paste:=Excel.XlPasteType.xlPasteColumnWidths, Operation:=Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone, SkipBlanks:=False, Transpose:=False)

                'Get the range object again to adjust the row height
                XlActiveBkDest = XlApp.Selection
                ' Selection is read again after pasting so the row and column collections below
                ' come from the selection left by the paste.
                XlActiveBkDestRows = XlActiveBkDest.Rows
                XlActiveBkDestCols = XlActiveBkDest.Columns
                'Adjust the row height
                For i = 1 To XlActiveBkRows.Count
                    ' Each source row height is copied to the row with the same index in the
                    ' destination. For example, a 3-row by 4-column source sets heights on rows 1
                    ' to 3 and widths on columns 1 to 4.
                    XlActiveBkDestRows(i).RowHeight = XlActiveBkRows(i).RowHeight
                Next

                'Adjust the column width
                For i = 1 To XlActiveBkCols.Count
                    ' Column widths are set again one by one from the source, on the same
                    ' index-by-index basis as the row heights.
                    XlActiveBkDestCols(i).ColumnWidth = XlActiveBkCols(i).ColumnWidth
                Next

                ' The library workbook is closed without saving and its temporary file removed
                ' before success is reported.
                If XlLibBk IsNot Nothing Then
                    XlLibBk.Close(False)
                End If

                If IO.File.Exists(tmpFileName) Then
                    IO.File.Delete(tmpFileName)
                End If

                boolLibraryAddInsert = True
                ' The success message is shown only after the paste, the size adjustments and the
                ' cleanup have all run without an exception.
                MsgBox(LibMsgItemRetrievedSuccessfully, vbInformation, MsgBoxTITLE)

            Catch ex As Exception
                boolLibraryAddInsert = False
                Log.[Error](ex, "Error while adding range FROM library")
                MsgBox(LibMsgItemRetrievedError, vbExclamation, MsgBoxTITLE)
                Try
                    If XlLibBk IsNot Nothing Then
                        XlLibBk.Close(False)
                    End If

                    ' Failure cleanup mirrors the normal path; errors here are swallowed so the
                    ' logged exception is the one that caused the failure.
                    If IO.File.Exists(tmpFileName) Then
                        IO.File.Delete(tmpFileName)
                    End If
                Catch ex2 As Exception

                End Try
            Finally
                ' Alerts and screen updating are restored here whether the method succeeded,
                ' failed or returned early, and the COM references are released after them.
                XlApp.DisplayAlerts = True
                XlApp.ScreenUpdating = True
                PelreZo.VELBENO_COM.Release(XlActiveBkCols)
                PelreZo.VELBENO_COM.Release(XlActiveBkDestCols)
                PelreZo.VELBENO_COM.Release(XlActiveBkDestRows)
                PelreZo.VELBENO_COM.Release(XlActiveBkDest)
                PelreZo.VELBENO_COM.Release(XlActiveBkRows)
                PelreZo.VELBENO_COM.Release(XlLibSource)
                PelreZo.VELBENO_COM.Release(XlLibName)
                PelreZo.VELBENO_COM.Release(XlLibNames)
                PelreZo.VELBENO_COM.Release(XlLibSheet)
                PelreZo.VELBENO_COM.Release(XlLibSheets)
                PelreZo.VELBENO_COM.Release(XlWdw)
                PelreZo.VELBENO_COM.Release(XlWdws)
                PelreZo.VELBENO_COM.Release(XlLibBk)
                PelreZo.VELBENO_COM.Release(XlSheet)
                PelreZo.VELBENO_COM.Release(XlActiveBk)
                PelreZo.VELBENO_COM.Release(XlWBks)

            End Try
        End Sub

    End Class

End Class
