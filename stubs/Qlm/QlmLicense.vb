' Stand-in for QlmLicenseLib.QlmLicense of the QLM licence library (no registry serves it; see
' README). It plays the library with a licence server that can't be reached: keys can be neither
' verified offline nor confirmed online, so every validation refuses and no feature is enabled.
' Only the members the add-in calls are here.
Imports System.IO
Imports System.Net
Imports System.Xml.Linq

Namespace QlmLicenseLib

    Public Class QlmLicense

        Private _settings As New QlmSettings()

        ''' <summary>Raised by a server validation whose offline period is over, when OfflinePeriodExceededAction is 1.</summary>
        Public Event OfflinePeriodExceeded_Event(sender As Object, e As OfflinePeriodExceeded_EventArgs)

        ''' <summary>True: a validation asks the licence server; False: it checks the key on this computer only.</summary>
        Public Property ValidateOnServer As Boolean = True

        ''' <summary>Days the licence may run without reaching the server; -1 for no limit.</summary>
        Public Property MaxDaysOffline As Integer = 0

        ''' <summary>What a server validation does once the offline period is over: 1 raises OfflinePeriodExceeded_Event, any other value only refuses.</summary>
        Public Property OfflinePeriodExceededAction As Integer = 0

        ''' <summary>The licence server named in the settings; empty until LoadSettings succeeds.</summary>
        Public ReadOnly Property DefaultWebServiceUrl As String
            Get
                Return _settings.WebServiceUrl
            End Get
        End Property

        Friend ReadOnly Property Settings As QlmSettings
            Get
                Return _settings
            End Get
        End Property

        ''' <summary>Reads the product and licence server from the licence settings file.</summary>
        Public Function LoadSettings(settingsFile As String, ByRef errorMessage As String) As Boolean
            Dim loaded As QlmSettings = QlmSettings.Load(settingsFile, errorMessage)
            If loaded Is Nothing Then Return False
            _settings = loaded
            Return True
        End Function

        ''' <summary>
        ''' Reads the activation and computer keys stored for the product by an activation.
        ''' Returns False when no activation key is stored.
        ''' </summary>
        Public Function ReadKeys(ByRef activationKey As String, ByRef computerKey As String) As Boolean
            activationKey = String.Empty
            computerKey = String.Empty
            ReadCookie("ActivationKey", 0, activationKey)
            ReadCookie("ComputerKey", 0, computerKey)
            Return Not String.IsNullOrEmpty(activationKey)
        End Function

        ''' <summary>
        ''' Validates activationKey for computerID and returns True for a licence in force, else
        ''' False with the reason in errorMessage. A key is proved only by the record the licence
        ''' server signs for it; that server can't be reached here, so every key is refused.
        ''' </summary>
        Public Function ValidateLicenseEx(activationKey As String, computerID As String, ByRef errorMessage As String) As Boolean
            If String.IsNullOrWhiteSpace(activationKey) Then
                errorMessage = "No activation key is stored for this computer. Please activate the product."
                Return False
            End If

            If ValidateOnServer Then
                errorMessage = $"The license server could not be reached ({ServerName()}). The key {activationKey} was not validated for {computerID}."
                ' No validation ever reached the server, so a limited offline period counts as over.
                If MaxDaysOffline >= 0 AndAlso OfflinePeriodExceededAction = 1 Then
                    RaiseEvent OfflinePeriodExceeded_Event(Me, New OfflinePeriodExceeded_EventArgs())
                End If
                Return False
            End If

            errorMessage = $"The key {activationKey} has no license record from the license server ({ServerName()}) for {computerID}. Please activate the product."
            Return False
        End Function

        ''' <summary>Features come with a validated licence; none is ever validated here, so none is enabled.</summary>
        Public Function IsFeatureEnabledEx(featureSet As Integer, feature As Integer) As Boolean
            Return False
        End Function

#Region "Cookies: named values kept on this computer"

        ''' <summary>Reads the value stored under name; False when there is none.</summary>
        ''' <param name="storage">0: the current user's store; any other value: the computer's store.</param>
        Public Function ReadCookie(name As String, storage As Integer, ByRef value As String) As Boolean
            Try
                Dim file As String = CookieFile(storage)
                If Not IO.File.Exists(file) Then Return False
                Dim cookie As XElement = XDocument.Load(file).Root.Elements("Cookie").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = name)
                If cookie Is Nothing Then Return False
                value = cookie.Value
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Stores value under name. firstRun tells whether the name was new; permCookie whether the
        ''' value reached the file; errorMessage why not.
        ''' </summary>
        Public Sub StoreCookie(value As String, name As String, storage As Integer, ByRef firstRun As Boolean, ByRef permCookie As Boolean, ByRef errorMessage As String)
            firstRun = False
            permCookie = False
            errorMessage = String.Empty
            Try
                Dim file As String = CookieFile(storage)
                Dim doc As XDocument = If(IO.File.Exists(file), XDocument.Load(file), New XDocument(New XElement("Cookies")))
                Dim cookie As XElement = doc.Root.Elements("Cookie").FirstOrDefault(Function(c) CStr(c.Attribute("name")) = name)
                If cookie Is Nothing Then
                    firstRun = True
                    doc.Root.Add(New XElement("Cookie", New XAttribute("name", name), value))
                Else
                    cookie.Value = value
                End If
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                doc.Save(file)
                permCookie = True
            Catch ex As Exception
                errorMessage = ex.Message
            End Try
        End Sub

        Private Function CookieFile(storage As Integer) As String
            Dim folder As Environment.SpecialFolder = If(storage = 0, Environment.SpecialFolder.LocalApplicationData, Environment.SpecialFolder.CommonApplicationData)
            Dim product As String = If(String.IsNullOrEmpty(_settings.ProductName), "QlmLicense", _settings.ProductName)
            Return Path.Combine(Environment.GetFolderPath(folder), "QlmLicenseLib", product & ".cookies.xml")
        End Function

#End Region

#Region "User data kept on the licence server"

        ''' <summary>Reads the user data stored on the server for the key; the server can't be reached here, so it throws.</summary>
        Public Function GetUserData(webServiceUrl As String, activationKey As String, ByRef userDataXml As String) As String
            Throw Unreachable(webServiceUrl)
        End Function

        Public Sub SetUserData(webServiceUrl As String, activationKey As String, userDataXml As String, ByRef result As String)
            Throw Unreachable(webServiceUrl)
        End Sub

        Public Function GetUserDataFromActivationLog(webServiceUrl As String, activationKey As String, computerID As String, ByRef userDataXml As String) As String
            Throw Unreachable(webServiceUrl)
        End Function

        Public Sub SetUserDataInActivationLog(webServiceUrl As String, activationKey As String, computerID As String, userDataXml As String, ByRef result As String)
            Throw Unreachable(webServiceUrl)
        End Sub

#End Region

        Private Function ServerName() As String
            Return If(String.IsNullOrEmpty(DefaultWebServiceUrl), "no server set", DefaultWebServiceUrl)
        End Function

        Private Shared Function Unreachable(webServiceUrl As String) As WebException
            Return New WebException($"The license server could not be reached: {webServiceUrl}", WebExceptionStatus.ConnectFailure)
        End Function

    End Class

End Namespace
