''' <summary>
''' Reports success, warning text and the list of extracted chart groups.
''' </summary>
Public Class ExtractionResult
    Public Property Success As Boolean
    Public Property WarningMessage As String = String.Empty
    Public Property Groups As New List(Of ChartGroupDefinition)
End Class
