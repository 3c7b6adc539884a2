Imports System.Data.SQLite
Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint

Partial Public Class VELBENO_LibrarySQL
    Partial Public Class PowerPointLibrary

        Public Shared Sub AddShape(itemId As Integer, connection As SQLiteConnection)
            ' Store the selected shape (not a picture) of the active PowerPoint presentation in the library database.
            ' It copies the shape to a new presentation, saves it as a temporary pptx file and exports a PNG preview,
            ' then stores the encrypted pptx file and the image in the database row of the item.
            ' The temp files are deleted after processing. If no shape is selected, nothing is stored.
            ' Errors are logged and reported through VELBENO_Language.boolLibraryAddInsert.
            Dim app = CType(AddinModule.CurrentInstance.PowerPointApp, Microsoft.Office.Interop.PowerPoint.Application)
            Dim doc As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim selection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
            Dim shapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim shape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim pres As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim presen As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim wins As Microsoft.Office.Interop.PowerPoint.DocumentWindows = Nothing
            Dim win As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim designs As Microsoft.Office.Interop.PowerPoint.Designs = Nothing
            Dim design As Microsoft.Office.Interop.PowerPoint.Design = Nothing
            Dim master As Microsoft.Office.Interop.PowerPoint.Master = Nothing
            Dim layouts As Microsoft.Office.Interop.PowerPoint.CustomLayouts = Nothing
            Dim layout As Microsoft.Office.Interop.PowerPoint.CustomLayout = Nothing
            Dim slide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim sliderShape As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
            Dim singleShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim tempFileToAnalyze As String
            Dim tempFileToAnalyzePNG As String
            Try
                doc = app.ActiveWindow
                Dim bolError As Boolean = False
                Try
                    selection = doc.Selection
                    shapeRange = selection.ShapeRange
                    ' Collections here are 1-based. When several shapes are selected, only the
                    ' first one is stored.
                    shape = shapeRange(1)
                Catch ex As Exception
                    'No shape is selected, no shape is available or the selection is empty.
                    bolError = True
                End Try
                ' The Finally block still runs on this exit, so doc and whatever was acquired get
                ' released. boolLibraryAddInsert is not assigned on this path and keeps its
                ' previous value.
                If bolError = True Then
                    Exit Sub
                End If
                ' Pictures are left to AddImage. For a picture the row is not touched, but the
                ' flag below is still set to True.
                If shape.Type <> Microsoft.Office.Core.MsoShapeType.msoPicture Then

                    pres = app.Presentations
                    VELBENO_Language.TaskPaneVisibilityPPT = False
                    ' msoTrue opens the new presentation in a window. The window is fetched below
                    ' only so it can be released.
                    presen = pres.Add(MsoTriState.msoTrue)
                    wins = presen.Windows
                    win = wins(1)
                    slides = presen.Slides
                    designs = presen.Designs
                    ' The new slide uses layout 1 of the first design's master in the blank
                    ' presentation.
                    design = designs(1)
                    master = design.SlideMaster
                    layouts = master.CustomLayouts
                    layout = layouts(1)
                    slide = slides.AddSlide(1, layout)
                    sliderShape = slide.Shapes
                    ' Copy and Paste go through the Windows clipboard, so whatever the user had
                    ' copied is replaced.
                    shape.Copy()
                    sliderShape.Paste()
                    ' The paste is appended to the end of the collection, so the last index is the
                    ' pasted shape. Layout 1 may already have put placeholders on the slide, so
                    ' index 1 could be a placeholder.
                    singleShape = sliderShape(sliderShape.Count)
                    ' The stored file is found later by this name, in InsertShapeOrImage. Changing
                    ' how the name is set here breaks that lookup.
                    singleShape.Name = VELBENO_Language.LibraryItemName
                    tempFileToAnalyze = IO.Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pptx")
                    ' Only the extension changes. For example, "...\Temp\<guid>.pptx" becomes
                    ' "...\Temp\<guid>.png", so both temp files share one GUID.
                    tempFileToAnalyzePNG = Replace(tempFileToAnalyze, ".pptx", ".png")
                    ' Export runs while the shape's presentation is still open. After Close below,
                    ' singleShape no longer refers to a live shape.
                    singleShape.Export(tempFileToAnalyzePNG, Microsoft.Office.Interop.PowerPoint.PpShapeFormat.ppShapeFormatPNG)
                    ' Alerts are switched off so SaveAs runs without prompting the user.
                    app.DisplayAlerts = False
                    presen.SaveAs(tempFileToAnalyze, PpSaveAsFileType.ppSaveAsDefault, MsoTriState.msoTriStateMixed)
                    app.DisplayAlerts = True
                    ' Closing first releases PowerPoint's hold on the saved file before it is read
                    ' back and deleted.
                    presen.Close()
                    ' Encrypt the PowerPoint file before storing it
                    Dim fileBlob As Byte() = VELBENO_LibrarySQL.LibraryConnector.EncryptBlob(IO.File.ReadAllBytes(tempFileToAnalyze))
                    Dim imageBlob As Byte() = IO.File.ReadAllBytes(tempFileToAnalyzePNG)

                    ' Update both file and image data in the database
                    Using updateCommand As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @pptBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)
                        updateCommand.Parameters.AddWithValue("@pptBlob", fileBlob)
                        updateCommand.Parameters.AddWithValue("@pngBlob", imageBlob)
                        updateCommand.Parameters.AddWithValue("@id", itemId)
                        updateCommand.ExecuteNonQuery()
                    End Using
                End If
                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error adding ppt shape to the library")
                app.DisplayAlerts = True
                Try
                    If Not presen Is Nothing Then presen.Close()
                Catch exi As Exception

                End Try
            Finally
                Try
                    ' tempFileToAnalyze is still unset when the method exits early or the shape
                    ' was not processed. This check keeps File.Exists from running on it.
                    If Not String.IsNullOrWhiteSpace(tempFileToAnalyze) Then
                        If File.Exists(tempFileToAnalyze) Then
                            File.Delete(tempFileToAnalyze)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try
                Try
                    If Not String.IsNullOrWhiteSpace(tempFileToAnalyzePNG) Then
                        If File.Exists(tempFileToAnalyzePNG) Then
                            File.Delete(tempFileToAnalyzePNG)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try
                ' Objects are released children first, in reverse order of acquisition.
                VELBENO_COM.Release(singleShape)
                VELBENO_COM.Release(sliderShape)
                VELBENO_COM.Release(slide)
                VELBENO_COM.Release(layout)
                VELBENO_COM.Release(layouts)
                VELBENO_COM.Release(master)
                VELBENO_COM.Release(design)
                VELBENO_COM.Release(designs)
                VELBENO_COM.Release(slides)
                VELBENO_COM.Release(win)
                VELBENO_COM.Release(wins)
                VELBENO_COM.Release(presen)
                VELBENO_COM.Release(pres)
                VELBENO_COM.Release(shape)
                VELBENO_COM.Release(shapeRange)
                VELBENO_COM.Release(selection)
                VELBENO_COM.Release(doc)
            End Try
        End Sub
        ''' <summary>
        ''' Same steps as AddShape, but only for pictures. Both methods write the same columns, in
        ''' the same format.
        ''' </summary>
        Public Shared Sub AddImage(itemId As Integer, connection As SQLiteConnection)
            ' Store the selected picture of the active PowerPoint presentation in the library database.
            ' It checks that the selected shape is a picture, copies it to a new presentation,
            ' saves it as a temporary pptx file and exports a PNG preview, then stores both in the database row of the item.
            ' The temp files are deleted after processing.
            ' If the shape is not a picture, nothing is stored.
            ' Errors are logged and reported through VELBENO_Language.boolLibraryAddInsert.
            Dim app = CType(AddinModule.CurrentInstance.PowerPointApp, Microsoft.Office.Interop.PowerPoint.Application)
            Dim doc As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim selection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
            Dim shapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim shape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim pres As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim presen As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim wins As Microsoft.Office.Interop.PowerPoint.DocumentWindows = Nothing
            Dim win As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim designs As Microsoft.Office.Interop.PowerPoint.Designs = Nothing
            Dim design As Microsoft.Office.Interop.PowerPoint.Design = Nothing
            Dim master As Microsoft.Office.Interop.PowerPoint.Master = Nothing
            Dim layouts As Microsoft.Office.Interop.PowerPoint.CustomLayouts = Nothing
            Dim layout As Microsoft.Office.Interop.PowerPoint.CustomLayout = Nothing
            Dim slide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim sliderShape As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
            Dim singleShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim tempFileToAnalyze As String
            Dim tempFileToAnalyzePNG As String
            Try
                doc = app.ActiveWindow
                Dim bolError As Boolean = False
                Try
                    selection = doc.Selection
                    shapeRange = selection.ShapeRange
                    shape = shapeRange(1)
                Catch ex As Exception
                    'No shape is selected, no shape is available or the selection is empty.
                    bolError = True
                End Try
                If bolError = True Then
                    Exit Sub
                End If

                If shape.Type = Microsoft.Office.Core.MsoShapeType.msoPicture Then
                    pres = app.Presentations
                    VELBENO_Language.TaskPaneVisibilityPPT = False
                    presen = pres.Add(MsoTriState.msoTrue)
                    wins = presen.Windows
                    win = wins(1)
                    slides = presen.Slides
                    designs = presen.Designs
                    design = designs(1)
                    master = design.SlideMaster
                    layouts = master.CustomLayouts
                    layout = layouts(1)
                    slide = slides.AddSlide(1, layout)
                    sliderShape = slide.Shapes
                    shape.Copy()
                    sliderShape.Paste()
                    singleShape = sliderShape(sliderShape.Count)
                    singleShape.Name = VELBENO_Language.LibraryItemName
                    tempFileToAnalyze = IO.Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pptx")
                    tempFileToAnalyzePNG = Replace(tempFileToAnalyze, ".pptx", ".png")
                    singleShape.Export(tempFileToAnalyzePNG, Microsoft.Office.Interop.PowerPoint.PpShapeFormat.ppShapeFormatPNG)
                    app.DisplayAlerts = False
                    presen.SaveAs(tempFileToAnalyze, PpSaveAsFileType.ppSaveAsDefault, MsoTriState.msoTriStateMixed)
                    app.DisplayAlerts = True
                    presen.Close()
                    ' Encrypt the PowerPoint file before storing it
                    Dim fileBlob As Byte() = VELBENO_LibrarySQL.LibraryConnector.EncryptBlob(IO.File.ReadAllBytes(tempFileToAnalyze))
                    Dim imageBlob As Byte() = IO.File.ReadAllBytes(tempFileToAnalyzePNG)

                    ' Update both file and image data in the database
                    Using updateCommand As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @pptBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)
                        updateCommand.Parameters.AddWithValue("@pptBlob", fileBlob)
                        updateCommand.Parameters.AddWithValue("@pngBlob", imageBlob)
                        updateCommand.Parameters.AddWithValue("@id", itemId)
                        updateCommand.ExecuteNonQuery()
                    End Using
                End If
                VELBENO_Language.boolLibraryAddInsert = True
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error adding ppt image to the library")
                app.DisplayAlerts = True
                Try
                    If Not presen Is Nothing Then presen.Close()
                Catch exi As Exception

                End Try
            Finally
                Try
                    If Not String.IsNullOrWhiteSpace(tempFileToAnalyze) Then
                        If File.Exists(tempFileToAnalyze) Then
                            File.Delete(tempFileToAnalyze)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try
                Try
                    If Not String.IsNullOrWhiteSpace(tempFileToAnalyzePNG) Then
                        If File.Exists(tempFileToAnalyzePNG) Then
                            File.Delete(tempFileToAnalyzePNG)
                        End If
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try
                VELBENO_COM.Release(singleShape)
                VELBENO_COM.Release(sliderShape)
                VELBENO_COM.Release(slide)
                VELBENO_COM.Release(layout)
                VELBENO_COM.Release(layouts)
                VELBENO_COM.Release(master)
                VELBENO_COM.Release(design)
                VELBENO_COM.Release(designs)
                VELBENO_COM.Release(slides)
                VELBENO_COM.Release(win)
                VELBENO_COM.Release(wins)
                VELBENO_COM.Release(presen)
                VELBENO_COM.Release(pres)
                VELBENO_COM.Release(shape)
                VELBENO_COM.Release(shapeRange)
                VELBENO_COM.Release(selection)
                VELBENO_COM.Release(doc)
            End Try
        End Sub
        ''' <summary>
        ''' InsertType is only used in the log message.
        ''' </summary>
        Public Shared Sub InsertShapeOrImage(itemId As Integer, connection As SQLiteConnection, InsertType As String)
            ' Insert an image or shape stored in the library database into the current slide of the active presentation.
            ' It retrieves the encrypted ppt file blob from the database, writes it to a temporary file,
            ' checks if the file is a valid Office file, opens the file, locates the shape by name,
            ' copies and pastes it into the current slide, then closes the file and deletes the temp file.
            ' Shows messages for success or failure.
            Dim app = CType(AddinModule.CurrentInstance.PowerPointApp, Microsoft.Office.Interop.PowerPoint.Application)
            Dim pres As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim doc As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim view As Microsoft.Office.Interop.PowerPoint.View = Nothing
            Dim curSlide As Microsoft.Office.Interop.PowerPoint.Slide
            Dim curSlideShapes As Microsoft.Office.Interop.PowerPoint.Shapes
            Dim pres2 As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim presen2 As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim slides2 As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim slide2 As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim sliderShape As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
            Dim singleShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim tempFile As String
            Try
                pres = app.ActivePresentation
                doc = app.ActiveWindow
                view = doc.View
                curSlide = view.Slide
                curSlideShapes = curSlide.Shapes
                ' Try to read the blob from the database and write to temp file
                Using getCommand As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    getCommand.Parameters.AddWithValue("@id", itemId)
                    Using reader As SQLiteDataReader = getCommand.ExecuteReader()
                        If reader.Read() Then
                            ' A NULL or non-blob column gives Nothing here instead of an
                            ' exception.
                            Dim encryptedBlob As Byte() = TryCast(reader("ItemFileName"), Byte())
                            Dim decryptedBlob As Byte() = VELBENO_LibrarySQL.LibraryConnector.DecryptBlob(encryptedBlob)
                            ' Write to user temp folder
                            Dim tempFolder As String = Path.GetTempPath()
                            ' Ensure the folder exists
                            Dim appFolder As String = Path.Combine(tempFolder, "PelreZo")
                            Directory.CreateDirectory(appFolder)
                            ' With no row or a Nothing result, no file is written and tempFile
                            ' stays Nothing. The validity check below then decides whether to go
                            ' on.
                            If decryptedBlob Is Nothing Then
                            Else
                                tempFile = Path.Combine(appFolder, Guid.NewGuid().ToString() & ".pptx")
                                File.WriteAllBytes(tempFile, decryptedBlob)
                            End If
                        End If
                    End Using
                End Using

                ' This exit shows no message and does not set boolLibraryAddInsert.
                If VELBENO_LibrarySQL.isValidOfficeFile(tempFile, "pptx") = False Then
                    Exit Sub
                End If

                pres2 = app.Presentations
                ' The library file is opened without a window, so the user never sees it. It is
                ' closed again once the shape has been copied.
                presen2 = pres2.Open(tempFile, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)
                slides2 = presen2.Slides
                ' Files stored by AddShape and AddImage hold a single slide, so the item is always
                ' on slide 1.
                slide2 = slides2(1)
                sliderShape = slide2.Shapes
                ' The lookup depends on the name set before saving in AddShape and AddImage. Both
                ' sides must use the same VELBENO_Language.LibraryItemName, or stored items will not
                ' be found.
                singleShape = sliderShape(VELBENO_Language.LibraryItemName)
                If Not singleShape Is Nothing Then
                    singleShape.Copy()
                    ' The paste goes to the slide captured from the user's view before the library
                    ' file was opened.
                    curSlideShapes.Paste()
                    ' The library copy must be closed before the temp file can be deleted.
                    presen2.Close()
                End If
                If File.Exists(tempFile) Then
                    File.Delete(tempFile)
                End If
                VELBENO_Language.boolLibraryAddInsert = True
                MsgBox(VELBENO_Language.LibMsgItemRetrievedSuccessfully, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding " & InsertType & " from ppt library")
                MsgBox(VELBENO_Language.LibMsgItemRetrievedError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Try
                    ' The library copy is closed here as well, so the temp file can be removed
                    ' after a failure.
                    If Not presen2 Is Nothing Then presen2.Close()
                    If File.Exists(tempFile) Then
                        File.Delete(tempFile)
                    End If
                Catch exi As Exception

                End Try
            Finally
                VELBENO_COM.Release(singleShape)
                VELBENO_COM.Release(sliderShape)
                VELBENO_COM.Release(slide2)
                VELBENO_COM.Release(slides2)
                VELBENO_COM.Release(presen2)
                VELBENO_COM.Release(pres2)
                VELBENO_COM.Release(curSlideShapes)
                VELBENO_COM.Release(curSlide)
                VELBENO_COM.Release(view)
                VELBENO_COM.Release(doc)
                VELBENO_COM.Release(pres)
            End Try
        End Sub
        ''' <summary>
        ''' Uses the same temp-file steps as InsertShapeOrImage, but copies the whole slide instead
        ''' of a named shape.
        ''' </summary>
        Public Shared Sub InsertSlide(itemId As Integer, connection As SQLiteConnection)
            ' Insert a slide copy from the library database into the active PowerPoint presentation.
            ' It reads the encrypted ppt file blob from the database, writes it to a temporary file,
            ' checks if the file is a valid Office file, opens the file, copies the slide,
            ' and pastes it right after the current slide in the active presentation.
            ' The temp file is deleted after processing. Shows messages for success or failure.
            Dim app = CType(AddinModule.CurrentInstance.PowerPointApp, Microsoft.Office.Interop.PowerPoint.Application)
            Dim pres As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim doc As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim view As Microsoft.Office.Interop.PowerPoint.View = Nothing
            Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim curSlide As Microsoft.Office.Interop.PowerPoint.Slide
            Dim pres2 As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim presen2 As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim slides2 As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim slide2 As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim slide3 As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim tempFile As String
            Try
                pres = app.ActivePresentation
                doc = app.ActiveWindow
                view = doc.View
                slides = pres.Slides
                curSlide = view.Slide
                ' Try to read the blob from the database and write to temp file
                Using getCommand As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    getCommand.Parameters.AddWithValue("@id", itemId)
                    Using reader As SQLiteDataReader = getCommand.ExecuteReader()
                        If reader.Read() Then
                            Dim encryptedBlob As Byte() = TryCast(reader("ItemFileName"), Byte())
                            Dim decryptedBlob As Byte() = VELBENO_LibrarySQL.LibraryConnector.DecryptBlob(encryptedBlob)
                            ' Write to user temp folder
                            Dim tempFolder As String = Path.GetTempPath()
                            ' Ensure the folder exists
                            Dim appFolder As String = Path.Combine(tempFolder, "PelreZo")
                            Directory.CreateDirectory(appFolder)
                            If decryptedBlob Is Nothing Then
                            Else
                                tempFile = Path.Combine(appFolder, Guid.NewGuid().ToString() & ".pptx")
                                File.WriteAllBytes(tempFile, decryptedBlob)
                            End If
                        End If
                    End Using
                End Using

                If VELBENO_LibrarySQL.isValidOfficeFile(tempFile, "pptx") = False Then
                    Exit Sub
                End If

                pres2 = app.Presentations
                presen2 = pres2.Open(tempFile, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)
                slides2 = presen2.Slides
                ' Like the shape items, a stored slide is always slide 1 of its file.
                slide2 = slides2(1)
                If Not slide2 Is Nothing Then
                    slide2.Copy()
                    ' The slide goes directly after the current one. For example, with slide 3
                    ' current the copy becomes slide 4, and the old slide 4 moves to 5.
                    slide3 = slides.Paste(curSlide.SlideIndex + 1).Item(1)
                    presen2.Close()
                    ' This runs after Close, so the user's view moves to the newly pasted slide.
                    view.GotoSlide(slide3.SlideIndex)
                End If
                If File.Exists(tempFile) Then
                    File.Delete(tempFile)
                End If
                VELBENO_Language.boolLibraryAddInsert = True
                MsgBox(VELBENO_Language.LibMsgItemRetrievedSuccessfully, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding slide from ppt library")
                MsgBox(VELBENO_Language.LibMsgItemRetrievedError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Try
                    If Not presen2 Is Nothing Then presen2.Close()
                    If File.Exists(tempFile) Then
                        File.Delete(tempFile)
                    End If
                Catch exi As Exception

                End Try
            Finally
                VELBENO_COM.Release(slide3)
                VELBENO_COM.Release(slide2)
                VELBENO_COM.Release(slides2)
                VELBENO_COM.Release(presen2)
                VELBENO_COM.Release(pres2)
                VELBENO_COM.Release(curSlide)
                VELBENO_COM.Release(slides)
                VELBENO_COM.Release(view)
                VELBENO_COM.Release(doc)
                VELBENO_COM.Release(pres)
            End Try
        End Sub
        ''' <summary>
        ''' The temp file is named after the item, so the new window shows that name. The file is
        ''' not deleted, because it stays open as the user's presentation.
        ''' </summary>
        Public Shared Sub InsertPresentation(itemId As Integer, connection As SQLiteConnection, itemName As String)
            ' Open a presentation stored in the library database in the PowerPoint application.
            ' It reads the encrypted pptx file blob from the database, writes it to a temporary file named after the item,
            ' checks if the file is a valid Office file, and opens the file in a window.
            ' Shows messages for success or failure.
            Dim app = CType(AddinModule.CurrentInstance.PowerPointApp, Microsoft.Office.Interop.PowerPoint.Application)
            Dim pres As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim presen As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim tempFile As String
            Try
                ' Try to read the blob from the database and write to temp file
                Using getCommand As New SQLiteCommand("SELECT ItemFileName FROM Data WHERE ItemID = @id", connection)
                    getCommand.Parameters.AddWithValue("@id", itemId)
                    Using reader As SQLiteDataReader = getCommand.ExecuteReader()
                        If reader.Read() Then
                            Dim encryptedBlob As Byte() = TryCast(reader("ItemFileName"), Byte())
                            Dim decryptedBlob As Byte() = VELBENO_LibrarySQL.LibraryConnector.DecryptBlob(encryptedBlob)
                            ' Write to user temp folder
                            Dim tempFolder As String = Path.GetTempPath()
                            ' Ensure the folder exists
                            Dim appFolder As String = Path.Combine(tempFolder, "PelreZo")
                            Directory.CreateDirectory(appFolder)
                            If decryptedBlob Is Nothing Then
                            Else
                                ' Sanitize itemName to remove invalid filename characters
                                Dim sanitizedName As String = New String(itemName.Select(Function(c) If(Array.IndexOf(Path.GetInvalidFileNameChars(), c) >= 0, "_"c, c)).ToArray())
                                Dim itemFolder As String = Path.Combine(appFolder, Guid.NewGuid().ToString())
                                Directory.CreateDirectory(itemFolder)
                                tempFile = Path.Combine(itemFolder, sanitizedName & ".pptx")
                                ' Each opening gets its own folder, so the stored bytes are written
                                ' and no earlier copy on disk is opened.
                                If IO.File.Exists(tempFile) Then
                                    ' Already a file with the same name present
                                Else
                                    File.WriteAllBytes(tempFile, decryptedBlob)
                                End If
                            End If
                        End If
                    End Using
                End Using

                If VELBENO_LibrarySQL.isValidOfficeFile(tempFile, "pptx") = False Then
                    Exit Sub
                End If

                pres = app.Presentations
                ' It opens with a window and stays open for the user. Only the COM references are
                ' released in Finally.
                presen = pres.Open(tempFile, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
                VELBENO_Language.boolLibraryAddInsert = True
                MsgBox(VELBENO_Language.LibMsgItemRetrievedSuccessfully, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding presentation FROM library")
                MsgBox(VELBENO_Language.LibMsgItemRetrievedError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
            Finally
                VELBENO_COM.Release(presen)
                VELBENO_COM.Release(pres)
            End Try
        End Sub

    End Class

End Class
