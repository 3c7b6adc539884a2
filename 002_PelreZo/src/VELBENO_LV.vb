''' <summary>
''' The add-in's licence validator around one QLM licence object. It is built from the licence
''' wizard's settings file ("PelreZo 1.0.lw.xml" beside the add-in), reads the keys an earlier
''' activation stored on this computer, and validates them. AddinModule.VerifyLicenseCheck makes a
''' new one for every check and sets QlmLicenseObject.ValidateOnServer itself before validating.
''' </summary>
Public Class VELBENO_LV

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ' Why the settings file could not be used; empty when it loaded.
    Private ReadOnly settingsError As String = String.Empty
    Private ReadOnly storedActivationKey As String = String.Empty
    Private ReadOnly storedComputerKey As String = String.Empty

    Public Sub New(ByVal lwFile As String)
        QlmLicenseObject = New QlmLicenseLib.QlmLicense()

        ' Without its settings the licence object knows neither the product nor the licence
        ' server, so every later validation fails with this reason.
        If Not QlmLicenseObject.LoadSettings(lwFile, settingsError) Then
            Log.Error("License settings not loaded: " & settingsError)
        End If

        ' Keys stored by an earlier activation; both stay empty until the product is activated.
        QlmLicenseObject.ReadKeys(storedActivationKey, storedComputerKey)
    End Sub

    ''' <summary>
    ''' The QLM licence object; its settings (ValidateOnServer, MaxDaysOffline,
    ''' OfflinePeriodExceededAction) govern the next validation.
    ''' </summary>
    Public ReadOnly Property QlmLicenseObject As QlmLicenseLib.QlmLicense

    ''' <summary>
    ''' The activation key stored on this computer; empty when the product was never activated.
    ''' </summary>
    Public ReadOnly Property ActivationKey As String
        Get
            Return storedActivationKey
        End Get
    End Property

    ''' <summary>
    ''' Validates the stored activation key for computerID, on the licence server or offline as
    ''' QlmLicenseObject.ValidateOnServer says. Returns True only for a licence the library accepts.
    ''' needsActivation is True when there is no key or the key was refused, so the user has to
    ''' activate through the licence wizard; errorMsg holds the reason for a False.
    ''' </summary>
    Public Function ValidateLicenseAtStartup(ByVal computerID As String, ByRef needsActivation As Boolean, ByRef errorMsg As String) As Boolean
        needsActivation = False
        errorMsg = String.Empty

        If settingsError <> String.Empty Then
            errorMsg = settingsError
            Return False
        End If

        Dim valid As Boolean = QlmLicenseObject.ValidateLicenseEx(storedActivationKey, computerID, errorMsg)
        If Not valid Then
            needsActivation = True
            Log.Info("License not validated: " & errorMsg)
        End If
        Return valid
    End Function

End Class
