''' <summary>
''' Derives text features for a column of cells and detects header layouts that repeat.
''' PatternAnalyzer takes a column's raw cell values as an Object array and turns each into text
''' through ChartExtractionCoordinator.SafeString. PopulateCandidate then stores eight of its
''' measures on a CandidateTextBlock; each calculator works on its own, so their order does not
''' matter. SmallMultiplesDetector reads only the ScenarioType of each header. DetectScenarioRepeats
''' reports whether that sequence is one block repeated at least twice, and SplitIntoGroups cuts the
''' headers into consecutive groups the size of the smallest such block.
''' </summary>
Public Class PatternAnalyzer

    ''' <summary>
    ''' Matched case-insensitively and only against whole tokens split by CalculateStopWordDensity,
    ''' so "The" counts but "the." does not.
    ''' </summary>
    Private Shared ReadOnly StopWords As HashSet(Of String) = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "the", "and", "is", "to", "of", "a", "in", "that", "it", "was", "for", "on", "are", "as", "with", "his", "they", "at", "be", "this", "from", "or", "an", "but", "not", "by", "he", "she", "we", "you"
    }

    ''' <summary>
    ''' Anchored at both ends, so a cell must be exactly one month, weekday, quarter or four-digit
    ''' year starting with 1 or 2; "Jan 2020" does not match.
    ''' </summary>
    Private Shared ReadOnly TemporalPattern As New System.Text.RegularExpressions.Regex("^(jan|feb|mar|apr|may|jun|jul|aug|sep|oct|nov|dec|january|february|march|april|june|july|august|september|october|november|december|q[1-4]|[12][0-9]{3}|mon|tue|wed|thu|fri|sat|sun|monday|tuesday|wednesday|thursday|friday|saturday|sunday)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)
    ''' <summary>
    ''' Matches one to five letters, an optional hyphen or underscore, then one to six digits, as in
    ''' "INV-1042" or "ab12"; IgnoreCase lets lower-case letters pass.
    ''' </summary>
    Private Shared ReadOnly RigidIdPattern As New System.Text.RegularExpressions.Regex("^[A-Z]{1,5}[-_]?[0-9]{1,6}$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)

    Public Sub PopulateCandidate(candidate As CandidateTextBlock)
        candidate.HasTemporalPattern = IsTemporalPattern(candidate.Values)
        candidate.HasRigidIdPattern = IsRigidIdPattern(candidate.Values)
        candidate.FillRate = CalculateFillRate(candidate.Values)
        candidate.PredominantCase = DetectPredominantCase(candidate.Values)
        candidate.AverageLength = CalculateAverageLength(candidate.Values)
        candidate.LengthVariance = CalculateLengthVariance(candidate.Values)
        candidate.PunctuationDensity = CalculatePunctuationDensity(candidate.Values)
        candidate.StopWordDensity = CalculateStopWordDensity(candidate.Values)
    End Sub

    Public Function IsTemporalPattern(values As Object()) As Boolean
        If values Is Nothing OrElse values.Length = 0 Then Return False
        ' The 60% share is measured against all values, blanks included: 10 cells with 6 months
        ' give True (6 >= 6.0), but 5 months and 5 blanks give False.
        Return values.Count(Function(v) Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(v)) AndAlso TemporalPattern.IsMatch(ChartExtractionCoordinator.SafeString(v))) >= (values.Length * 0.6)
    End Function

    Public Function IsRigidIdPattern(values As Object()) As Boolean
        If values Is Nothing OrElse values.Length = 0 Then Return False
        ' Uses the same 60% rule over the whole array as IsTemporalPattern, so ID columns with
        ' many blanks fail the test.
        Return values.Count(Function(v) Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(v)) AndAlso RigidIdPattern.IsMatch(ChartExtractionCoordinator.SafeString(v))) >= (values.Length * 0.6)
    End Function

    Public Function CalculateFillRate(values As Object()) As Double
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        ' Share of cells that are not blank, from 0 to 1; 3 filled cells out of 4 give 0.75.
        Return CDbl(values.Count(Function(v) Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(v)))) / values.Length
    End Function

    Public Function DetectPredominantCase(values As Object()) As String
        If values Is Nothing OrElse values.Length = 0 Then Return "Mixed"
        
        Dim titleCaseCount As Integer = 0
        Dim allCapsCount As Integer = 0
        Dim lowerCaseCount As Integer = 0
        Dim nonEmptyCount As Integer = 0

        For Each val As Object In values
            Dim s As String = ChartExtractionCoordinator.SafeString(val)
            If String.IsNullOrWhiteSpace(s) Then Continue For
            
            nonEmptyCount += 1
            ' All-caps is tested first, so "USA" counts as AllCaps rather than TitleCase; the
            ' letter check keeps digit-only text out of this bucket.
            If s = s.ToUpperInvariant() AndAlso s.Any(Function(ch) Char.IsLetter(ch)) Then
                allCapsCount += 1
            ElseIf IsTitleCase(s) Then
                titleCaseCount += 1
            ElseIf s = s.ToLowerInvariant() Then
                lowerCaseCount += 1
            End If
        Next

        If nonEmptyCount = 0 Then Return "Mixed"
        ' Thresholds use only non-empty cells, unlike the pattern tests; the first bucket to reach
        ' 60% wins in this order, and if none does the column is Mixed.
        If allCapsCount >= nonEmptyCount * 0.6 Then Return "AllCaps"
        If titleCaseCount >= nonEmptyCount * 0.6 Then Return "TitleCase"
        If lowerCaseCount >= nonEmptyCount * 0.6 Then Return "LowerCase"
        Return "Mixed"
    End Function

    Public Function CalculateAverageLength(values As Object()) As Double
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        ' Zero-length strings are dropped so that blank cells do not pull the mean down.
        Dim lengths As Integer() = values.Select(Function(v) ChartExtractionCoordinator.SafeString(v).Length).Where(Function(l) l > 0).ToArray()
        If lengths.Length = 0 Then Return 0
        Return lengths.Average()
    End Function

    Public Function CalculateLengthVariance(values As Object()) As Double
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        Dim lengths As Double() = values.Select(Function(v) CDbl(ChartExtractionCoordinator.SafeString(v).Length)).Where(Function(l) l > 0).ToArray()
        If lengths.Length < 2 Then Return 0
        
        Dim average As Double = lengths.Average()
        ' Square root of the mean squared deviation, a population standard deviation of lengths:
        ' lengths 2 and 4 give mean 3 and result 1. Fewer than two non-empty values return 0.
        Return Math.Sqrt(lengths.Select(Function(l) Math.Pow(l - average, 2)).Average())
    End Function

    Public Function CalculatePunctuationDensity(values As Object()) As Double
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        Dim totalChars As Integer = 0
        Dim punctuationChars As Integer = 0
        
        For Each val As Object In values
            Dim s As String = ChartExtractionCoordinator.SafeString(val)
            totalChars += s.Length
            ' Only full stops, question marks and exclamation marks count, while every character,
            ' spaces included, adds to the total: "Hi." gives 1/3.
            punctuationChars += s.Count(Function(ch) ch = "."c OrElse ch = "?"c OrElse ch = "!"c)
        Next
        
        If totalChars = 0 Then Return 0
        Return CDbl(punctuationChars) / totalChars
    End Function

    Public Function CalculateStopWordDensity(values As Object()) As Double
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        Dim totalWords As Integer = 0
        Dim stopWordsCount As Integer = 0
        
        For Each val As Object In values
            Dim s As String = ChartExtractionCoordinator.SafeString(val)
            If String.IsNullOrWhiteSpace(s) Then Continue For
            
            ' Splitting only on spaces, commas and semicolons leaves other punctuation attached to
            ' words, which then miss the stop-word set; "the cat and dog" gives 2/4 = 0.5.
            Dim words As String() = s.Split(New Char() {" "c, ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            totalWords += words.Length
            stopWordsCount += words.Count(Function(w) StopWords.Contains(w))
        Next
        
        If totalWords = 0 Then Return 0
        Return CDbl(stopWordsCount) / totalWords
    End Function

    ''' <summary>
    ''' Largest space-separated word count among the cells, with blank cells counting 0;
    ''' PopulateCandidate does not call it.
    ''' </summary>
    Public Function MaxWordCount(values As Object()) As Integer
        If values Is Nothing OrElse values.Length = 0 Then Return 0
        Return values.Select(Function(v)
                                 Dim s As String = ChartExtractionCoordinator.SafeString(v)
                                 If String.IsNullOrWhiteSpace(s) Then Return 0
                                 Return s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Length
                             End Function).Max()
    End Function

    Private Function IsTitleCase(s As String) As Boolean
        If String.IsNullOrWhiteSpace(s) Then Return False
        Dim words As String() = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        ' Every space-separated word must start with an upper-case character, so "Hello world" is
        ' not title case and falls through the remaining tests.
        Return words.All(Function(w) w.Length > 0 AndAlso Char.IsUpper(w(0)))
    End Function

End Class

''' <summary>
''' Works on the ScenarioType sequence only; both methods try block sizes from 1 up to half the
''' count, and only sizes that divide the count evenly.
''' </summary>
Public Class SmallMultiplesDetector

    Public Function DetectScenarioRepeats(headers As List(Of ScenarioHeaderDefinition)) As Boolean
        If headers.Count < 2 Then Return False
        
        ' The key heuristic: Analyst creates a block N times where N > 1
        ' We check if the column sequence has a repeating block that is length L where
        ' L represents the number of series or pattern length.
        
        Dim repeats = headers.Select(Function(h) h.ScenarioType).ToArray()
        
        ' Try finding a repeating block at segment sizes 1 up to Half the total headers (to ensure multiple repeats)
        For size As Integer = 1 To repeats.Length \ 2
            ' Only sizes that divide the count can tile it; with 6 headers, sizes 1, 2 and 3 are
            ' tried.
            If repeats.Length Mod size <> 0 Then Continue For
            
            Dim isMatch As Boolean = True
            For i As Integer = size To repeats.Length - 1
                ' Modulo shift checking: does the current index repeat a pattern corresponding to the previous size
                If repeats(i) <> repeats(i Mod size) Then
                    isMatch = False
                    Exit For
                End If
            Next
            
            If isMatch AndAlso repeats.Length \ size > 1 Then
                ' A,B,A,B fails at size 1 because B differs from A, then passes at size 2, so the
                ' result is True; A,B,C fails its only size, 1, and returns False.
                Return True
            End If
        Next
        
        Return False
    End Function

    Public Function SplitIntoGroups(headers As List(Of ScenarioHeaderDefinition), orientation As DataOrientation) As List(Of List(Of ScenarioHeaderDefinition))
        Dim groups As New List(Of List(Of ScenarioHeaderDefinition))
        ' Empty input yields an empty list; unlike DetectScenarioRepeats there is no two-header
        ' minimum, so one header becomes one group.
        If headers.Count = 0 Then Return groups
        
        Dim repeats = headers.Select(Function(h) h.ScenarioType).ToArray()
        
        ' Stays 1 when no repeating block is found, so a non-repeating A,B,C becomes three
        ' single-header groups.
        Dim blockSize As Integer = 1
        For size As Integer = 1 To repeats.Length \ 2
            If repeats.Length Mod size <> 0 Then Continue For
            
            Dim isMatch As Boolean = True
            For i As Integer = size To repeats.Length - 1
                If repeats(i) <> repeats(i Mod size) Then
                    isMatch = False
                    Exit For
                End If
            Next
            
            If isMatch Then
                blockSize = size
                ' The first, smallest matching size is kept: A,A,A,A gives four groups of one, and
                ' A,B,C,A,B,C gives two groups of three.
                Exit For
            End If
        Next
        
        Dim totalBlocks As Integer = headers.Count \ blockSize
        For b As Integer = 0 To totalBlocks - 1
            Dim blockHeaders As New List(Of ScenarioHeaderDefinition)
            For c As Integer = 0 To blockSize - 1
                ' Groups keep header order, with block b holding headers b*blockSize through
                ' b*blockSize+blockSize-1.
                blockHeaders.Add(headers(b * blockSize + c))
            Next
            groups.Add(blockHeaders)
        Next
        
        ' Add leftover if any (if headers.Count Mod blockSize > 0)
        If headers.Count Mod blockSize > 0 Then
            Dim leftoverHeaders As New List(Of ScenarioHeaderDefinition)
            For c As Integer = totalBlocks * blockSize To headers.Count - 1
                leftoverHeaders.Add(headers(c))
            Next
            groups.Add(leftoverHeaders)
        End If
        
        Return groups
    End Function

End Class
