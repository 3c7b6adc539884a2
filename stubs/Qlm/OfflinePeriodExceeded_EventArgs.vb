' Stand-in for QlmLicenseLib.OfflinePeriodExceeded_EventArgs of the QLM licence library: the
' arguments of QlmLicense.OfflinePeriodExceeded_Event. No registry serves the real library.
Namespace QlmLicenseLib

    Public Class OfflinePeriodExceeded_EventArgs
        Inherits EventArgs
    End Class

End Namespace
