' Stand-in for the settings file reader of the QLM licence library (QlmLicenseLib): reads the
' licence wizard's settings file (the add-in's "<product> <version>.lw.xml") for QlmLicense and
' QlmLicenseWizard. No registry serves the real library; see README.
Imports System.IO
Imports System.Xml.Linq

Namespace QlmLicenseLib

    ''' <summary>
    ''' The product and licence server named in a settings file. The file is XML with a root
    ''' element holding ProductName, Version and WebServiceUrl elements; a missing element is
    ''' an empty string.
    ''' </summary>
    Friend NotInheritable Class QlmSettings

        Public Property ProductName As String = String.Empty
        Public Property Version As String = String.Empty
        Public Property WebServiceUrl As String = String.Empty

        ''' <summary>
        ''' Returns Nothing, with the reason in errorMessage, when the file is missing or is not
        ''' well-formed XML.
        ''' </summary>
        Public Shared Function Load(settingsFile As String, ByRef errorMessage As String) As QlmSettings
            errorMessage = String.Empty
            If String.IsNullOrEmpty(settingsFile) OrElse Not File.Exists(settingsFile) Then
                errorMessage = "The license settings file was not found: " & settingsFile
                Return Nothing
            End If
            Try
                Dim root As XElement = XDocument.Load(settingsFile).Root
                Return New QlmSettings With {
                    .ProductName = ValueOf(root, "ProductName"),
                    .Version = ValueOf(root, "Version"),
                    .WebServiceUrl = ValueOf(root, "WebServiceUrl")}
            Catch ex As Exception
                errorMessage = "The license settings file could not be read: " & ex.Message
                Return Nothing
            End Try
        End Function

        Private Shared Function ValueOf(root As XElement, name As String) As String
            Dim element As XElement = root.Element(name)
            If element Is Nothing Then Return String.Empty
            Return element.Value.Trim()
        End Function

    End Class

End Namespace
