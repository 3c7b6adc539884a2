' Imports an image file into a library item by building a hidden PowerPoint presentation around
' it, then storing both the saved presentation and a PNG export of the picture in the Data row for
' the given item ID. The one shared method opens a windowless presentation through the add-in's
' PowerPoint application and places the picture at its pixel size on a single slide. It saves and
' exports to uniquely named temp files and reads them back into an UPDATE. It reports the outcome
' through VELBENO_Language.boolLibraryAddInsert instead of a return value, and its Finally block
' deletes the temp files and releases the intermediate COM objects.
Imports System.Data.SQLite
Imports System.Drawing
Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_LibrarySQL

#Region "PPT_functions"

    Partial Class PowerPointLibrary


        ''' <summary>
        ''' Import image from file to the PPT library
        ''' </summary>
        Public Shared Sub FromFileImportImage(itemId As Integer, connection As SQLiteConnection, ImportFilePath As String)

            Dim targetApp As Microsoft.Office.Interop.PowerPoint.Application
            targetApp = AddinModule.CurrentInstance.PowerPointApp

            Dim appPresentations As Microsoft.Office.Interop.PowerPoint.Presentations = Nothing
            Dim appPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim appSlides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim appDesigns As Microsoft.Office.Interop.PowerPoint.Designs = Nothing
            Dim appDesign As Microsoft.Office.Interop.PowerPoint.Design = Nothing
            Dim appMaster As Microsoft.Office.Interop.PowerPoint.Master = Nothing
            Dim appCustomLayouts As Microsoft.Office.Interop.PowerPoint.CustomLayouts = Nothing
            Dim appCustomLayout As Microsoft.Office.Interop.PowerPoint.CustomLayout = Nothing

            Dim appSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim appSlideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing

            Dim picShape As Microsoft.Office.Interop.PowerPoint.Shape
            Dim newPPTFile As String
            Dim newImageFile As String

            Try

                ' When the file is missing nothing is written, yet the flag below is still set
                ' True.
                If File.Exists(ImportFilePath) Then

                    ' Get the original size of the picture
                    Dim _TempImage As Image = Drawing.Image.FromFile(ImportFilePath)
                    ' Pixel sizes are passed to AddPicture as points, so a 200 x 100 pixel image
                    ' becomes a 200 x 100 point shape.
                    Dim _ImportFilePath_width As Double = _TempImage.Width
                    Dim _ImportFilePath_height As Double = _TempImage.Height
                    ' Image.FromFile keeps the file locked until disposal, so the image is
                    ' disposed before PowerPoint opens the same path.
                    _TempImage.Dispose()

                    appPresentations = targetApp.Presentations
                    appPresentation = appPresentations.Add(MsoTriState.msoFalse)
                    appSlides = appPresentation.Slides

                    ' Use the first layout of the first design's slide master
                    appDesigns = appPresentation.Designs

                    ' COM collections are 1-based; the 1% suffix makes the index an Integer.
                    appDesign = appDesigns(1%)

                    appMaster = appDesign.SlideMaster

                    appCustomLayouts = appMaster.CustomLayouts

                    appCustomLayout = appCustomLayouts(1%)

                    ' The slide uses the first custom layout of the first design's slide master.
                    appSlide = (appSlides.AddSlide(1%, appCustomLayout))

                    appSlideShapes = appSlide.Shapes

                    ' The picture is embedded rather than linked, so the saved presentation keeps
                    ' working after the source file changes or is removed; it sits 5 points from
                    ' the top-left corner.
                    picShape = appSlideShapes.AddPicture(ImportFilePath, MsoTriState.msoFalse, MsoTriState.msoCTrue, 5, 5, _ImportFilePath_width, _ImportFilePath_height)

                    Dim tempFolder As String = System.IO.Path.GetTempPath()
                    Dim fileName As String = System.Guid.NewGuid().ToString() + ".pptx"
                    newPPTFile = System.IO.Path.Combine(tempFolder, fileName)
                    picShape.Name = VELBENO_Language.LibraryItemName
                    ' The PNG shares the GUID base name, e.g. <temp>\<guid>.pptx and
                    ' <temp>\<guid>.png.
                    newImageFile = Replace(newPPTFile, ".pptx", ".png")

                    ' The export runs while the presentation is still open, before SaveAs and
                    ' Close.
                    picShape.Export(newImageFile, PowerPoint.PpShapeFormat.ppShapeFormatPNG, 0%, 0%, PowerPoint.PpExportMode.ppRelativeToSlide)

                    ' Alerts are switched off only around SaveAs, and the Catch block turns them
                    ' back on if the save throws.
                    targetApp.DisplayAlerts = False

                    appPresentation.SaveAs(newPPTFile, PowerPoint.PpSaveAsFileType.ppSaveAsDefault)

                    targetApp.DisplayAlerts = True

                    ' The presentation is closed before its saved file is read back.
                    appPresentation.Close()

                    ' Only the presentation bytes pass through EncryptBlob; the PNG bytes are
                    ' stored as read.
                    Dim encryptedBlob As Byte() = LibraryConnector.EncryptBlob(File.ReadAllBytes(newPPTFile))
                    Dim encryptedImage As Byte() = File.ReadAllBytes(newImageFile)

                    ' If no row matches the ID, the UPDATE changes nothing and raises no error.
                    Using cmd As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @pptBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)
                        cmd.Parameters.AddWithValue("@pptBlob", encryptedBlob)
                        cmd.Parameters.AddWithValue("@pngBlob", encryptedImage)
                        cmd.Parameters.AddWithValue("@id", itemId)
                        cmd.ExecuteNonQuery()
                    End Using

                End If

                VELBENO_Language.boolLibraryAddInsert = True

                ' Exit Sub inside Try still runs the Finally block.
                Exit Sub

            Catch ex As Exception

                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while importing image from file to the ppt library.")
                targetApp.DisplayAlerts = True
                Try
                    ' Close errors are swallowed so the original exception stays the one logged.
                    If Not appPresentation Is Nothing Then appPresentation.Close()
                Catch exi As Exception

                End Try

            Finally

                Try
                    ' The paths are still Nothing when the failure happened before they were
                    ' built, which this check covers.
                    If Not String.IsNullOrWhiteSpace(newPPTFile) Then
                        If File.Exists(newPPTFile) Then
                            File.Delete(newPPTFile)
                        End If
                    End If
                Catch ex2 As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try

                Try
                    If Not String.IsNullOrWhiteSpace(newImageFile) Then
                        If File.Exists(newImageFile) Then
                            File.Delete(newImageFile)
                        End If
                    End If
                Catch ex2 As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try

                ' Release runs from child objects to parents. Variables that were never assigned
                ' are passed as Nothing when an early step failed.
                VELBENO_COM.Release(picShape)
                VELBENO_COM.Release(appSlideShapes)
                VELBENO_COM.Release(appSlide)
                VELBENO_COM.Release(appCustomLayout)
                VELBENO_COM.Release(appCustomLayouts)
                VELBENO_COM.Release(appMaster)
                VELBENO_COM.Release(appDesign)
                VELBENO_COM.Release(appDesigns)
                VELBENO_COM.Release(appSlides)
                VELBENO_COM.Release(appPresentation)
                VELBENO_COM.Release(appPresentations)

            End Try

        End Sub

    End Class

#End Region

End Class
