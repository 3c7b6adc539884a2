''' <summary>
''' Exists flags whether the block is present; the other members give its index, address and values.
''' </summary>
Public Class OptionalBlockDefinition
    Public Property Exists As Boolean
    Public Property Index As Integer
    Public Property Address As String
    Public Property Values() As Object()
End Class
