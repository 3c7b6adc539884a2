''' <summary>
''' Title starts as Nothing, while Category, Comment, Behavior and Series are created empty, so
''' check Title before use.
''' </summary>
Public Class ChartGroupDefinition
    ' The overarching group index (e.g., 1, 2, 3).
    Public Property GroupId As Integer
    
    ' The isolated title/source information for this specific group.
    Public Property Title As TitleDefinition
    
    ' Shared contextual blocks that apply to all series within this specific group.
    Public Property Category As New OptionalBlockDefinition()
    Public Property Comment As New OptionalBlockDefinition()
    Public Property Behavior As New OptionalBlockDefinition()
    
    ' The individual columns/series belonging to this specific group.
    Public Property Series As New List(Of ExtractedSeriesDefinition)
End Class
