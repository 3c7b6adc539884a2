''' <summary>
''' Gathers an analysis outcome: the numeric block, optional blocks, scenario headers, titles,
''' candidate text blocks, orientation and two layout flags.
''' </summary>
Public Class StructureAnalysisResult
    ''' <summary>
    ''' Unlike the optional blocks and lists below, this starts as Nothing until it is assigned.
    ''' </summary>
    Public Property NumericBlock As DataBlockDefinition
    Public Property BehaviorBlock As New OptionalBlockDefinition()
    Public Property CategoryBlock As New OptionalBlockDefinition()
    Public Property CommentBlock As New OptionalBlockDefinition()
    Public Property ScenarioHeaders As New List(Of ScenarioHeaderDefinition)
    Public Property TitleBlocks As New List(Of TitleDefinition)
    Public Property Orientation As DataOrientation
    Public Property CandidateTextBlocks As New List(Of CandidateTextBlock)
    Public Property IsSmallMultiples As Boolean
    Public Property IsVarianceLayout As Boolean
End Class
