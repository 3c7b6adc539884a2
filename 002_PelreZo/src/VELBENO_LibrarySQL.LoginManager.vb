' Handles user sign-in and the storage of library items in a SQLite database. Sign-in compares a
' salted SHA-256 hash with the Users table, and the shared login and password saved in settings
' are kept with the Windows Data Protection API. AddShape copies the current Excel selection into
' a temporary workbook, renders it through a chart to a PNG, and writes the encrypted workbook
' bytes and the PNG bytes into a Data row. LoadImageIntoPictureBox later reads that PNG back for
' display. Both Data methods use a connection the caller passes in, and AddShape reports its
' outcome only through VELBENO_Language.boolLibraryAddInsert.
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography  ' For password hashing
Imports System.Data.SQLite
Imports File = System.IO.File
Imports IOPath = System.IO.Path

Partial Public Class VELBENO_LibrarySQL


    Partial Public Class ItemNode

        ''' <summary>
        ''' Backing fields for the properties below. The setters do no checking, so any value,
        ''' including Nothing, is stored exactly as given.
        ''' </summary>
        Private _FolderID As Integer
        Private _SortOrder As Integer
        Private _CreatedBy As String
        Private _CreatedOn As String
        Private _ModifiedBy As String
        Private _ModifiedOn As String
        Private _Note As String
        Private _Tags As String
        Private _FileImage As Object
        Private _FileName As Object

        Public Property FolderID As Integer
            Get
                Return _FolderID
            End Get
            Set(value As Integer)
                _FolderID = value
            End Set
        End Property

        Public Property SortOrder As Integer
            Get
                Return _SortOrder
            End Get
            Set(value As Integer)
                _SortOrder = value
            End Set
        End Property

        Public Property CreatedBy As String
            Get
                Return _CreatedBy
            End Get
            Set(value As String)
                _CreatedBy = value
            End Set
        End Property

        Public Property CreatedOn As String
            Get
                Return _CreatedOn
            End Get
            Set(value As String)
                _CreatedOn = value
            End Set
        End Property

        Public Property ModifiedBy As String
            Get
                Return _ModifiedBy
            End Get
            Set(value As String)
                _ModifiedBy = value
            End Set
        End Property

        Public Property ModifiedOn As String
            Get
                Return _ModifiedOn
            End Get
            Set(value As String)
                _ModifiedOn = value
            End Set
        End Property

        Public Property Note As String
            Get
                Return _Note
            End Get
            Set(value As String)
                _Note = value
            End Set
        End Property

        Public Property Tags As String
            Get
                Return _Tags
            End Get
            Set(value As String)
                _Tags = value
            End Set
        End Property

        Public Property FileImage As Object
            Get
                Return _FileImage
            End Get
            Set(value As Object)
                _FileImage = value
            End Set
        End Property

        Public Property FileName As Object
            Get
                Return _FileName
            End Get
            Set(value As Object)
                _FileName = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Checks sign-in against the Users table and, on success, holds the signed-in user's role and
    ''' name. The reachability check uses newDBFilePath and appCheck, while the Users query opens
    ''' VELBENO_Language.LibraryConnectionString.
    ''' </summary>
    Public Class LoginManager

        Public newDBFilePath As String
        Public appCheck As String
        ''' <summary>
        ''' Starts empty and is set, together with CurrentUserName, only by a successful
        ''' ValidateCredentials. A later failed attempt does not clear the values from an earlier
        ''' success.
        ''' </summary>
        Public CurrentUserRole As String = ""
        Public CurrentUserName As String = ""

        ''' <summary>
        ''' Only stores the two values. They are used later by the reachability check in
        ''' ValidateCredentials and are not checked here.
        ''' </summary>
        Public Sub New(dbFilePath As String, app As String)
            newDBFilePath = dbFilePath
            appCheck = app
        End Sub

        ' Hash password with SHA256 + salt
        Private Function ComputeHash(password As String, salt As String) As String
            Try
                ' Hashes the UTF-8 bytes of the password followed directly by the salt. The
                ' 32-byte digest becomes 95 characters from BitConverter, as 64 hex digits with 31
                ' dashes, and then 64 lowercase hex characters once the dashes are removed.
                ' ValidateCredentials compares this string exactly, so stored hashes must use that
                ' same form.
                Using hasher As SHA256 = SHA256.Create()
                    Dim combined As Byte() = System.Text.Encoding.UTF8.GetBytes(password & salt)
                    Return BitConverter.ToString(hasher.ComputeHash(combined)).Replace("-", "").ToLower()
                End Using
            Catch ex As Exception
                Log.Error(ex, "Error in ComputeHash")
            End Try
        End Function

        Public Function TryAutoLogin() As Boolean
            Dim sharedLogin As String = Nothing
            Dim sharedPassword As String = Nothing
            Try
                ' DecryptString returns Nothing when a setting is not valid Base64 or cannot be
                ' unprotected for the current Windows user. Either case returns False before the
                ' database is contacted.
                sharedLogin = DecryptString(My.Settings.LibraryExcelSharedLogin)
                sharedPassword = DecryptString(My.Settings.LibraryExcelSharedPassword)
                If sharedLogin Is Nothing OrElse sharedPassword Is Nothing Then
                    Return False
                End If
            Catch ex As Exception
                Log.Error(ex, "Error in TryAutoLogin")
            End Try
            ' The decrypted pair is checked exactly like typed input, so a successful auto-login
            ' also fills CurrentUserRole and CurrentUserName.
            Return ValidateCredentials(
                sharedLogin,
                sharedPassword
            )

        End Function

        Public Function ValidateCredentials(login As String, password As String) As Boolean
            ' Shows the wait cursor for the whole check. The Finally block resets it on every exit
            ' path, including the early Exit Function and exceptions.
            Cursor.Current = Cursors.WaitCursor
            Try
                ' The library must be reachable, as judged with newDBFilePath and appCheck, before
                ' any credentials are read. If it is not, the saved shared login, password, path
                ' and name are cleared and saved, so the next TryAutoLogin cannot reuse them.
                If Not LibraryConnector.isConnectionOK(False, newDBFilePath, True, False, appCheck, False) Then
                    Try
                        My.Settings.LibraryExcelSharedLogin = ""
                        My.Settings.LibraryExcelSharedPassword = ""
                        My.Settings.LibraryExcelSharedPath = ""
                        My.Settings.LibraryExcelSharedName = ""
                        My.Settings.Save()
                        MsgBox(VELBENO_Language.LibMsgDisconnectedFromLibrary, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Catch ex As Exception
                        Log.Error(ex, "Error in LoadSharedLibrary disconnect")
                        MsgBox(VELBENO_Language.LibMsgDisconnectedFromLibraryError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    End Try
                    ' Leaves without setting a result, so the Boolean function returns its
                    ' default, False.
                    Exit Function
                End If
                ' The Users query opens its own connection from
                ' VELBENO_Language.LibraryConnectionString rather than from newDBFilePath. The
                ' connection is disposed when the Using block ends.
                Using connection As New SQLite.SQLiteConnection(VELBENO_Language.LibraryConnectionString)
                    connection.Open()
                    ' The login is passed as a parameter rather than joined into the SQL. If
                    ' several rows share a login, only the first one returned is examined.
                    Using cmd As New SQLite.SQLiteCommand("SELECT UserPassword, UserSalt, UserRole, UserName FROM Users WHERE UserLogin = @login", connection)
                        cmd.Parameters.AddWithValue("@login", login)

                        Using reader = cmd.ExecuteReader()
                            ' An unknown login and a wrong password both end in Return False, so
                            ' the caller cannot tell which one happened.
                            If reader.Read() Then
                                ' GetString throws on a NULL column. The outer Catch turns that
                                ' into a logged False.
                                Dim hashedPassword = reader.GetString(0)
                                Dim salt = reader.GetString(1)
                                Dim role = reader.GetString(2)
                                Dim name = reader.GetString(3)

                                Dim inputHash = ComputeHash(password, salt)
                                ' Case-sensitive string equality on the hex digests. Only a match
                                ' stores the role and name.
                                If inputHash = hashedPassword Then
                                    CurrentUserRole = role
                                    CurrentUserName = name
                                    Cursor.Current = Cursors.Default
                                    Return True
                                End If
                            End If
                        End Using
                    End Using
                    Cursor.Current = Cursors.Default
                    Return False
                End Using
            Catch ex As Exception
                ' Any failure while opening, querying or hashing is logged and reported as a
                ' failed sign-in, not rethrown.
                Log.Error(ex, "Error in ValidateCredentials")
                Return False
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End Function

        ' Input encryption 
        Public Function EncryptString(input As String) As String
            Dim encryptedBytes() As Byte
            Try
                ' Convert the input string to byte array  
                Dim originalBytes() As Byte = Encoding.UTF8.GetBytes(input)

                ' Encrypt using Windows Data Protection API  
                encryptedBytes = ProtectedData.Protect(originalBytes, Nothing, DataProtectionScope.CurrentUser)

            Catch ex As Exception
                Log.Error(ex, "Error in EncryptString")
            End Try

            ' Return as Base64 string for storage in settings  
            Return Convert.ToBase64String(encryptedBytes)
        End Function

        ' Input decryption 
        Public Function DecryptString(encryptedBase64 As String) As String
            Try
                ' Throws on text that is not Base64. The bare Catch below turns that, and any
                ' Unprotect failure, into Nothing.
                Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedBase64)

                ' Decrypt using Windows Data Protection API (CurrentUser scope)  
                Dim decryptedBytes() As Byte = ProtectedData.Unprotect(encryptedBytes, Nothing, DataProtectionScope.CurrentUser)

                ' Convert back to string  
                Return Encoding.UTF8.GetString(decryptedBytes)
            Catch
                ' Fail silently if decryption fails (e.g., key mismatch)  
                Return Nothing
            End Try
        End Function

    End Class

    ' User data class
    Public Class UserData
        Public Property ID As Integer
        Public Property Role As String
        Public Property Name As String
        Public Property Login As String
        Public Property Password As String

        Public Property Salt As String
        Public Property CreatedBy As String
        Public Property CreatedOn As String
        Public Property ModifiedBy As String

        Public Property ModifiedOn As String
    End Class


    ' Query data
    Partial Public Class ExcelLibrary
        ''' <summary>
        ''' Expects an already open connection, which the caller owns. The picture box is either
        ''' given a new image or cleared, and no exception escapes.
        ''' </summary>
        Public Shared Sub LoadImageIntoPictureBox(itemId As Integer, PboxImage As PictureBox, connection As SQLiteConnection)
            Try

                Using cmd As New SQLiteCommand("SELECT ItemFileImage FROM Data WHERE ItemID = @id", connection)
                    cmd.Parameters.AddWithValue("@id", itemId)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        ' A missing row or a NULL ItemFileImage clears the picture box instead of
                        ' leaving the previous item's image on show.
                        If reader.Read() AndAlso Not reader.IsDBNull(0) Then
                            Dim imageData As Byte() = CType(reader("ItemFileImage"), Byte())
                            Using ms As New MemoryStream(imageData)
                                ' GDI+ needs the source stream to stay open for the life of an
                                ' image made by Image.FromStream. Copying into a new Bitmap lets
                                ' the MemoryStream and the temporary image be disposed right away.
                                Using img As Image = Image.FromStream(ms)
                                    PboxImage.Image = New Bitmap(img)
                                End Using
                            End Using
                        Else
                            PboxImage.Image = Nothing
                        End If
                    End Using
                End Using
            Catch ex As Exception
                ' Unreadable or non-image bytes also just clear the picture box. Nothing is
                ' logged.
                PboxImage.Image = Nothing
            End Try
        End Sub


        ''' <summary>
        ''' Copies the current Excel selection (TextBox, Shape, or Range) and embeds it 
        ''' inside the database under the specified ItemID.
        ''' 
        ''' The method performs the following steps:
        ''' 1. Creates a temporary workbook.
        ''' 2. Pastes the selected Excel object into the temp workbook.
        ''' 3. Converts it to an image and embed as a shape.
        ''' 4. Copies the shape as a picture and exports it to PNG.
        ''' 5. Updates both the shape (ItemFileName as embedded xlsx) 
        '''    and the PNG preview (ItemFileImage) in the appropriate DB row.
        ''' 
        ''' Once complete, the temp file has been erased and the temp workbook closed. 
        ''' </summary>
        ''' <param name="itemId">    The ID row in the Data table to assign the shape and image. </param>
        ''' <param name="connection"> An open SQLite connection to the active library database.
        ''' </param>


        Public Shared Sub AddShape(itemId As Integer, connection As SQLiteConnection)

            ' State objects 
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oWorkbooks As Workbooks = Nothing
            Dim oWorkbook As Workbook = Nothing
            Dim oWorksheet As Worksheet = Nothing
            Dim selection As Object = Nothing
            Dim selTextBox As Microsoft.Office.Interop.Excel.TextBox = Nothing
            Dim selLine As Line = Nothing
            Dim selRectangle As Microsoft.Office.Interop.Excel.Rectangle = Nothing
            Dim selOval As Oval = Nothing
            Dim selPicture As Microsoft.Office.Interop.Excel.Drawing = Nothing
            Dim selArc As Arc = Nothing
            Dim selGroupObject As GroupObject = Nothing
            Dim selRange As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim oShapes As Shapes = Nothing
            Dim oShape As Shape = Nothing
            Dim oChartObjects As ChartObjects = Nothing
            Dim oChartObject As ChartObject = Nothing
            Dim oChart As Chart = Nothing
            ' The calculation mode is captured before it is switched to manual, so the Finally
            ' block can put back whatever mode the user had.
            Dim originalCalculation As Microsoft.Office.Interop.Excel.XlCalculation = xlApp.Calculation
            Dim tempFilePath As String = Nothing
            Dim tempPngPath As String = Nothing
            Dim workbookClosed As Boolean = False

            Try
                ' Set up Excel environment for programmatic operations
                xlApp.ScreenUpdating = False
                ' Events are turned off so that adding, pasting into and saving the temporary
                ' workbook do not fire workbook or sheet event handlers.
                xlApp.EnableEvents = False
                xlApp.Calculation = Microsoft.Office.Interop.Excel.XlCalculation.xlCalculationManual

                ' Get current selection from Excel
                selection = xlApp.Selection

                ' The selection is read before Workbooks.Add because the new workbook becomes
                ' active, and xlApp.Selection would then point into it.
                oWorkbooks = xlApp.Workbooks
                oWorkbook = oWorkbooks.Add()

                Dim pasted As Boolean = False

                ' Cast the selection to the appropriate type and copy
                If TypeOf selection Is Microsoft.Office.Interop.Excel.TextBox Then
                    ' Drawing-object selections are copied as objects, so the paste below gives an
                    ' editable copy of the object. Only a Range is copied as a picture.
                    selTextBox = CType(selection, Microsoft.Office.Interop.Excel.TextBox)
                    selTextBox.Copy()

                ElseIf TypeOf selection Is Line Then
                    selLine = CType(selection, Line)
                    selLine.Copy()

                ElseIf TypeOf selection Is Microsoft.Office.Interop.Excel.Rectangle Then
                    selRectangle = CType(selection, Microsoft.Office.Interop.Excel.Rectangle)
                    selRectangle.Copy()

                ElseIf TypeOf selection Is Oval Then
                    selOval = CType(selection, Oval)
                    selOval.Copy()

                ElseIf TypeOf selection Is Microsoft.Office.Interop.Excel.Drawing Then
                    selPicture = CType(selection, Microsoft.Office.Interop.Excel.Drawing)
                    selPicture.Copy()

                ElseIf TypeOf selection Is Arc Then
                    selArc = CType(selection, Arc)
                    selArc.Copy()

                ElseIf TypeOf selection Is GroupObject Then
                    selGroupObject = CType(selection, GroupObject)
                    selGroupObject.Copy()

                ElseIf TypeOf selection Is Microsoft.Office.Interop.Excel.Range Then
                    selRange = CType(selection, Microsoft.Office.Interop.Excel.Range)
                    ' The clipboard is emptied first so that a failed CopyPicture cannot leave
                    ' older clipboard content for the later Paste.
                    Clipboard.Clear()

                    ' Up to 10 attempts with a 250 ms pause after each failure, so at most nine
                    ' pauses (2.25 s) pass before the wrapped exception is thrown to the outer
                    ' Catch.
                    For attempt = 1 To 10
                        Try
                            ' Clipboard operations are flaky on large cell ranges
                            ' due to timing or resource locks, especially in automated scenarios.
                            ' Retry prevents those transient failures and hardens the code
                            selRange.CopyPicture(Microsoft.Office.Interop.Excel.XlPictureAppearance.xlScreen, Microsoft.Office.Interop.Excel.XlCopyPictureFormat.xlPicture)
                            pasted = True
                            Exit For  ' Success
                        Catch ex As Exception
                            If attempt = 10 Then
                                Throw New Exception("Failed to copy picture after " & 10 & " attempts.", ex)
                            End If
                            Threading.Thread.Sleep(250)
                        End Try
                    Next

                Else
                    ' Any other selection type, such as a chart, ends here. The outer Catch sets
                    ' boolLibraryAddInsert to False, and the temporary workbook is closed in
                    ' Finally.
                    Throw New Exception("Unsupported selection type for the library item.")
                End If

                ' The first sheet of the newly added workbook is empty, so whatever is pasted
                ' becomes its only content.
                oWorksheet = oWorkbook.Sheets(1)
                oWorksheet.Paste()
                oShapes = oWorksheet.Shapes
                ' Shapes is 1-based, and on the fresh sheet the pasted object is the last item, at
                ' index Count.
                oShape = oShapes.Item(oShapes.Count)
                oShape.Name = VELBENO_Language.LibraryItemName
                pasted = False
                Clipboard.Clear()

                ' A second picture copy, this time of the pasted shape, fills the clipboard for
                ' the chart paste that produces the PNG.
                For attempt = 1 To 10 ' Retry ensures that the copied object is successfully placed into the clipboard.
                    Try
                        oShape.CopyPicture()  ' Returns GDI+ metafile
                        pasted = True
                        Exit For  ' Success
                    Catch ex As Exception
                        If attempt = 10 Then
                            Throw New Exception("Failed to copy picture after " & 10 & " attempts.", ex)
                        End If
                        Threading.Thread.Sleep(250)
                    End Try
                Next

                ' Resolve / get temp path
                Dim tempDir = IOPath.GetTempPath()
                ' A GUID name keeps concurrent or leftover temporary files from colliding. The PNG
                ' path reuses the same stem with a .png extension.
                Dim tempFileName = Guid.NewGuid().ToString() & ".xlsx"
                tempFilePath = IOPath.Combine(tempDir, tempFileName)

                ' Get image dimensions 
                Dim imgWidth As Double = oShape.Width
                Dim imgHeight As Double = oShape.Height

                ' Check for zero size images in case of line or a list of cells selected 1 width or height value

                If oShape.Width < 3 Then
                    imgWidth = 3
                End If
                If oShape.Height < 3 Then
                    imgHeight = 3
                End If

                ' Export image as PNG to temp location
                tempPngPath = Replace(tempFilePath, ".xlsx", ".png")

                oChartObjects = oWorksheet.ChartObjects()
                ' The chart object is a sized container. Chart.Paste drops the clipboard picture
                ' into it, and Chart.Export writes the PNG at the chart's size.
                oChartObject = oChartObjects.Add(0, 0, imgWidth, imgHeight)

                With oChartObject
                    .Activate()
                    oChart = .Chart
                    oChart.Paste()
                    oChart.Export(tempPngPath, "PNG")
                End With

                ' The chart is deleted before saving, so the stored workbook holds only the named
                ' shape.
                oChartObject.Delete()

                ' Save temporary XLSX with embedded shape
                xlApp.DisplayAlerts = False
                oWorkbook.SaveAs(tempFilePath)
                xlApp.DisplayAlerts = True
                oWorkbook.Close(SaveChanges:=False)
                ' Marks the workbook as closed so Finally does not try to close it a second time.
                workbookClosed = True

                ' Encrypt BLOB and prepare for UPDATE
                Dim blobData = LibraryConnector.EncryptBlob(File.ReadAllBytes(tempFilePath))
                Dim imageBytes = File.ReadAllBytes(tempPngPath)

                ' UPDATE the item row
                Using cmd As New SQLiteCommand("
                        UPDATE Data 
                        SET 
                            ItemFileName = @xlsxBlob, 
                            ItemFileImage = @pngBlob
                        WHERE ItemID = @id", connection)

                    ' The row for itemId must already exist, because UPDATE creates no rows. Both
                    ' columns are written in one statement, so the preview and the workbook are
                    ' replaced together.
                    cmd.Parameters.AddWithValue("@xlsxBlob", blobData)
                    cmd.Parameters.AddWithValue("@pngBlob", imageBytes)
                    cmd.Parameters.AddWithValue("@id", itemId)
                    cmd.ExecuteNonQuery()
                End Using

                ' End Addshape
                VELBENO_Language.boolLibraryAddInsert = True

            Catch ex As Exception
                ' Every failure from the selection checks, clipboard retries, export, file reads
                ' or UPDATE lands here. The error is logged and not rethrown.
                VELBENO_Language.boolLibraryAddInsert = False
                Log.Error(ex, "Error while adding Excel shape to the library.")
            Finally

                ' Close the temp workbook if an earlier step did not
                If oWorkbook IsNot Nothing AndAlso Not workbookClosed Then
                    Try
                        oWorkbook.Close(SaveChanges:=False)
                    Catch ex As Exception
                        Log.Info("Cannot close temp workbook")
                    End Try
                End If
                ' Turned on again unconditionally in case an exception struck between the two
                ' DisplayAlerts settings above.
                xlApp.DisplayAlerts = True

                ' Clean up temp file
                Try
                    ' Both temporary files are removed on success and on failure. Failure to
                    ' delete is only logged, so it cannot hide the main result.
                    If Not String.IsNullOrWhiteSpace(tempFilePath) AndAlso File.Exists(tempFilePath) Then
                        File.Delete(tempFilePath)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp XLSX file")
                End Try

                ' Clean up temp PNG
                Try
                    If Not String.IsNullOrWhiteSpace(tempPngPath) AndAlso File.Exists(tempPngPath) Then
                        File.Delete(tempPngPath)
                    End If
                Catch ex As Exception
                    Log.Info("Cannot delete temp PNG file")
                End Try

                ' Restore environment
                xlApp.ScreenUpdating = True
                xlApp.EnableEvents = True
                xlApp.Calculation = originalCalculation

                ' COM references cleanup
                VELBENO_COM.Release(selRange)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(oChartObject)
                VELBENO_COM.Release(oChartObjects)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(selGroupObject)
                VELBENO_COM.Release(selArc)
                VELBENO_COM.Release(selPicture)
                VELBENO_COM.Release(selOval)
                VELBENO_COM.Release(selRectangle)
                VELBENO_COM.Release(selLine)
                VELBENO_COM.Release(selTextBox)
                VELBENO_COM.Release(selection)
                VELBENO_COM.Release(oWorksheet)
                VELBENO_COM.Release(oWorkbook)
                VELBENO_COM.Release(oWorkbooks)

            End Try
        End Sub

    End Class


End Class
