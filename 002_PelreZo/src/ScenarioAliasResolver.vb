''' <summary>
''' Classifies scenario text into four types, AC, PY, FC and PL, using alias lists that the
''' constructor loads from settings as trimmed uppercase strings. Text is split on runs of
''' non-alphanumeric characters, and each token that matches an alias is kept in order.
''' ResolveScenarioType uses the first token, while ResolveVarianceMapping pairs the first and last
''' tokens as numeric indexes. Empty or unmatched input falls back to AC.
''' </summary>
Public Class ScenarioAliasResolver
    Private ReadOnly _acAliases As New List(Of String)
    Private ReadOnly _fcAliases As New List(Of String)
    Private ReadOnly _pyAliases As New List(Of String)
    Private ReadOnly _plAliases As New List(Of String)

    Public Sub New()
        For Each s As String In My.Settings.AliasesAC
            _acAliases.Add(s.Trim().ToUpperInvariant())
        Next
        For Each s As String In My.Settings.AliasesFC
            _fcAliases.Add(s.Trim().ToUpperInvariant())
        Next
        For Each s As String In My.Settings.AliasesPY
            _pyAliases.Add(s.Trim().ToUpperInvariant())
        Next
        For Each s As String In My.Settings.AliasesPL
            _plAliases.Add(s.Trim().ToUpperInvariant())
        Next
    End Sub

    Public Function IsKnownAlias(text As String) As Boolean
        If String.IsNullOrWhiteSpace(text) Then Return False

        Dim textUpper As String = text.Trim().ToUpperInvariant()

        ' This is an exact whole-string match, with no splitting: "AC vs PY" is unknown here
        ' unless that full phrase is itself a configured alias.
        Return _acAliases.Contains(textUpper) OrElse
               _fcAliases.Contains(textUpper) OrElse
               _pyAliases.Contains(textUpper) OrElse
               _plAliases.Contains(textUpper)
    End Function

    Public Function ResolveScenarioType(text As String) As String
        If String.IsNullOrWhiteSpace(text) Then Return "AC"

        Dim aliases As List(Of String) = ExtractScenarioAliases(text)
        If aliases.Count = 0 Then Return "AC"

        Return MapAliasToType(aliases(0))
    End Function

    Public Function ExtractScenarioAliases(text As String) As List(Of String)
        Dim result As New List(Of String)()
        If String.IsNullOrWhiteSpace(text) Then Return result

        ' For example, "AC vs. PY (FY)" splits into AC, vs, PY, FY and a trailing empty piece left
        ' by the closing bracket. The empty piece is skipped, and only tokens found in some list
        ' are kept, repeats included.
        Dim parts() As String = System.Text.RegularExpressions.Regex.Split(text.Trim(), "[^A-Za-z0-9]+")
        For Each part As String In parts
            Dim partUpper As String = part.Trim().ToUpperInvariant()
            If String.IsNullOrEmpty(partUpper) Then Continue For

            If _acAliases.Contains(partUpper) OrElse
               _fcAliases.Contains(partUpper) OrElse
               _pyAliases.Contains(partUpper) OrElse
               _plAliases.Contains(partUpper) Then
                result.Add(partUpper)
            End If
        Next

        Return result
    End Function

    Public Function ResolveVarianceMapping(text As String) As Tuple(Of Integer, Integer)
        Dim aliases As List(Of String) = ExtractScenarioAliases(text)
        ' Fewer than two matched tokens yields Nothing, so callers must check for it. With three
        ' or more tokens, the middle ones are ignored.
        If aliases.Count < 2 Then Return Nothing

        Dim firstAlias As String = aliases.Item(0)
        Dim secondAlias As String = aliases.Item(aliases.Count - 1)

        Dim idx1 As Integer = ScenarioTypeToIndex(MapAliasToType(firstAlias))
        Dim idx2 As Integer = ScenarioTypeToIndex(MapAliasToType(secondAlias))

        Return New Tuple(Of Integer, Integer)(idx1, idx2)
    End Function

    Public Function ScenarioTypeToIndex(scenarioType As String) As Integer
        Select Case scenarioType.ToUpperInvariant()
            Case "AC" : Return 1
            Case "PY" : Return 2
            Case "FC" : Return 3
            Case "PL" : Return 4
            ' Unrecognized types map to 1, the same as AC.
            Case Else : Return 1
        End Select
    End Function

    ''' <summary>
    ''' Lookup order settles overlaps: an alias present in several lists resolves to the first of
    ''' AC, PY, FC, PL. The input must already be uppercased, because the lists hold uppercase
    ''' entries.
    ''' </summary>
    Private Function MapAliasToType(aliasUpper As String) As String
        If _acAliases.Contains(aliasUpper) Then Return "AC"
        If _pyAliases.Contains(aliasUpper) Then Return "PY"
        If _fcAliases.Contains(aliasUpper) Then Return "FC"
        If _plAliases.Contains(aliasUpper) Then Return "PL"
        Return "AC"
    End Function
End Class
