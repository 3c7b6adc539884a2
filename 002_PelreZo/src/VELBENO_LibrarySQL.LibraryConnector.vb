Imports System.Data.SQLite
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Text
Imports NLog

Partial Public Class VELBENO_LibrarySQL

    Private Shared Function AnalyzeOfficeFile(filePath As String, expectedType As String, ByRef issues As List(Of String)) As Boolean
        issues = New List(Of String)()

        Try
            ' 0. Check if file exists
            If Not File.Exists(filePath) Then
                issues.Add(VELBENO_Language.MsgBLOBFileNotFound)
                Return False
            End If

            ' 1. Check the file signature (ZIP)
            Using fs As New FileStream(filePath, FileMode.Open, FileAccess.Read)
                Dim header As Byte() = New Byte(3) {}
                fs.Read(header, 0, 4)
                If header(0) <> &H50 OrElse header(1) <> &H4B Then
                    issues.Add(VELBENO_Language.MsgBLOBFileNotValid)
                    Return False
                End If
            End Using

            Dim isValidFormat As Boolean = False

            ' 2. Analyze the ZIP structure
            Using fileStream As FileStream = File.OpenRead(filePath)
                Using archive As New ZipArchive(fileStream, ZipArchiveMode.Read)
                    For Each entry In archive.Entries
                        Dim fullName = entry.FullName.ToLowerInvariant()
                        If fullName.Contains("vbaproject.bin") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue1)
                        End If
                        If fullName.Contains("activex") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue2)
                        End If
                        If fullName.Contains("oleobject") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue3)
                        End If
                        If fullName.Contains("embeddings") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue4)
                        End If
                        If fullName.Contains("connections.xml") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue5)
                        End If
                        If fullName.Contains("external") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue6)
                        End If
                        If fullName.Contains("querytable") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue7)
                        End If
                        If fullName.Contains("customui") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue8)
                        End If
                        If fullName.Contains("customxml") Then
                            issues.Add(VELBENO_Language.MsgBLOBissue9)
                        End If
                    Next

                    ' 3. MIME type check in [Content_Types].xml
                    Dim contentTypesEntry = archive.GetEntry("[Content_Types].xml")
                    If contentTypesEntry Is Nothing Then
                        issues.Add(VELBENO_Language.MsgBLOBMissingManifest)
                        Return False
                    End If

                    Using reader As New StreamReader(contentTypesEntry.Open())
                        Dim doc = XDocument.Load(reader)
                        Dim [overrides] = doc.Descendants().Where(Function(x) x.Name.LocalName = "Override" OrElse x.Name.LocalName = "Default") ' a package may name its main part by a Default (by extension) as well

                        Dim expectedMainContentType As String = ""
                        If expectedType = "xlsx" Then
                            expectedMainContentType = "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml"
                        ElseIf expectedType = "pptx" Then
                            expectedMainContentType = "application/vnd.openxmlformats-officedocument.presentationml.presentation.main+xml"
                        End If

                        isValidFormat = False

                        For Each o In [overrides]
                            Dim contentType = o.Attribute("ContentType")?.Value
                            If contentType IsNot Nothing Then
                                If contentType.ToLowerInvariant().Contains("macroenabled") Then
                                    issues.Add(VELBENO_Language.MsgBLOBcontainsMacroEnabledParts & contentType)
                                End If

                                If contentType = expectedMainContentType Then
                                    isValidFormat = True
                                ElseIf contentType.EndsWith(".main+xml") AndAlso contentType <> expectedMainContentType Then
                                    issues.Add(VELBENO_Language.MsgBLOBdifferentTypeOfFile & contentType)
                                End If
                            End If
                        Next

                        If Not isValidFormat Then
                            issues.Add(VELBENO_Language.MsgBLOBMainContentNotFound & expectedType)
                        End If
                    End Using
                End Using
            End Using

            If Not isValidFormat Then
                issues.Add(VELBENO_Language.MsgBLOBFileNotMatchExpectedFormat & expectedType & ").")
                Return False
            End If

            Return True

        Catch ex As Exception
            issues.Add(VELBENO_Language.MsgBLOBErrorAnalyzingFile & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks whether the file is valid for the given application type.
    ''' </summary>
    ''' <param name="filePath">Path to the file to check.</param>
    ''' <param name="expectedType">The file type: "xlsx" or "pptx".</param>
    ''' <returns>True if file exists and is valid; otherwise False.</returns>
    Private Shared Function isValidOfficeFile(filePath As String, expectedType As String) As Boolean
        Try
            ' Collect potential issues
            Dim issues As List(Of String) = Nothing
            Dim result As Boolean = AnalyzeOfficeFile(filePath, expectedType, issues)

            ' If there are issues, show them
            If issues.Count > 0 Then
                Dim sb As New StringBuilder()
                sb.AppendLine(VELBENO_Language.MsgBLOBMessageFirst)
                sb.AppendLine()

                For Each issue As String In issues
                    sb.AppendLine("• " & issue)
                Next

                sb.AppendLine()
                sb.AppendLine(VELBENO_Language.MsgBLOBMessageLast)


                Dim bresult As MsgBoxResult = MsgBox(sb.ToString(), MsgBoxStyle.Critical + MsgBoxStyle.YesNo Or MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE)

                If bresult = MsgBoxResult.Yes Then
                    ' The user decides to accept the risk
                    Return True
                Else
                    ' Clean up the file and return False
                    Try
                        File.Delete(filePath)
                    Catch
                    End Try
                    Return False
                End If

            End If

            ' If no issues are found, continue as before
            If result Then
                Return True
            Else
                ' General incompatibility message
                MsgBox(VELBENO_Language.MsgBLOBFileInvalidFormat, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                ' Attempt to delete the file
                Try
                    File.Delete(filePath)
                Catch
                End Try
                Return False
            End If

        Catch ex As System.Exception
            Log.Error(ex, "Error in isValidOfficeFile function")
            MsgBox(VELBENO_Language.MsgBLOBGeneralError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Utility class providing common library connection functions.
    ''' </summary>
    Public Class LibraryConnector

        ''' <summary>
        ''' Checks if the file is a valid SQLite file by verifying the 16-byte header.
        ''' Returns False without throwing exceptions if the file does not exist or is invalid.
        ''' </summary>
        Private Shared Function IsValidSQLiteFile(ByVal filePath As String) As Boolean
            Try
                Dim fileInfo As New FileInfo(filePath)
                If Not fileInfo.Exists Then
                    Return False
                End If
            Catch
                Return False
            End Try

            ' The first 16 bytes (including the null terminator) should be: "SQLite format 3\0"
            Dim signature As Byte() = System.Text.Encoding.ASCII.GetBytes("SQLite format 3" & vbNullChar)
            Dim buffer(15) As Byte

            Try
                Using fs As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    fs.Read(buffer, 0, buffer.Length)
                End Using
                Return signature.SequenceEqual(buffer)
            Catch ex As Exception
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Generates a connection string for the SQLite database based on the provided file path, access mode, and application type.
        ''' Ensures the database file exists, is an absolute path (not containing ".."), and is a valid SQLite file.
        ''' Allows only specific extensions: 
        ''' - For "EXCEL": `.excellibitems`, `.excellibrary`
        ''' - For other apps: `.powerpointlibitems`, `.powerpointlibrary`
        ''' Configures the connection string parameters, including settings for journal mode, synchronization mode, cache size, and busy timeout.
        ''' </summary>
        ''' <param name="filePath">The absolute path to the SQLite database file.</param>
        ''' <param name="isReadOnly">A boolean value indicating if the connection should be read-only.</param>
        ''' <param name="isCreateNew">A boolean value indicating if the database file is about to be created.</param>
        ''' <param name="app">A string specifying the application type, such as "EXCEL" or other, to determine the allowed file extensions.</param>
        ''' <returns>A string containing the configured SQLite connection string.</returns>
        ''' <exception cref="FileNotFoundException">Thrown if the specified database file does not exist.</exception>
        ''' <exception cref="ArgumentException">Thrown if the path includes ".." or has an unsupported file extension based on the application type.</exception>
        ''' <exception cref="InvalidDataException">Thrown if the file is not a valid SQLite database file.</exception>
        Public Shared Function GetConnectionString(filePath As String, isReadOnly As Boolean, isCreateNew As Boolean, app As String, Optional Export As Boolean = False) As String
            Dim connectionBuilder As New SQLiteConnectionStringBuilder()

            ' Path validation: check if the file exists
            If Not isCreateNew Then
                If Not File.Exists(filePath) Then
                    Throw New FileNotFoundException("Library file not found.", filePath)
                End If
            End If

            ' Allow only absolute paths to prevent directory traversal
            If Not Path.IsPathRooted(filePath) Then
                Throw New ArgumentException("The file path must be absolute.", NameOf(filePath))
            End If
            If filePath.Contains("..") Then
                Throw New ArgumentException("Relative paths are not allowed.", NameOf(filePath))
            End If

            ' Validate the file as a SQLite database
            If Not isCreateNew Then
                If Not IsValidSQLiteFile(filePath) Then
                    Throw New InvalidDataException("File is not a valid library base.")
                End If
            End If

            ' Define allowed extensions based on the application type
            Dim allowedExtensions As String()
            If app = "EXCEL" Then
                allowedExtensions = New String() {".excellibitems", ".excellibrary"}
            Else
                allowedExtensions = New String() {".powerpointlibitems", ".powerpointlibrary"}
            End If

            ' Check the file extension
            Dim fileExtension As String = Path.GetExtension(filePath).ToLower()
            If allowedExtensions.Contains(fileExtension) Then
                connectionBuilder.DataSource = filePath
                connectionBuilder.ReadOnly = isReadOnly
                connectionBuilder.JournalMode = SQLiteJournalModeEnum.Delete
                connectionBuilder.SyncMode = SynchronizationModes.Full
                connectionBuilder.DefaultTimeout = 30
                connectionBuilder.Pooling = False
                connectionBuilder.BusyTimeout = 10000
                connectionBuilder.Add("Cache Size", 10000)

            Else
                Throw New ArgumentException("Invalid file extension.", NameOf(filePath))
            End If

            Return connectionBuilder.ToString()

        End Function

        ''' <summary>
        ''' Encrypts a byte array using AES encryption.
        ''' </summary>
        ''' <param name="blob">The byte array to encrypt.</param>
        ''' <returns>The encrypted byte array.</returns>
        Public Shared Function EncryptBlob(blob As Byte()) As Byte()
            Using aes As Aes = Aes.Create()
                Dim saltBytes As Byte() = Encoding.UTF8.GetBytes(VELBENO_Language.LVsalt)
                Dim key As New Rfc2898DeriveBytes(VELBENO_Language.LVphrase, saltBytes, 100000)
                aes.Key = key.GetBytes(32)
                aes.IV = key.GetBytes(16)

                Using memoryStream As New MemoryStream()
                    Using cryptoStream As New CryptoStream(memoryStream, aes.CreateEncryptor(), CryptoStreamMode.Write)
                        cryptoStream.Write(blob, 0, blob.Length)
                        cryptoStream.FlushFinalBlock()
                    End Using
                    Return memoryStream.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Decrypts a byte array that was encrypted using the EncryptBlob method.
        ''' </summary>
        ''' <param name="encryptedBlob">The encrypted byte array to decrypt.</param>
        ''' <returns>The decrypted byte array.</returns>
        Public Shared Function DecryptBlob(encryptedBlob As Byte()) As Byte()
            Using aes As Aes = Aes.Create()
                Dim saltBytes As Byte() = Encoding.UTF8.GetBytes(VELBENO_Language.LVsalt)
                Dim key As New Rfc2898DeriveBytes(VELBENO_Language.LVphrase, saltBytes, 100000)
                aes.Key = key.GetBytes(32)
                aes.IV = key.GetBytes(16)

                Using memoryStream As New MemoryStream()
                    Using cryptoStream As New CryptoStream(memoryStream, aes.CreateDecryptor(), CryptoStreamMode.Write)
                        cryptoStream.Write(encryptedBlob, 0, encryptedBlob.Length)
                        cryptoStream.FlushFinalBlock()
                    End Using
                    Return memoryStream.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Encrypts a file on disk and writes the encrypted content back to the specified path.
        ''' </summary>
        ''' <param name="filePath">The path where the encrypted file will be written.</param>
        ''' <param name="tempPath">The path to the unencrypted temp file.</param>
        Public Shared Sub EncryptLibFile(filePath As String, tempPath As String)
            ' Validate absolute paths
            If Not Path.IsPathRooted(filePath) OrElse Not Path.IsPathRooted(tempPath) Then
                Throw New ArgumentException("Absolute paths are required.")
            End If

            ' Validate tempPath is within temp directory
            If Not IsInTempDirectory(tempPath) Then
                Throw New UnauthorizedAccessException("Temporary path must be within the system temp directory.")
            End If

            Dim encryptedData As Byte() = EncryptBlob(File.ReadAllBytes(tempPath))
            File.WriteAllBytes(filePath, encryptedData)
        End Sub

        ''' <summary>
        ''' Decrypts a file from disk and writes the decrypted content to the specified temp path.
        ''' </summary>
        ''' <param name="filePath">The path to the encrypted file.</param>
        ''' <param name="tempPath">The path where the decrypted file will be written.</param>
        Public Shared Sub DecryptLibFile(filePath As String, tempPath As String)
            ' Validate absolute paths
            If Not Path.IsPathRooted(filePath) OrElse Not Path.IsPathRooted(tempPath) Then
                Throw New ArgumentException("Absolute paths are required.")
            End If

            ' Validate tempPath is within temp directory
            If Not IsInTempDirectory(tempPath) Then
                Throw New UnauthorizedAccessException("Temporary path must be within the system temp directory.")
            End If

            Dim decryptedData As Byte() = DecryptBlob(File.ReadAllBytes(filePath))
            File.WriteAllBytes(tempPath, decryptedData)
        End Sub

        ''' <summary>
        ''' Checks if the given path is within the system temp directory.
        ''' </summary>
        ''' <param name="tempPath">The path to check.</param>
        ''' <returns>True if path is within temp directory; otherwise false.</returns>
        Private Shared Function IsInTempDirectory(tempPath As String) As Boolean
            Dim fullTempPath As String = Path.GetFullPath(tempPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim fullSystemTemp As String = Path.GetFullPath(Path.GetTempPath()).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Return fullTempPath.StartsWith(fullSystemTemp, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Function NormalizeValue(value As Object) As String
            If value Is Nothing OrElse Convert.IsDBNull(value) Then Return "null"

            If TypeOf value Is DateTime Then
                Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            End If

            Return value.ToString().Trim().ToLowerInvariant()
        End Function


        Public Shared Function BuildDatabaseSignatureString(conn As SQLiteConnection) As String
            Dim sb As New StringBuilder()

            ' MAIN
            Using cmd As New SQLiteCommand("SELECT dbName, dbType, dbCreatedBy, dbCreatedOn, dbModifiedBy, dbModifiedOn FROM Main ORDER BY dbName", conn)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        For i As Integer = 0 To rdr.FieldCount - 1
                            sb.Append(NormalizeValue(rdr(i))).Append("|")
                        Next
                        sb.AppendLine()
                    End While
                End Using
            End Using

            ' USERS
            Using cmd As New SQLiteCommand("SELECT * FROM Users ORDER BY UserID", conn)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        For i As Integer = 0 To rdr.FieldCount - 1
                            If rdr.GetName(i).StartsWith("UserPassword") OrElse
                               rdr.GetName(i).StartsWith("UserSalt") Then
                                sb.Append(NormalizeValue(rdr(i)))
                            Else
                                sb.Append(NormalizeValue(rdr(i)))
                            End If
                            sb.Append("|")
                        Next
                        sb.AppendLine()
                    End While
                End Using
            End Using

            ' FOLDERS
            Using cmd As New SQLiteCommand("SELECT * FROM Folders ORDER BY FolderID", conn)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        For i As Integer = 0 To rdr.FieldCount - 1
                            sb.Append(NormalizeValue(rdr(i))).Append("|")
                        Next
                        sb.AppendLine()
                    End While
                End Using
            End Using

            ' DATA (with explicit column list, including ItemNote and ItemTags)
            Using cmd As New SQLiteCommand("SELECT ItemID, ItemApp, ItemFavorite, ItemName, ItemType, ItemFolderID, ItemSortOrder, " &
                "ItemCreatedBy, ItemCreatedOn, ItemModifiedBy, ItemModifiedOn, ItemNote, ItemTags " &
                "FROM Data ORDER BY ItemID", conn)
                Using rdr = cmd.ExecuteReader()
                    While rdr.Read()
                        For i As Integer = 0 To rdr.FieldCount - 1
                            sb.Append(NormalizeValue(rdr(i))).Append("|")
                        Next
                        sb.AppendLine()
                    End While
                End Using
            End Using

            Return sb.ToString()
        End Function


        Public Shared Function ComputeHMAC(data As String, key As String) As String
            Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(key)
            Dim dataBytes As Byte() = Encoding.UTF8.GetBytes(data)

            Using hmac As New HMACSHA256(keyBytes)
                Dim hash = hmac.ComputeHash(dataBytes)
                Return BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant()
            End Using
        End Function


        Public Shared Sub SaveDatabaseSignature(conn As SQLiteConnection)
            Dim hmac As String = ComputeHMAC(BuildDatabaseSignatureString(conn), VELBENO_Language.LVmac)

            Using cmd As New SQLiteCommand("UPDATE Main SET dbSig = @sig", conn)
                cmd.Parameters.AddWithValue("@sig", hmac)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Shared Function IsDatabaseSignatureValid(conn As SQLiteConnection) As Boolean
            Dim savedSig As String = Nothing
            Using cmd As New SQLiteCommand("SELECT dbSig FROM Main", conn)
                savedSig = Convert.ToString(cmd.ExecuteScalar())
            End Using

            Dim currentHmac As String = ComputeHMAC(BuildDatabaseSignatureString(conn), VELBENO_Language.LVmac)
            Return String.Equals(savedSig, currentHmac, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Shared Function IsLibrarySignatureValid(connection As SQLiteConnection, isPersonal As Boolean) As Boolean

            ' Validate signature
            If IsDatabaseSignatureValid(connection) = False Then
                Dim result As MsgBoxResult

                If isPersonal = True Then
                    result = MsgBox(VELBENO_Language.LibMsgTamperedWithLoadQuestionPersonal, MsgBoxStyle.Question + MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE)
                Else
                    result = MsgBox(VELBENO_Language.LibMsgTamperedWithLoadQuestionShared, MsgBoxStyle.Question + MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE)
                End If


                If result = MsgBoxResult.No Then
                    Return False
                Else
                    Return True
                End If

            Else
                ' Library is not tampered with
                Return True
            End If
        End Function

        Public Shared Function CheckLibraryType(connection As SQLiteConnection) As String
            Dim result As String

            Dim sqlQuery As String

            ' Set the app
            sqlQuery = "SELECT dbType FROM Main"


            ' Process the library
            Using getAppCommand As New SQLiteCommand(sqlQuery, connection)
                result = CStr(getAppCommand.ExecuteScalar())
            End Using

            Return result
        End Function

        Public Shared Function isLibraryOK(connection As SQLiteConnection, appCheck As String) As Boolean

            Try
                ' Get the result
                If CheckLibraryType(connection) <> appCheck Then
                    MsgBox(VELBENO_Language.LibMsgConnectionCheckWrongApp, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                    Return False
                End If


            Catch ex As Exception
                Log.Error(ex, "Error checking the library type")
                MsgBox(VELBENO_Language.LibMsgConnectionGeneralError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Return False
            End Try

            Return True

        End Function

        ''' <summary>
        ''' Builds the connection string for the SQLite library file and stores it.
        ''' Handles connection according to the specified mode parameters and shows messages if the connection fails.
        ''' </summary>
        ''' <param name="isPersonal">The kind of library</param>
        ''' <returns></returns>
        Public Shared Function isConnectionOK(isPersonal As Boolean, filePath As String, isReadOnly As Boolean, isCreateNew As Boolean, appCheck As String, Optional ImportExport As Boolean = False) As Boolean
            ' Locally set the connection string to empty to ensure no old string is kept
            VELBENO_Language.LibraryConnectionString = ""

            Dim NotExistMessage As String
            Dim WrongExtensionMessage As String

            If isPersonal = True Then
                NotExistMessage = VELBENO_Language.LibMsgFileNotExistPersonal
                WrongExtensionMessage = VELBENO_Language.LibMsgFileWrongExtensionPersonal
            Else
                NotExistMessage = VELBENO_Language.LibMsgFileNotExistShared
                WrongExtensionMessage = VELBENO_Language.LibMsgFileWrongExtensionShared
            End If

            If ImportExport = True Then
                NotExistMessage = VELBENO_Language.LibMsgFileNotExistOther
                WrongExtensionMessage = VELBENO_Language.LibMsgFileWrongExtensionOther
            End If

            Try
                ' Get the connection string
                VELBENO_Language.LibraryConnectionString = GetConnectionString(filePath, isReadOnly, isCreateNew, appCheck, ImportExport)
            Catch ex As FileNotFoundException
                MsgBox(NotExistMessage, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Return False
            Catch ex As ArgumentException
                MsgBox(WrongExtensionMessage, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Return False
            Catch ex As System.Exception
                MsgBox(VELBENO_Language.LibMsgConnectionGeneralError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Log.Error(ex, "General error in GetConnectionString function")
                Return False
            End Try

            Return True
        End Function

    End Class

    Public Class FolderNode
        ' Defines properties for folder structure in a hierarchical organization
        Public Property ID As Integer
        Public Property Name As String
        Public Property ParentID As Integer
        Public Property SortOrder As Integer
        Public Property CreatedBy As String
        Public Property CreatedOn As String
        Public Property ModifiedBy As String
        Public Property ModifiedOn As String
    End Class

    Partial Public Class ItemNode
        ' Defines properties for individual items stored in a folder
        Public Property ID As Integer
        Public Property App As String
        Public Property Favorite As Integer
        Public Property Name As String
        Public Property Type As String
    End Class
End Class
