''' <summary>
''' Pairs an orientation with a confidence score, an ambiguity flag and warning text.
''' </summary>
Public Class DataOrientationResult
    Public Property Orientation As DataOrientation
    Public Property ConfidenceScore As Integer
    Public Property IsAmbiguous As Boolean
    Public Property WarningMessage As String = String.Empty
End Class
