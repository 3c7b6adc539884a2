''' <summary>
''' Holds a candidate text block's index, address and one-dimensional values, alongside numeric
''' scores, densities and pattern flags that describe its content.
''' </summary>
Public Class CandidateTextBlock
    Public Property Index As Integer
    Public Property Address As String
    Public Property Values() As Object()
    
    Public Property CategoryScore As Integer
    Public Property AverageLength As Double
    Public Property LengthVariance As Double
    Public Property FillRate As Double
    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Public Property PredominantCase As String = String.Empty
    Public Property HasTemporalPattern As Boolean
    Public Property HasRigidIdPattern As Boolean
    Public Property PunctuationDensity As Double
    Public Property StopWordDensity As Double
End Class
