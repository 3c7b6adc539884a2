''' <summary>
''' Describes one scenario header by index, text, address, type and order position, with flags for
''' front placement and variance, two variance indices, and a group id.
''' </summary>
Public Class ScenarioHeaderDefinition
    Public Property Index As Integer
    Public Property HeaderText As String = String.Empty
    Public Property HeaderAddress As String = String.Empty
    Public Property ScenarioType As String = "AC"
    Public Property OrderIndex As Integer
    Public Property IsFront As Boolean = True
    
    ' Variance series properties
    Public Property IsVariance As Boolean
    Public Property VarianceBaseIndex As Integer
    Public Property VarianceCompareIndex As Integer
    
    ' Added for Small Multiples
    Public Property GroupId As Integer
End Class
