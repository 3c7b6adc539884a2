Public Class ExtractedSeriesDefinition

    ''' <summary>
    ''' Scenario type in "AC/FC/" format
    ''' </summary>
    Public Property ScenarioType As String = "AC"

    ''' <summary>
    ''' Sequence of this scenario within the MultiSeries
    ''' 0 based
    ''' </summary>
    Public Property OrderIndex As Integer

    ''' <summary>
    ''' True for the Front Scenario, False for the Back Scenario
    ''' </summary>
    Public Property IsFront As Boolean = True

    ''' <summary>
    ''' Empty rather than Nothing until set, so string methods can be called on it without a null
    ''' check.
    ''' </summary>
    Public Property HeaderAddress As String = String.Empty

    Public Property DataAddress As String = String.Empty

    ''' <summary>
    ''' Starts as Nothing, unlike the addresses, so check it before indexing.
    ''' </summary>
    Public Property DataValues() As Object()

    ''' <summary>
    ''' 0 based
    ''' </summary>
    Public Property BaseScenarioIndex As Integer

    ''' <summary>
    ''' 0 based
    ''' </summary>
    Public Property ComparableScenarioIndex As Integer

End Class
