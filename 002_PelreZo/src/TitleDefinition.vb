''' <summary>
''' Holds one title's index, text and address, plus the group id it belongs to.
''' </summary>
Public Class TitleDefinition
    Public Property Index As Integer
    Public Property TitleText As String = String.Empty
    Public Property TitleAddress As String = String.Empty
    
    ' Added for Small Multiples
    Public Property GroupId As Integer
End Class
