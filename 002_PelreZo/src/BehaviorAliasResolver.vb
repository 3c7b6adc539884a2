''' <summary>
''' Matches text against the configured behavior alias list, ignoring case and surrounding spaces.
''' Normalization returns the configured spelling of a match, or the trimmed input when nothing
''' matches.
''' </summary>
Public Class BehaviorAliasResolver
    Public Function IsBehaviorAlias(text As String) As Boolean
        If String.IsNullOrWhiteSpace(text) Then Return False

        Dim textUpper As String = text.Trim().ToUpperInvariant()
        For Each s As String In My.Settings.AliasesBehavior
            If s.Trim().ToUpperInvariant() = textUpper Then Return True
        Next
        Return False
    End Function

    Public Function NormalizeBehavior(text As String) As String
        If String.IsNullOrWhiteSpace(text) Then Return String.Empty

        Dim textUpper As String = text.Trim().ToUpperInvariant()
        For Each s As String In My.Settings.AliasesBehavior
            ' Returns the setting's own casing, not the uppercased input.
            If s.Trim().ToUpperInvariant() = textUpper Then Return s.Trim()
        Next
        Return text.Trim()
    End Function
End Class
