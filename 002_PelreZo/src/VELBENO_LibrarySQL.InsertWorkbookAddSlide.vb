' Moves library items between the Office hosts and a SQLite table named Data, keyed by ItemID.
' Workbooks are read out of ItemFileName, decrypted through LibraryConnector and opened from a
' temp file. Images, whole presentations and single slides become a temp file plus a PNG preview
' on disk; the file is encrypted and both go into the ItemFileName and ItemFileImage columns of an
' existing row. Each routine reports its outcome through the shared
' VELBENO_Language.boolLibraryAddInsert flag instead of a return value, and its Finally block
' releases the COM objects it took through VELBENO_COM.Release.
Imports System.Data
Imports System.Data.SQLite
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports System.Text.RegularExpressions
Imports NLog
Imports NLog.Fluent

Partial Public Class VELBENO_LibrarySQL

    Partial Class ExcelLibrary
        ''' <summary>
        ''' Decrypts the workbook stored for itemId into the PelreZo temp folder and opens it in
        ''' Excel. It reports the outcome through boolLibraryAddInsert and a message box.
        ''' </summary>
        Public Shared Sub InsertWorkbook(itemId As Integer, connection As SQLiteConnection, itemName As String)
            ' The host application is borrowed from the running add-in instance and is never
            ' released here, unlike the objects fetched from it below.
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp

            Dim WBKs As Excel.Workbooks = Nothing
            Dim OpenWbk As Excel.Workbook = Nothing
            Dim WBKsActiveSheet As Excel.Sheets = Nothing
            Dim wSH1 As Excel.Worksheet = Nothing
            Dim wSH2 As Excel.Worksheet = Nothing
            Dim wSH3 As Excel.Worksheet = Nothing
            Dim NewWorkbook As Excel.Workbook = Nothing
            Dim xWin As Excel.Windows = Nothing
            Dim xWindow As Excel.Window = Nothing
            Dim tempXlsxPath As String = ""

            ' ScreenUpdating stays off for the whole routine; Finally turns it back on for every
            ' path, including the Exit Sub below, because Exit Sub inside a Try still runs
            ' Finally.
            Try
                app.ScreenUpdating = False

                ' Set worksheet variables
                OpenWbk = app.ActiveWorkbook
                ' ActiveWorkbook is Nothing when no workbook is open, so the sheet references are
                ' only taken when one exists and otherwise stay Nothing.
                If OpenWbk IsNot Nothing Then
                    WBKsActiveSheet = OpenWbk.Worksheets
                    wSH1 = OpenWbk.ActiveSheet
                End If

                'Retrieve the file and create a temp xlsx
                Using selectCommand As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    ' The id goes in as a parameter, so it never becomes part of the SQL text.
                    selectCommand.Parameters.AddWithValue("@id", itemId)

                    Using reader = selectCommand.ExecuteReader()
                        ' Only the first matching row is read; with no row, or a Nothing blob, no
                        ' file is written and tempXlsxPath stays empty for the check below.
                        If reader.Read() Then
                            ' TryCast yields Nothing when the column holds no byte array, for
                            ' example a NULL value, and that Nothing is handed to DecryptBlob as
                            ' is.
                            Dim fileBlob As Byte() = LibraryConnector.DecryptBlob(TryCast(reader("ItemFileName"), Byte()))
                            Dim tempFolder As String = Path.Combine(Path.GetTempPath(), "PelreZo")
                            ' CreateDirectory does nothing when the folder already exists, so
                            ' repeated inserts reuse one PelreZo folder.
                            Directory.CreateDirectory(tempFolder)

                            If fileBlob IsNot Nothing Then
                                ' Each character Windows forbids in a file name becomes an
                                ' underscore, so an item named Q1/Q2 is written as Q1_Q2.xlsx;
                                ' names that differ only in such characters share one file.
                                tempXlsxPath = Path.Combine(tempFolder,
                                        New String(itemName.Select(
                                            Function(c) If(Array.IndexOf(Path.GetInvalidFileNameChars(), c) >= 0, "_"c, c)
                                            ).ToArray()) & ".xlsx")
                                ' A file of that name already in the folder is overwritten with
                                ' the blob, unless Excel holds it open from an earlier insert:
                                ' then that open workbook is brought forward.
                                Try
                                    File.WriteAllBytes(tempXlsxPath, fileBlob)
                                Catch ex As IOException
                                    ' Only IOException is caught here; other errors, such as a
                                    ' denied path, go to the outer Catch and the error message.
                                    Log.Info("Temp workbook is open; the open copy is used")
                                End Try
                            End If
                        End If
                    End Using
                End Using

                ' Leaving here sets neither flag value and shows no message, so the caller still
                ' sees whatever boolLibraryAddInsert held before.
                If Not isValidOfficeFile(tempXlsxPath, "xlsx") Then Exit Sub

                WBKs = app.Workbooks

                ' Open the temp workbook
                NewWorkbook = WBKs.Open(tempXlsxPath)
                ' The opened copy is saved straight away, so the file on disk matches the workbook
                ' Excel now holds.
                NewWorkbook.Save()

                ' The flag is set before the message box, so it is already True while the user
                ' reads the success message.
                VELBENO_Language.boolLibraryAddInsert = True
                MsgBox(VELBENO_Language.LibMsgItemRetrievedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding workbook FROM library")
                MsgBox(VELBENO_Language.LibMsgItemRetrievedError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Finally
                app.ScreenUpdating = True

                ' NewWorkbook is released but never closed, so the inserted workbook stays open in
                ' Excel for the user.
                VELBENO_COM.Release(xWindow)
                VELBENO_COM.Release(xWin)
                VELBENO_COM.Release(NewWorkbook)
                VELBENO_COM.Release(wSH3)
                VELBENO_COM.Release(wSH2)
                VELBENO_COM.Release(wSH1)
                VELBENO_COM.Release(WBKsActiveSheet)
                VELBENO_COM.Release(OpenWbk)
                VELBENO_COM.Release(WBKs)
            End Try
        End Sub

        ''' <summary>
        ''' Wraps an image file in a throwaway workbook, renders a PNG preview of it through a
        ''' temporary chart, and stores the encrypted workbook plus the PNG in the existing Data row
        ''' for itemId.
        ''' </summary>
        Public Shared Sub FromFileImportImage(itemId As Integer, connection As SQLiteConnection, ImportFilePath As String)
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim newWorkbook As Excel.Workbook = Nothing
            Dim sheet As Excel.Worksheet = Nothing
            Dim selectedCell As Excel.Range = Nothing
            Dim selectedShapes As Excel.Shapes = Nothing
            Dim newShape As Excel.Shape = Nothing
            Dim chartObjects As Excel.ChartObjects = Nothing
            Dim chartObject As Excel.ChartObject = Nothing
            Dim chart As Excel.Chart = Nothing

            'Capture prior state
            Dim priorCalculation As Excel.XlCalculation = Excel.XlCalculation.xlCalculationAutomatic
            ' This flag guards both the switch to manual calculation and the restore in Finally,
            ' so Calculation is only written back with a value that was actually read.
            Dim calculationCaptured As Boolean = False
            Try
                priorCalculation = app.Calculation
                calculationCaptured = True
            Catch ex As Exception
                ' Calculation cannot be read while no workbook is open
            End Try
            ' Marks that the workbook was closed on the normal path, so Finally does not close it
            ' a second time.
            Dim newWorkbookClosed As Boolean = False
            Dim workbooks As Excel.Workbooks = Nothing
            Dim tempXlsxPath As String = ""
            Dim xlsxName As String
            Dim pngName As String

            Try
                app.ScreenUpdating = False
                ' Events are off so other handlers in Excel do not react to the throwaway workbook
                ' being created, filled and closed.
                app.EnableEvents = False
                If calculationCaptured Then app.Calculation = Excel.XlCalculation.xlCalculationManual

                ' Open a new workbook and insert the picture inside
                workbooks = app.Workbooks
                newWorkbook = workbooks.Add()
                sheet = newWorkbook.Sheets(1)
                selectedShapes = sheet.Shapes
                selectedCell = sheet.Range("A1")

                ' When the file is missing, the work below is skipped but the flag still becomes
                ' True, and no row is updated.
                If IO.File.Exists(ImportFilePath) = True Then
                    ' The image is loaded only for its pixel size and disposed at once, which
                    ' frees the lock Image.FromFile keeps on the file before Excel reads it.
                    Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(ImportFilePath)
                    Dim width As Double = img.Width
                    Dim height As Double = img.Height
                    img.Dispose()

                    Dim top As Double = selectedCell.Top
                    Dim left As Double = selectedCell.Left

                    ' LinkToFile is false and SaveWithDocument true, so the picture is embedded;
                    ' it sits at the top-left of A1 and its pixel counts are used as points, so an
                    ' 800 by 600 image becomes an 800 by 600 point shape.
                    newShape = selectedShapes.AddPicture(
                                    ImportFilePath,
                                    Core.MsoTriState.msoFalse,
                                    Core.MsoTriState.msoCTrue,
                                    left,
                                    top,
                                    width,
                                    height)
                    newShape.Name = VELBENO_Language.LibraryItemName

                    Dim pictureCopied = False

                    ' Retry loop for CopyPicture to handle the E_FAIL (HRESULT 0x80004005) exception
                    ' after a successful push of an image in library
                    Clipboard.Clear()
                    Const maxRetries As Integer = 10
                    ' Up to ten tries with 250 ms between them, so the routine sleeps at most nine
                    ' times, about 2.25 seconds, before it throws with the last error as inner
                    ' exception.
                    For attempt As Integer = 1 To 10
                        Try
                            newShape.CopyPicture(Appearance:=Missing.Value, Format:=Missing.Value)
                            pictureCopied = True
                            Exit For
                        Catch ex As Exception
                            If attempt = 10 Then
                                Throw New Exception("Failed to copy picture after " & maxRetries & " attempts.", ex)
                            Else
                                ' Wait before retrying
                                System.Threading.Thread.Sleep(250)
                            End If
                        End Try
                    Next

                    ' A GUID name keeps parallel or repeated imports from colliding in the shared
                    ' temp folder.
                    xlsxName = Guid.NewGuid.ToString & ".xlsx"
                    tempXlsxPath = Path.Combine(Path.GetTempPath(), xlsxName)

                    ' The chart is sized from the shape, with each side raised to at least 3
                    ' points: a 1 by 40 shape gives a 3 by 40 chart.
                    Dim width2 As Double = newShape.Width
                    Dim height2 As Double = newShape.Height

                    If newShape.Width < 3 Then
                        width2 = 3
                    End If
                    If newShape.Height < 3 Then
                        height2 = 3
                    End If

                    ' The PNG takes the same GUID name as the workbook with a .png extension, so
                    ' both temp files sit side by side.
                    pngName = Replace(tempXlsxPath, ".xlsx", ".png")
                    chartObjects = sheet.ChartObjects
                    ' Pasting the copied picture into an empty chart and exporting that chart is
                    ' what produces the PNG preview; the chart is deleted afterwards so it is not
                    ' saved into the workbook.
                    chartObject = chartObjects.Add(0, 0, width2, height2)
                    With chartObject
                        .Activate()
                        chart = .Chart
                        chart.Paste()
                        chart.Export(pngName, "PNG")
                        chartObject.Delete()
                    End With

                    ' Alerts are off only around SaveAs so no prompt blocks the save; Finally
                    ' switches them on again in case SaveAs throws.
                    app.DisplayAlerts = False
                    newWorkbook.SaveAs(Filename:=tempXlsxPath)
                    app.DisplayAlerts = True
                    ' Close(False) discards any later changes, and the flag that follows keeps
                    ' Finally from closing the workbook again.
                    newWorkbook.Close(False)
                    newWorkbookClosed = True
                    ' Only the workbook is encrypted; the PNG preview is stored as plain bytes.
                    Dim xlsxBlob As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempXlsxPath))
                    Dim pngBlob As Byte() = File.ReadAllBytes(pngName)

                    'Insert it in the db
                    Using updateCommand As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @xlsxBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)

                        updateCommand.Parameters.AddWithValue("@xlsxBlob", xlsxBlob)
                        updateCommand.Parameters.AddWithValue("@pngBlob", pngBlob)
                        updateCommand.Parameters.AddWithValue("@id", itemId)
                        ' UPDATE only changes an existing row: with no row for itemId nothing is
                        ' written, no error is raised, and the flag still becomes True.
                        updateCommand.ExecuteNonQuery()
                    End Using

                End If

                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while importing image from file to the library.")
            Finally
                ' Delete temp files
                Try
                    ' Each temp file is deleted in its own Try, so failing to delete one still
                    ' lets the other be removed and the Excel state be restored.
                    If Not String.IsNullOrWhiteSpace(tempXlsxPath) Then
                        If File.Exists(tempXlsxPath) Then
                            File.Delete(tempXlsxPath)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try

                Try
                    If Not String.IsNullOrWhiteSpace(pngName) Then
                        If File.Exists(pngName) Then
                            File.Delete(pngName)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try


                ' Covers a failure before the normal Close, so the throwaway workbook is not left
                ' open in Excel.
                If newWorkbook IsNot Nothing AndAlso Not newWorkbookClosed Then
                    Try
                        newWorkbook.Close(False)
                    Catch ex As Exception
                        Log.Info("Cannot close temp workbook")
                    End Try
                End If

                ' Restore prior state
                app.ScreenUpdating = True
                app.EnableEvents = True
                ' Restoring DisplayAlerts here as well covers the case where SaveAs threw while
                ' alerts were switched off.
                app.DisplayAlerts = True
                If calculationCaptured Then app.Calculation = priorCalculation

                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(chartObject)
                VELBENO_COM.Release(chartObjects)
                VELBENO_COM.Release(newShape)
                VELBENO_COM.Release(selectedShapes)
                VELBENO_COM.Release(selectedCell)
                VELBENO_COM.Release(sheet)
                VELBENO_COM.Release(newWorkbook)
                VELBENO_COM.Release(workbooks)
            End Try
        End Sub

    End Class

    Partial Class PowerPointLibrary
        ''' <summary>
        ''' Classifies the first shape of the PowerPoint selection: a picture gives IMAGE, any other
        ''' shape gives SHAPE. If reading the selection, its ShapeRange or its first shape fails,
        ''' the inner Catch sends control to Normal_Exit and OTHER is returned; errors after that
        ''' are logged and end at the same label.
        ''' </summary>
        Public Shared Function CheckSelectionTypePPT() As String ' Return type: IMAGE / SHAPE / OTHER
            Dim app As PowerPoint.Application = AddinModule.CurrentInstance.PowerPointApp
            Dim window As PowerPoint.DocumentWindow = Nothing
            Dim selection As PowerPoint.Selection = Nothing
            Dim shapeRange As PowerPoint.ShapeRange = Nothing
            Dim selectedShape As PowerPoint.Shape = Nothing

            Try
                window = app.ActiveWindow
                Dim eErrLabel As Boolean = False
                Try
                    selection = window.Selection
                    shapeRange = selection.ShapeRange
                    ' ShapeRange is indexed from 1, so this is the first selected shape.
                    selectedShape = shapeRange(1)
                Catch ex As Exception
                    eErrLabel = True
                End Try

                ' Jumping out of the Try still runs Finally, so the partly obtained COM objects
                ' are released before OTHER is returned.
                If eErrLabel = True Then GoTo Normal_Exit

                If selectedShape.Type = Core.MsoShapeType.msoPicture Then
                    Return "IMAGE"
                ElseIf selectedShape.Type <> Core.MsoShapeType.msoPicture Then
                    Return "SHAPE"
                Else
                    Return "OTHER"
                End If

            Catch ex As Exception
                Log.Error(ex, "Error while checking ppt selection for library proc")
            Finally
                VELBENO_COM.Release(selectedShape)
                VELBENO_COM.Release(shapeRange)
                VELBENO_COM.Release(selection)
                VELBENO_COM.Release(window)
            End Try

Normal_Exit:
            Return "OTHER"
        End Function

        ''' <summary>
        ''' Stores the whole active presentation as an encrypted .pptx and the slide shown in the
        ''' active window as its PNG preview, in the existing Data row for itemId.
        ''' </summary>
        Public Shared Sub AddPresentation(itemId As Integer, connection As SQLiteConnection)
            Dim app As PowerPoint.Application = AddinModule.CurrentInstance.PowerPointApp
            Dim window As PowerPoint.DocumentWindow = Nothing
            Dim pre As PowerPoint.Presentation = Nothing
            Dim view As PowerPoint.View = Nothing
            Dim slide As PowerPoint.Slide = Nothing
            Dim PPTs As PowerPoint.Presentations = Nothing
            Dim newPre As PowerPoint.Presentation = Nothing
            Dim newPreClosed As Boolean = False
            Dim tempPptxPath As String
            Dim tempPngPath As String
            Try
                window = app.ActiveWindow
                pre = app.ActivePresentation
                view = window.View
                slide = view.Slide

                'Get the temp pptx
                Dim tempFolder As String = Path.GetTempPath()
                Dim xlsxName As String = Guid.NewGuid.ToString & ".pptx"
                tempPptxPath = Path.Combine(tempFolder, xlsxName)

                ' SaveCopyAs writes an Open XML copy with TrueType fonts embedded and leaves the
                ' active presentation's own file name and saved state unchanged.
                pre.SaveCopyAs(tempPptxPath, PowerPoint.PpSaveAsFileType.ppSaveAsOpenXMLPresentation, Core.MsoTriState.msoTrue)

                ' Open the copied presentation
                PPTs = app.Presentations
                ' The copy is opened and saved over itself with alerts off, so no overwrite prompt
                ' can stop the save, then closed before its bytes are read.
                newPre = PPTs.Open(tempPptxPath)
                app.DisplayAlerts = False

                'overwrite newPre 
                newPre.SaveAs(tempPptxPath)
                app.DisplayAlerts = True
                newPre.Close()
                newPreClosed = True

                ' Get the temp png
                tempPngPath = Replace(tempPptxPath, ".pptx", ".png")
                ' The preview is exported from the slide on screen in the original presentation,
                ' not from the copy.
                slide.Export(tempPngPath, "PNG", 0, 0)


                ' Only the presentation is encrypted; the PNG preview is stored as plain bytes.
                Dim pptxBlob As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempPptxPath))
                Dim pngBlob As Byte() = File.ReadAllBytes(tempPngPath)

                'Insert it in the db
                Using updateCommand As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @pptBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)

                    updateCommand.Parameters.AddWithValue("@pptBlob", pptxBlob)
                    updateCommand.Parameters.AddWithValue("@pngBlob", pngBlob)
                    updateCommand.Parameters.AddWithValue("@id", itemId)
                    ' With no row for itemId the UPDATE changes nothing and raises no error, so
                    ' the flag still becomes True.
                    updateCommand.ExecuteNonQuery()
                End Using

                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error adding ppt slide to the library")
            Finally
                ' Delete temp files
                Try
                    If Not String.IsNullOrWhiteSpace(tempPptxPath) Then
                        If File.Exists(tempPptxPath) Then
                            File.Delete(tempPptxPath)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try

                Try
                    If Not String.IsNullOrWhiteSpace(tempPngPath) Then
                        If File.Exists(tempPngPath) Then
                            File.Delete(tempPngPath)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try

                ' Alerts are switched on again here in case SaveAs threw while they were off.
                app.DisplayAlerts = True
                ' Covers a failure after the copy was opened but before its normal Close, so it is
                ' not left open in PowerPoint.
                If newPre IsNot Nothing AndAlso Not newPreClosed Then
                    Try
                        newPre.Close()
                    Catch ex As Exception
                        Log.Info("Cannot close temp presentation")
                    End Try
                End If

                VELBENO_COM.Release(newPre)
                VELBENO_COM.Release(PPTs)
                VELBENO_COM.Release(slide)
                VELBENO_COM.Release(view)
                VELBENO_COM.Release(pre)
                VELBENO_COM.Release(window)

            End Try
        End Sub

        ''' <summary>
        ''' Stores only the slide shown in the active window: it is pasted into a new presentation,
        ''' which is saved as an encrypted .pptx together with a PNG of the original slide, into the
        ''' existing Data row for itemId.
        ''' </summary>
        Public Shared Sub AddSlide(itemId As Integer, connection As SQLiteConnection)
            Dim app As PowerPoint.Application = AddinModule.CurrentInstance.PowerPointApp
            Dim window As PowerPoint.DocumentWindow = Nothing
            Dim pre As PowerPoint.Presentation = Nothing
            Dim view As PowerPoint.View = Nothing
            Dim slide As PowerPoint.Slide = Nothing
            Dim PPTs As PowerPoint.Presentations = Nothing
            Dim newPre As PowerPoint.Presentation = Nothing
            Dim Slides As PowerPoint.Slides = Nothing
            Dim Designs As PowerPoint.Designs = Nothing
            Dim CurrentDesign As PowerPoint.Design = Nothing
            Dim DesignMaster As PowerPoint.Master = Nothing
            Dim CustomLayouts As PowerPoint.CustomLayouts = Nothing
            Dim TheLayout As PowerPoint.CustomLayout = Nothing
            Dim TempSlide As PowerPoint.Slide = Nothing
            Dim newPreClosed As Boolean = False
            Dim tempPptxPath As String
            Dim tempPngPath As String

            Try
                window = app.ActiveWindow
                pre = app.ActivePresentation
                view = window.View
                slide = view.Slide

                PPTs = app.Presentations
                ' The shared task-pane flag is set False before the new presentation appears, and
                ' nothing in this routine sets it back.
                VELBENO_Language.TaskPaneVisibilityPPT = False
                ' The new presentation starts with no slides, so a slide using the first custom
                ' layout of its first design is added to give Paste a position to refer to.
                newPre = PPTs.Add()
                Slides = newPre.Slides
                Designs = newPre.Designs
                CurrentDesign = Designs(1)
                DesignMaster = CurrentDesign.SlideMaster
                CustomLayouts = DesignMaster.CustomLayouts
                TheLayout = CustomLayouts(1)

                ' TempSlide is at index 1 and the copy is pasted at index 2; deleting TempSlide
                ' then leaves the pasted slide alone at index 1.
                TempSlide = Slides.AddSlide(1, TheLayout)
                ' The slide goes through the clipboard, so whatever the clipboard held before is
                ' replaced.
                slide.Copy()
                Slides.Paste(TempSlide.SlideIndex + 1)
                TempSlide.Delete()

                'Get the temp pptx
                Dim tempFolder As String = Path.GetTempPath()
                Dim xlsxName As String = Guid.NewGuid.ToString & ".pptx"
                tempPptxPath = Path.Combine(tempFolder, xlsxName)

                app.DisplayAlerts = False
                ' The GUID file name keeps repeated saves from colliding, and alerts are off so no
                ' prompt blocks the save.
                newPre.SaveAs(tempPptxPath)
                app.DisplayAlerts = True
                newPre.Close()
                newPreClosed = True
                ' Get the temp png
                tempPngPath = Replace(tempPptxPath, ".pptx", ".png")
                ' The preview comes from the original slide in the active presentation, not from
                ' the pasted copy.
                slide.Export(tempPngPath, "PNG", 0, 0)


                Dim pptxBlob As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempPptxPath))
                Dim pngBlob As Byte() = File.ReadAllBytes(tempPngPath)

                'Insert it in the db
                Using updateCommand As New SQLiteCommand("
                    UPDATE Data 
                    SET 
                        ItemFileName = @pptBlob, 
                        ItemFileImage = @pngBlob
                    WHERE ItemID = @id", connection)

                    updateCommand.Parameters.AddWithValue("@pptBlob", pptxBlob)
                    updateCommand.Parameters.AddWithValue("@pngBlob", pngBlob)
                    updateCommand.Parameters.AddWithValue("@id", itemId)
                    ' As in AddPresentation, a missing row for itemId leaves the table unchanged
                    ' without an error.
                    updateCommand.ExecuteNonQuery()
                End Using

                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error adding ppt slide to the library")
            Finally
                ' Delete temp files
                Try
                    If Not String.IsNullOrWhiteSpace(tempPptxPath) Then
                        If File.Exists(tempPptxPath) Then
                            File.Delete(tempPptxPath)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try

                Try
                    If Not String.IsNullOrWhiteSpace(tempPngPath) Then
                        If File.Exists(tempPngPath) Then
                            File.Delete(tempPngPath)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try

                app.DisplayAlerts = True
                ' Covers a failure after the new presentation was created but before its normal
                ' Close, so it does not stay open in PowerPoint.
                If newPre IsNot Nothing AndAlso Not newPreClosed Then
                    Try
                        newPre.Close()
                    Catch ex As Exception
                        Log.Info("Cannot close temp presentation")
                    End Try
                End If

                ' The layout, design, slide and presentation objects are released after the file
                ' work is done, including those of the presentation that was already closed above.
                VELBENO_COM.Release(TempSlide)
                VELBENO_COM.Release(TheLayout)
                VELBENO_COM.Release(CustomLayouts)
                VELBENO_COM.Release(DesignMaster)
                VELBENO_COM.Release(CurrentDesign)
                VELBENO_COM.Release(Designs)
                VELBENO_COM.Release(Slides)
                VELBENO_COM.Release(newPre)
                VELBENO_COM.Release(PPTs)
                VELBENO_COM.Release(slide)
                VELBENO_COM.Release(view)
                VELBENO_COM.Release(pre)
                VELBENO_COM.Release(window)


            End Try
        End Sub
    End Class
End Class
