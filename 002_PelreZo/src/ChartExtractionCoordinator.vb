' Turns the current Excel selection into chart-ready series groups through six stages, run in
' order by ExtractFromSelection. The stages snapshot the selected cells, score whether scenarios
' run along a header row or a header column, and copy all areas into one zero-based matrix with
' source addresses. They then locate the numeric block and the header, title, category, comment
' and behavior blocks around it, split scenario headers into chart groups, and wrap the groups in
' an ExtractionResult. Order matters: orientation decides how multi-area selections are stacked,
' and the numeric block bounds drive every later search. Cell values are copied out of the interop
' objects early, and failures surface as Success = False with a warning rather than as exceptions.
Option Strict On
Option Explicit On

Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Orchestrates the full chart data extraction pipeline.
''' Takes the active Excel selection and returns a structured ExtractionResult.
''' </summary>
Public Class ChartExtractionCoordinator

    ''' <summary>
    ''' Run the complete extraction pipeline from the current Excel selection.
    ''' </summary>
    Public Function ExtractFromSelection(app As Microsoft.Office.Interop.Excel.Application) As ExtractionResult
        ' Starts as the failure-ready result; on success it is replaced wholesale by the one
        ' BuildOutput returns, so anything set on it before that point is lost.
        Dim result As New ExtractionResult()
        
        ' Any exception from any stage, including interop errors and out-of-range indexes, becomes
        ' a failed result carrying the exception message instead of propagating to the caller.
        Try
            ' 1. Resolve input range
            Dim selectionInfo As ResolvedSelection = ResolveInputRange(app)
            ' Nothing means the selection was not a cell range, the areas of a multi-area
            ' selection differed in size, or reading the cells threw.
            If selectionInfo Is Nothing Then
                result.Success = False
                result.WarningMessage = "Could not resolve a valid input range from the current selection."
                Return result
            End If
            
            ' 2. Detect orientation
            Dim dataOrientationResult As DataOrientationResult = DetectOrientation(selectionInfo)
            ' Ambiguity stops the pipeline before any matrix is built; the warning text is the one
            ' DetectOrientation set.
            If dataOrientationResult.IsAmbiguous Then
                result.Success = False
                result.WarningMessage = dataOrientationResult.WarningMessage
                Return result
            End If
            
            ' 3. Build unified matrix
            Dim unifiedData As UnifiedMatrix = BuildUnifiedMatrix(selectionInfo, dataOrientationResult)
            
            ' 4. Analyze structure
            Dim structureData As StructureAnalysisResult = AnalyzeStructure(unifiedData, dataOrientationResult)
            
            ' 5. Build chart groups
            Dim chartGroups As List(Of ChartGroupDefinition) = BuildChartGroups(structureData, unifiedData)
            
            ' 6. Construct output
            result = BuildOutput(chartGroups, unifiedData, structureData)
            
        Catch ex As Exception
            ' Only the message is kept; any groups or partial results built before the failure are
            ' discarded.
            result.Success = False
            result.WarningMessage = $"Extraction failed: {ex.Message}"
        End Try
        
        Return result
    End Function

#Region "Stage 1: Input Range Resolution"

    ''' <summary>
    ''' Reads the selection into plain value snapshots and returns Nothing for anything it cannot
    ''' use: a selection that is not a Range, mismatched area sizes, or any exception. A lone
    ''' selected cell is widened to its CurrentRegion, so clicking inside a table picks up the whole
    ''' contiguous block. The outer interop objects live in locals declared before the Try so the
    ''' Finally can pass each one to VELBENO_COM.Release on every exit path, including the early
    ''' returns.
    ''' </summary>
    Private Function ResolveInputRange(app As Microsoft.Office.Interop.Excel.Application) As ResolvedSelection
        Dim rng As Range = Nothing
        Dim areas As Areas = Nothing
        Dim ws As Worksheet = Nothing
        Dim currentRegion As Range = Nothing
        
        Try
            ' TryCast yields Nothing when the selection is not a Range, so non-cell selections end
            ' resolution quietly.
            rng = TryCast(app.Selection, Range)
            If rng Is Nothing Then Return Nothing
            
            ws = rng.Worksheet
            areas = rng.Areas
            
            Dim resolved As New ResolvedSelection()
            resolved.Worksheet = ws
            
            ' Process each area
            If areas.Count = 1 Then
                ' Single area - use it directly
                Dim singleRng As Range = Nothing
                Try
                    ' Areas is a 1-based collection, so index 1 is the only area here.
                    singleRng = areas(1)
                    Dim targetRng As Range
                    ' Only the single-cell case switches to CurrentRegion; a multi-cell selection
                    ' is taken exactly as selected even if the table extends beyond it.
                    If singleRng.Cells.Count = 1 Then
                        ' Kept in the outer variable rather than a local so the outer Finally
                        ' hands it to VELBENO_COM.Release after the snapshot has been taken.
                        currentRegion = singleRng.CurrentRegion
                        targetRng = currentRegion
                    Else
                        targetRng = singleRng
                    End If
                    
                    ' SnapshotRange copies the values out, so later stages read arrays instead of
                    ' the Range.
                    Dim areaDef As AreaDefinition = SnapshotRange(targetRng)
                    resolved.Areas.Add(areaDef)
                    resolved.IsMultiArea = False
                    resolved.AreaRowCount = areaDef.RowCount
                    resolved.AreaColumnCount = areaDef.ColumnCount
                Finally
                    ' Each area taken from the collection goes to VELBENO_COM.Release once its
                    ' snapshot is taken, whether or not SnapshotRange succeeded.
                    VELBENO_COM.Release(singleRng)
                End Try
            Else
                ' Multi-area selection - verify consistent dimensions
                Dim firstRowCount As Integer = -1
                ' -1 marks that no area has been measured yet; the first area fixes the size every
                ' later area must match. Example: areas of 5x2, 5x2 and 5x3 fail on the third, and
                ' the whole resolution returns Nothing.
                Dim firstColCount As Integer = -1
                
                For i As Integer = 1 To areas.Count
                    Dim rng2 As Range = Nothing
                    Try
                        rng2 = areas(i)
                        Dim areaDef As AreaDefinition = SnapshotRange(rng2)
                        
                        If firstRowCount = -1 Then
                            firstRowCount = areaDef.RowCount
                            firstColCount = areaDef.ColumnCount
                        ElseIf areaDef.RowCount <> firstRowCount OrElse areaDef.ColumnCount <> firstColCount Then
                            ' Returning from inside the loop still runs both the inner and the
                            ' outer Finally blocks, so the current area and the outer interop
                            ' objects are released.
                            Return Nothing ' Inconsistent area dimensions
                        End If
                        
                        resolved.Areas.Add(areaDef)
                    Finally
                        VELBENO_COM.Release(rng2)
                    End Try
                Next
                
                ' AreaRowCount and AreaColumnCount hold the shared per-area size;
                ' BuildUnifiedMatrix multiplies one of them by the area count when stacking.
                resolved.IsMultiArea = True
                resolved.AreaRowCount = firstRowCount
                resolved.AreaColumnCount = firstColCount
            End If
            
            Return resolved
            
        Catch ex As Exception
            ' Swallowing the exception here means the caller reports the generic unresolved-range
            ' warning rather than the interop error text.
            Return Nothing
        Finally
            VELBENO_COM.Release(currentRegion)
            VELBENO_COM.Release(areas)
            VELBENO_COM.Release(rng)
        End Try
    End Function

    ''' <summary>
    ''' Copies address, size, top-left position and cell values of a range into an AreaDefinition.
    ''' Address(True, True) gives an absolute reference such as $B$2:$D$7. FirstRow and FirstColumn
    ''' are worksheet coordinates and are later used to rebuild per-cell source addresses.
    ''' </summary>
    Private Function SnapshotRange(rng As Range) As AreaDefinition
        Dim areaDef As New AreaDefinition()
        areaDef.Address = rng.Address(True, True)
        areaDef.RowCount = rng.Rows.Count
        areaDef.ColumnCount = rng.Columns.Count
        areaDef.FirstRow = rng.Row
        areaDef.FirstColumn = rng.Column
        
        ' Read values
        If areaDef.RowCount = 1 AndAlso areaDef.ColumnCount = 1 Then
            ' Single cell - wrap in 1-based 2D array like Excel's Value2
            Dim v As Object = rng.Value2
            ' Value2 of a single cell returns the bare value, not an array, so it is wrapped into
            ' a 1x1 array with lower bounds of 1 to match the multi-cell shape; every reader
            ' indexes Values from (1, 1).
            Dim cellValues As Object(,) = CType(Array.CreateInstance(GetType(Object), New Integer() {1, 1}, New Integer() {1, 1}), Object(,))
            cellValues(1, 1) = v
            areaDef.Values = cellValues
        Else
            ' For multi-cell ranges Value2 already returns a 1-based two-dimensional array, with
            ' empty cells as Nothing.
            areaDef.Values = CType(rng.Value2, Object(,))
        End If
        
        Return areaDef
    End Function

#End Region

#Region "Stage 2: Data Orientation Detection"

    ''' <summary>
    ''' Decides between Vertical (scenario headers in a row above the numbers) and Horizontal
    ''' (headers in a column before them) by scoring the first area only; in multi-area selections
    ''' the other areas share its size but their contents are not scored. A single row or single
    ''' column cannot be scored both ways and defaults to Vertical with confidence 1. Equal scores
    ''' are ambiguous with confidence 0; otherwise ConfidenceScore is the winning margin, e.g.
    ''' vertical 9 and horizontal 3 give Vertical with 6.
    ''' </summary>
    Private Function DetectOrientation(selectionInfo As ResolvedSelection) As DataOrientationResult
        Dim result As New DataOrientationResult()
        
        ' Use first area for orientation detection
        Dim area As AreaDefinition = selectionInfo.Areas(0)
        
        ' Check for degenerate case (single row or column)
        If area.RowCount < 2 OrElse area.ColumnCount < 2 Then
            result.Orientation = DataOrientation.Vertical
            result.ConfidenceScore = 1
            Return result
        End If
        
        Dim verticalScore As Integer = ScoreVerticalLayout(area)
        Dim horizontalScore As Integer = ScoreHorizontalLayout(area)
        
        ' Check for ambiguity (equal scores)
        If verticalScore = horizontalScore Then
            ' Unknown plus IsAmbiguous makes ExtractFromSelection stop; for example an all-blank
            ' area scores 0 in both passes and ends here.
            result.Orientation = DataOrientation.Unknown
            result.IsAmbiguous = True
            result.WarningMessage = "The selected range is ambiguous. Please provide clearer headers or a non-square layout."
            result.ConfidenceScore = 0
            Return result
        End If
        
        ' Determine winner
        If verticalScore > horizontalScore Then
            result.Orientation = DataOrientation.Vertical
            result.ConfidenceScore = verticalScore - horizontalScore
        Else
            result.Orientation = DataOrientation.Horizontal
            result.ConfidenceScore = horizontalScore - verticalScore
        End If
        
        Return result
    End Function

    ''' <summary>
    ''' Treats each row as a possible header row and returns the best single-row score, not a sum.
    ''' Per row: 4 points per scenario or variance alias cell, 1 if the row above holds any text, 1
    ''' more if the row above holds a back series marker, and 2 if at least 40% of all cells below
    ''' the row are numeric. Example: a row with 3 aliases under a text row, with 8 of 15 cells
    ''' below numeric, scores 12 + 1 + 2 = 15.
    ''' </summary>
    Private Function ScoreVerticalLayout(area As AreaDefinition) As Integer
        Dim score As Integer = 0
        
        ' Count rows with strong scenario alias evidence
        For row As Integer = 1 To area.RowCount
            Dim rowScore As Integer = 0
            Dim aliasCount As Integer = 0
            Dim nonEmptyCount As Integer = 0
            
            For col As Integer = 1 To area.ColumnCount
                Dim cellVal As String = SafeString(area.Values(row, col))
                If Not String.IsNullOrWhiteSpace(cellVal) Then
                    nonEmptyCount += 1
                    ' Check for scenario alias OR variance alias (cross-lane pair)
                    If IsScenarioAlias(cellVal) OrElse ContainsVarianceAlias(cellVal) Then
                        aliasCount += 1
                    End If
                End If
            Next
            
            ' Alias evidence is weighted four times the structural hints, so one alias cell is
            ' worth as much as all the other bonuses combined (1 + 1 + 2).
            rowScore += aliasCount * 4
            
            ' Check for category/comment headers (horizontal text runs)
            If row > 1 Then
                ' Looks one row up: any text cell there counts as a possible category or title row
                ' above the headers; the first row has nothing above and gets no bonus.
                Dim textRunCount As Integer = 0
                For col As Integer = 1 To area.ColumnCount
                    If IsTextValue(area.Values(row - 1, col)) Then
                        textRunCount += 1
                    End If
                Next
                If textRunCount > 0 Then rowScore += 1
            End If
            
            ' Check for back series marker
            If row > 1 Then
                ' Back series markers are matched exactly against the configured alias list, so
                ' this bonus favors layouts where a back-series row sits directly above the
                ' scenario row.
                Dim backMarkerCount As Integer = 0
                For col As Integer = 1 To area.ColumnCount
                    Dim prevVal As String = SafeString(area.Values(row - 1, col))
                    If IsBackSeriesMarker(prevVal) Then backMarkerCount += 1
                Next
                If backMarkerCount > 0 Then rowScore += 1
            End If
            
            ' Check for numeric body below this row
            Dim numericCount As Integer = 0
            ' The numeric share covers every cell in all rows beneath, across the full width, so
            ' text columns such as categories dilute it; the 40% threshold leaves room for them.
            ' The last row has nothing below, totalCells stays 0, and no bonus is given.
            Dim totalCells As Integer = 0
            For dr As Integer = row + 1 To area.RowCount
                For col As Integer = 1 To area.ColumnCount
                    totalCells += 1
                    If IsNumericValue(area.Values(dr, col)) Then numericCount += 1
                Next
            Next
            If totalCells > 0 AndAlso CDbl(numericCount) / totalCells >= 0.4 Then
                rowScore += 2
            End If
            
            If rowScore > score Then score = rowScore
        Next
        
        Return score
    End Function

    ''' <summary>
    ''' Mirror of ScoreVerticalLayout with rows and columns swapped: each column is a candidate
    ''' header column, scored from its own alias cells, text and back series markers in the column
    ''' to its left, and the numeric share of all columns to its right. Both functions use the same
    ''' weights, which is what lets DetectOrientation compare their scores directly.
    ''' </summary>
    Private Function ScoreHorizontalLayout(area As AreaDefinition) As Integer
        Dim score As Integer = 0
        
        For col As Integer = 1 To area.ColumnCount
            Dim colScore As Integer = 0
            Dim aliasCount As Integer = 0
            
            For row As Integer = 1 To area.RowCount
                Dim cellVal As String = SafeString(area.Values(row, col))
                If Not String.IsNullOrWhiteSpace(cellVal) Then
                    ' Check for scenario alias OR variance alias (cross-lane pair)
                    If IsScenarioAlias(cellVal) OrElse ContainsVarianceAlias(cellVal) Then
                        aliasCount += 1
                    End If
                End If
            Next
            
            colScore += aliasCount * 4
            
            If col > 1 Then
                Dim textRunCount As Integer = 0
                For row As Integer = 1 To area.RowCount
                    If IsTextValue(area.Values(row, col - 1)) Then textRunCount += 1
                Next
                If textRunCount > 0 Then colScore += 1
            End If
            
            If col > 1 Then
                Dim backMarkerCount As Integer = 0
                For row As Integer = 1 To area.RowCount
                    Dim prevVal As String = SafeString(area.Values(row, col - 1))
                    If IsBackSeriesMarker(prevVal) Then
                        backMarkerCount += 1
                    End If
                Next
                If backMarkerCount > 0 Then colScore += 1
            End If
            
            ' Counts every cell to the right of this column over all rows; the rightmost column
            ' has nothing to its right and gets no numeric bonus.
            Dim numericCount2 As Integer = 0
            Dim totalCells2 As Integer = 0
            For dr As Integer = 1 To area.RowCount
                For dc As Integer = col + 1 To area.ColumnCount
                    totalCells2 += 1
                    If IsNumericValue(area.Values(dr, dc)) Then numericCount2 += 1
                Next
            Next
            If totalCells2 > 0 AndAlso CDbl(numericCount2) / totalCells2 >= 0.4 Then
                colScore += 2
            End If
            
            If colScore > score Then score = colScore
        Next
        
        Return score
    End Function

    ''' <summary>
    ''' Trimmed, case-insensitive exact match against each entry in My.Settings.AliasesBackSeries; a
    ''' substring match does not count, and blank text is never a marker.
    ''' </summary>
    Private Function IsBackSeriesMarker(text As String) As Boolean
        If String.IsNullOrWhiteSpace(text) Then Return False
        Dim t As String = text.Trim()
        For Each entry In My.Settings.AliasesBackSeries
            If String.Equals(t, entry.Trim(), StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Any non-Nothing result from ResolveVarianceMapping counts as evidence here; the index pair
    ''' it returns is ignored in scoring and only stored later by DetectScenarioHeaders.
    ''' </summary>
    Private Function ContainsVarianceAlias(text As String) As Boolean
        ' Check if text contains a variance alias (e.g., "A:FC=B:AC", "AC-FC", "A,B")
        ' Variance aliases indicate scenario headers in layouts (often cross-lane)
        Dim resolver As New ScenarioAliasResolver()
        Dim varianceMapping = resolver.ResolveVarianceMapping(text)
        Return varianceMapping IsNot Nothing
    End Function

#End Region

#Region "Stage 3: Unified Matrix Construction"

    ''' <summary>
    ''' Produces a zero-based value matrix plus a parallel matrix of absolute source addresses, so
    ''' later stages index plain arrays yet can still point back at worksheet cells. A single area
    ''' is copied as is, whatever the orientation. Multi-area selections are concatenated side by
    ''' side for Vertical and top to bottom for Horizontal, relying on the equal area sizes checked
    ''' in ResolveInputRange.
    ''' </summary>
    Private Function BuildUnifiedMatrix(selectionInfo As ResolvedSelection, orientationResult As DataOrientationResult) As UnifiedMatrix
        Dim unified As New UnifiedMatrix()
        
        If selectionInfo.Areas.Count = 1 Then
            ' Single area - just copy
            Dim area As AreaDefinition = selectionInfo.Areas(0)
            unified.RowCount = area.RowCount
            unified.ColumnCount = area.ColumnCount
            ' ReDim takes upper bounds, hence the -1: a 5x3 area becomes indices 0..4 by 0..2,
            ' while the snapshot is read at r + 1 and c + 1 because it is 1-based.
            ReDim unified.Values(area.RowCount - 1, area.ColumnCount - 1)
            ReDim unified.SourceAddresses(area.RowCount - 1, area.ColumnCount - 1)
            
            For r As Integer = 0 To area.RowCount - 1
                For c As Integer = 0 To area.ColumnCount - 1
                    unified.Values(r, c) = area.Values(r + 1, c + 1)
                    ' Addresses come from each area's own worksheet position, e.g. FirstRow 3 and
                    ' FirstColumn 2 make cell (0, 1) $C$3.
                    unified.SourceAddresses(r, c) = CellAddress(area.FirstRow + r, area.FirstColumn + c)
                Next
            Next
            
        ElseIf orientationResult.Orientation = DataOrientation.Vertical Then
            ' Vertical multi-area: stack areas side by side (areas as columns)
            unified.RowCount = selectionInfo.AreaRowCount
            ' Example: three areas of 6 rows by 2 columns give a 6x6 matrix, with the second area
            ' in columns 2..3.
            unified.ColumnCount = selectionInfo.Areas.Count * selectionInfo.AreaColumnCount
            ReDim unified.Values(selectionInfo.AreaRowCount - 1, unified.ColumnCount - 1)
            ReDim unified.SourceAddresses(selectionInfo.AreaRowCount - 1, unified.ColumnCount - 1)
            
            Dim colOffset As Integer = 0
            For Each area In selectionInfo.Areas
                For r As Integer = 0 To area.RowCount - 1
                    For c As Integer = 0 To area.ColumnCount - 1
                        unified.Values(r, colOffset + c) = area.Values(r + 1, c + 1)
                        unified.SourceAddresses(r, colOffset + c) = CellAddress(area.FirstRow + r, area.FirstColumn + c)
                    Next
                Next
                ' Advancing by each area's own width keeps the areas in selection order with no
                ' gaps or overlap.
                colOffset += area.ColumnCount
            Next
            
        Else
            ' Horizontal multi-area: stack areas vertically (areas as rows)
            unified.RowCount = selectionInfo.Areas.Count * selectionInfo.AreaRowCount
            ' Example: two areas of 4 rows by 5 columns give an 8x5 matrix, with the second area
            ' starting at row 4.
            unified.ColumnCount = selectionInfo.AreaColumnCount
            ReDim unified.Values(unified.RowCount - 1, unified.ColumnCount - 1)
            ReDim unified.SourceAddresses(unified.RowCount - 1, unified.ColumnCount - 1)
            
            Dim rowOffset As Integer = 0
            For Each area In selectionInfo.Areas
                For r As Integer = 0 To area.RowCount - 1
                    For c As Integer = 0 To area.ColumnCount - 1
                        unified.Values(rowOffset + r, c) = area.Values(r + 1, c + 1)
                        unified.SourceAddresses(rowOffset + r, c) = CellAddress(area.FirstRow + r, area.FirstColumn + c)
                    Next
                Next
                rowOffset += area.RowCount
            Next
        End If
        
        Return unified
    End Function

#End Region

#Region "Stage 4: Structure Analysis"

    ''' <summary>
    ''' Runs the structure detectors in dependency order: the numeric block comes first because text
    ''' candidates, scenario headers and titles are all searched relative to its bounds, and titles
    ''' and small multiples both need the scenario headers. Category and comment stay unset when no
    ''' text candidate is found. IsVarianceLayout is true as soon as a single header carries a
    ''' variance mapping.
    ''' </summary>
    Private Function AnalyzeStructure(matrix As UnifiedMatrix, orientationResult As DataOrientationResult) As StructureAnalysisResult
        Dim analysis As New StructureAnalysisResult()
        analysis.Orientation = orientationResult.Orientation
        
        ' Detect numeric block
        Dim detector As New NumericBlockDetector()
        analysis.NumericBlock = detector.DetectNumericBlock(matrix, orientationResult.Orientation)
        
        ' Find behavior block (for AC/FC marks)
        Dim behaviorResolver As New BehaviorAliasResolver()
        ' The behavior block is found before text candidates so its row or column can be excluded
        ' from them.
        analysis.BehaviorBlock = FindBehaviorBlock(matrix, orientationResult.Orientation, behaviorResolver)
        
        ' Collect candidate text blocks
        analysis.CandidateTextBlocks = CollectTextCandidates(matrix, orientationResult.Orientation, analysis.NumericBlock, analysis.BehaviorBlock)
        
        ' Detect scenario headers
        Dim scenarioResolver As New ScenarioAliasResolver()
        Dim frontBackResolver As New FrontBackResolver()
        analysis.ScenarioHeaders = DetectScenarioHeaders(matrix, orientationResult.Orientation, analysis.NumericBlock, scenarioResolver, frontBackResolver)
        
        ' Detect titles
        analysis.TitleBlocks = DetectTitles(matrix, orientationResult.Orientation, analysis.ScenarioHeaders, analysis.NumericBlock)
        
        ' Resolve category and comment
        If analysis.CandidateTextBlocks.Count > 0 Then
            Dim scoringEngine As New WeightedScoringEngine()
            ' Category and comment are chosen together from the same candidate list and returned
            ' as a pair.
            Dim catComment = scoringEngine.ResolveCategoryAndComment(analysis.CandidateTextBlocks, analysis.NumericBlock, orientationResult.Orientation)
            analysis.CategoryBlock = catComment.Item1
            analysis.CommentBlock = catComment.Item2
        End If
        
        ' Detect small multiples
        Dim smallMultiplesDetector As New SmallMultiplesDetector()
        ' This flag later decides, in BuildChartGroups, whether headers are split into several
        ' chart groups.
        analysis.IsSmallMultiples = smallMultiplesDetector.DetectScenarioRepeats(analysis.ScenarioHeaders)
        
        ' Check variance layout
        analysis.IsVarianceLayout = analysis.ScenarioHeaders.Any(Function(h) h.IsVariance)
        
        Return analysis
    End Function

    ''' <summary>
    ''' Returns the first column (Vertical) or row (Horizontal) in which a strict majority of all
    ''' cells, blanks and header cells included, are behavior aliases; when none qualifies, the new
    ''' block comes back with Exists left at its default. Example: a 7-cell column needs at least 4
    ''' alias cells, since 7 \ 2 = 3 and the count must exceed it.
    ''' </summary>
    Private Function FindBehaviorBlock(matrix As UnifiedMatrix, orientation As DataOrientation, resolver As BehaviorAliasResolver) As OptionalBlockDefinition
        Dim block As New OptionalBlockDefinition()
        
        If orientation = DataOrientation.Vertical Then
            ' Look for column with AC/FC values
            For c As Integer = 0 To matrix.ColumnCount - 1
                Dim col As Object() = matrix.GetColumn(c)
                Dim acFcCount As Integer = col.Count(Function(v) resolver.IsBehaviorAlias(SafeString(v)))
                If acFcCount > col.Length \ 2 Then
                    block.Exists = True
                    block.Index = c
                    block.Values = col
                    block.Address = BuildColumnAddress(matrix, c)
                    Return block
                End If
            Next
        Else
            ' Look for row with AC/FC values
            For r As Integer = 0 To matrix.RowCount - 1
                Dim row As Object() = matrix.GetRow(r)
                Dim acFcCount As Integer = row.Count(Function(v) resolver.IsBehaviorAlias(SafeString(v)))
                If acFcCount > row.Length \ 2 Then
                    block.Exists = True
                    block.Index = r
                    block.Values = row
                    block.Address = BuildRowAddress(matrix, r)
                    Return block
                End If
            Next
        End If
        
        Return block
    End Function

    ''' <summary>
    ''' Gathers text-heavy columns (Vertical) or rows (Horizontal) that lie outside the numeric
    ''' block and are not the behavior block, as category and comment candidates. Only the cells
    ''' alongside the numeric block are sampled, e.g. rows StartRow..EndRow of a column left of the
    ''' data, so header and title rows do not count. A line qualifies when at least half its sampled
    ''' cells are text: 5 cells need 2, because 5 \ 2 = 2. PatternAnalyzer fills in the rest of each
    ''' candidate before it is added.
    ''' </summary>
    Private Function CollectTextCandidates(matrix As UnifiedMatrix, orientation As DataOrientation, numericBlock As DataBlockDefinition, behaviorBlock As OptionalBlockDefinition) As List(Of CandidateTextBlock)
        Dim candidates As New List(Of CandidateTextBlock)
        Dim analyzer As New PatternAnalyzer()
        
        If orientation = DataOrientation.Vertical Then
            ' Look for text columns outside numeric block and not the behavior block
            For c As Integer = 0 To matrix.ColumnCount - 1
                If c < numericBlock.StartColumn OrElse c > numericBlock.EndColumn Then
                    If Not behaviorBlock.Exists OrElse c <> behaviorBlock.Index Then
                        Dim values As List(Of Object) = New List(Of Object)()
                        For r As Integer = numericBlock.StartRow To numericBlock.EndRow
                            values.Add(matrix.Values(r, c))
                        Next
                        
                        ' IsTextValue rejects numeric strings, so a column of codes such as 101 or
                        ' 102 does not qualify as text.
                        If values.Where(Function(v) IsTextValue(v)).Count >= values.Count \ 2 Then
                            Dim candidate As New CandidateTextBlock()
                            candidate.Index = c
                            candidate.Values = values.ToArray()
                            candidate.Address = BuildColumnAddress(matrix, c, numericBlock.StartRow, numericBlock.EndRow)
                            analyzer.PopulateCandidate(candidate)
                            candidates.Add(candidate)
                        End If
                    End If
                End If
            Next
        Else
            ' Look for text rows outside numeric block and not the behavior block
            For r As Integer = 0 To matrix.RowCount - 1
                If r < numericBlock.StartRow OrElse r > numericBlock.EndRow Then
                    If Not behaviorBlock.Exists OrElse r <> behaviorBlock.Index Then
                        Dim values As List(Of Object) = New List(Of Object)()
                        For c As Integer = numericBlock.StartColumn To numericBlock.EndColumn
                            values.Add(matrix.Values(r, c))
                        Next
                        
                        If values.Where(Function(v) IsTextValue(v)).Count >= values.Count \ 2 Then
                            Dim candidate As New CandidateTextBlock()
                            candidate.Index = r
                            candidate.Values = values.ToArray()
                            candidate.Address = BuildRowAddress(matrix, r, numericBlock.StartColumn, numericBlock.EndColumn)
                            analyzer.PopulateCandidate(candidate)
                            candidates.Add(candidate)
                        End If
                    End If
                End If
            Next
        End If
        
        Return candidates
    End Function

    ''' <summary>
    ''' Looks for scenario headers in the line immediately before the numeric block: the row above
    ''' it for Vertical, the column left of it for Horizontal. A cell becomes a header when it is a
    ''' known scenario alias or parses as a variance mapping, whose two indexes are stored as base
    ''' and compare. The line one step further out is passed to FrontBackResolver along with the
    ''' header line to decide front or back placement.
    ''' </summary>
    Private Function DetectScenarioHeaders(matrix As UnifiedMatrix, orientation As DataOrientation, numericBlock As DataBlockDefinition, scenarioResolver As ScenarioAliasResolver, frontBackResolver As FrontBackResolver) As List(Of ScenarioHeaderDefinition)
        Dim headers As New List(Of ScenarioHeaderDefinition)
        
        If orientation = DataOrientation.Vertical Then
            ' Search for scenario headers in the row directly above the numeric block
            Dim searchRow As Integer = numericBlock.StartRow - 1
            Dim backSearchRow As Integer = searchRow - 1
            
            If searchRow >= 0 Then
                For c As Integer = numericBlock.StartColumn To numericBlock.EndColumn
                    Dim cellValue As String = SafeString(matrix.Values(searchRow, c))
                    If Not String.IsNullOrWhiteSpace(cellValue) Then
                        Dim isAlias As Boolean = scenarioResolver.IsKnownAlias(cellValue)
                        Dim varianceMapping = scenarioResolver.ResolveVarianceMapping(cellValue)
                        
                        ' Include if it's a known alias OR a variance mapping
                        If isAlias OrElse varianceMapping IsNot Nothing Then
                            Dim header As New ScenarioHeaderDefinition()
                            header.Index = c
                            header.HeaderText = cellValue
                            header.HeaderAddress = matrix.SourceAddresses(searchRow, c)
                            
                            ' If variance detected, store it
                            If varianceMapping IsNot Nothing Then
                                header.IsVariance = True
                                header.VarianceBaseIndex = varianceMapping.Item1
                                header.VarianceCompareIndex = varianceMapping.Item2
                            End If
                            
                            header.ScenarioType = scenarioResolver.ResolveScenarioType(cellValue)
                            ' The index passed is the matrix column, not an offset within the
                            ' numeric block.
                            header.IsFront = frontBackResolver.ResolveIsFront(c, matrix, orientation, backSearchRow, searchRow)
                            headers.Add(header)
                        End If
                    End If
                Next
            End If
            ' Fallback: create headers for all columns if nothing found
            ' This handles cases where selection is data-only without headers, or variance headers are cross-lane pairs
            If headers.Count = 0 Then
                ' Every numeric column then becomes a front AC series, so a data-only selection
                ' still yields one series per column; with no row above the block the address is
                ' left empty.
                For c As Integer = numericBlock.StartColumn To numericBlock.EndColumn
                    Dim header As New ScenarioHeaderDefinition()
                    header.Index = c
                    header.HeaderText = "AC"
                    header.HeaderAddress = If(searchRow >= 0, matrix.SourceAddresses(searchRow, c), String.Empty)
                    header.ScenarioType = "AC"
                    header.IsFront = True
                    headers.Add(header)
                Next
            End If
        Else
            ' Search for scenario headers in the column directly before the numeric block
            Dim searchCol As Integer = numericBlock.StartColumn - 1
            Dim backSearchCol As Integer = searchCol - 1
            
            If searchCol >= 0 Then
                For r As Integer = numericBlock.StartRow To numericBlock.EndRow
                    Dim cellValue As String = SafeString(matrix.Values(r, searchCol))
                    If Not String.IsNullOrWhiteSpace(cellValue) Then
                        Dim isAlias As Boolean = scenarioResolver.IsKnownAlias(cellValue)
                        Dim varianceMapping = scenarioResolver.ResolveVarianceMapping(cellValue)
                        
                        ' Include if it's a known alias OR a variance mapping
                        If isAlias OrElse varianceMapping IsNot Nothing Then
                            Dim header As New ScenarioHeaderDefinition()
                            header.Index = r
                            header.HeaderText = cellValue
                            header.HeaderAddress = matrix.SourceAddresses(r, searchCol)
                            
                            ' If variance detected, store it
                            If varianceMapping IsNot Nothing Then
                                header.IsVariance = True
                                header.VarianceBaseIndex = varianceMapping.Item1
                                header.VarianceCompareIndex = varianceMapping.Item2
                            End If
                            
                            header.ScenarioType = scenarioResolver.ResolveScenarioType(cellValue)
                            header.IsFront = frontBackResolver.ResolveIsFront(r, matrix, orientation, backSearchCol, searchCol)
                            headers.Add(header)
                        End If
                    End If
                Next
            End If
            ' Fallback: create headers for all rows if nothing found
            ' This handles cases where selection is data-only without headers, or variance headers are cross-lane pairs
            If headers.Count = 0 Then
                ' Horizontal fallback: one front AC series per numeric row.
                For r As Integer = numericBlock.StartRow To numericBlock.EndRow
                    Dim header As New ScenarioHeaderDefinition()
                    header.Index = r
                    header.HeaderText = "AC"
                    header.HeaderAddress = If(searchCol >= 0, matrix.SourceAddresses(r, searchCol), String.Empty)
                    header.ScenarioType = "AC"
                    header.IsFront = True
                    headers.Add(header)
                Next
            End If
        End If
        
        Return headers
    End Function

    ''' <summary>
    ''' Finds at most one title per scenario group, read two lines out from the numeric block, just
    ''' beyond the header line, in the first header's column (Vertical) or row (Horizontal). Groups
    ''' are formed through the same detector calls BuildChartGroups uses, and GroupId is g + 1 so
    ''' each title matches the chart group with the same 1-based id. Blank cells and back series
    ''' markers are not titles. Example: a numeric block starting at row 3 with a group whose lowest
    ''' header index is column 4 reads the title from cell (1, 4).
    ''' </summary>
    Private Function DetectTitles(matrix As UnifiedMatrix, orientation As DataOrientation, scenarioHeaders As List(Of ScenarioHeaderDefinition), numericBlock As DataBlockDefinition) As List(Of TitleDefinition)
        Dim titles As New List(Of TitleDefinition)
        
        If scenarioHeaders Is Nothing OrElse scenarioHeaders.Count = 0 Then
            Return titles
        End If
        
        ' Look for title text above the first header in each scenario group
        Dim smallMultiplesDetector As New SmallMultiplesDetector()
        Dim groups As List(Of List(Of ScenarioHeaderDefinition))

        If Not smallMultiplesDetector.DetectScenarioRepeats(scenarioHeaders) Then
            ' Single scenario group - treat all headers as one group
            groups = New List(Of List(Of ScenarioHeaderDefinition)) From {scenarioHeaders}
        Else
            groups = smallMultiplesDetector.SplitIntoGroups(scenarioHeaders, orientation)
        End If

        For g As Integer = 0 To groups.Count - 1
            Dim group As List(Of ScenarioHeaderDefinition) = groups(g)
            If group.Count = 0 Then Continue For
            
            ' OrderBy makes the title position independent of the order of headers within the
            ' group list.
            Dim firstHeader As ScenarioHeaderDefinition = group.OrderBy(Function(h) h.Index).First()
            
            ' Look for title text
            ' For vertical orientation: title is in the same column as header, but 2 rows ABOVE the numeric block
            ' (header is 1 row above numeric block start, title is 2 rows above)
            ' For horizontal orientation: title is in the same row as header, but 2 columns BEFORE
            Dim titleRow As Integer
            Dim titleCol As Integer
            
            If orientation = DataOrientation.Vertical Then
                ' The scenario headers are already 1 row above the numeric block start
                ' So title is 2 rows above the numeric block start
                titleRow = numericBlock.StartRow - 2
                titleCol = firstHeader.Index
            Else
                ' The scenario headers are already 1 column before the numeric block start
                ' So title is 2 columns before the numeric block start
                titleRow = firstHeader.Index
                titleCol = numericBlock.StartColumn - 2
            End If
            
            If orientation = DataOrientation.Vertical Then
                ' A numeric block starting at row 0 or 1 leaves no room for a title row, so no
                ' title is read.
                If titleRow >= 0 Then
                    Dim titleText As String = SafeString(matrix.Values(titleRow, titleCol))
                    ' Skip back series markers and empty cells
                    If Not IsBackSeriesMarker(titleText) AndAlso Not String.IsNullOrWhiteSpace(titleText) Then
                        Dim title As New TitleDefinition()
                        title.Index = titleCol  ' The column
                        title.TitleText = titleText
                        title.TitleAddress = matrix.SourceAddresses(titleRow, titleCol)
                        title.GroupId = g + 1
                        titles.Add(title)
                    End If
                End If
            Else
                ' Likewise, a numeric block starting at column 0 or 1 has no title column.
                If titleCol >= 0 Then
                    Dim titleText As String = SafeString(matrix.Values(titleRow, titleCol))
                    ' Skip back series markers and empty cells
                    If Not IsBackSeriesMarker(titleText) AndAlso Not String.IsNullOrWhiteSpace(titleText) Then
                        Dim title As New TitleDefinition()
                        title.Index = titleRow  ' The row
                        title.TitleText = titleText
                        title.TitleAddress = matrix.SourceAddresses(titleRow, titleCol)
                        title.GroupId = g + 1
                        titles.Add(title)
                    End If
                End If
            End If
        Next
        
        Return titles
    End Function

#End Region

#Region "Stage 5: Chart Group Assembly"

    ''' <summary>
    ''' Turns scenario headers into chart groups with one series per header, in header list order.
    ''' The grouping follows IsSmallMultiples and SplitIntoGroups as in DetectTitles, so titles can
    ''' be looked up by 1-based GroupId. Every group receives the same category, comment and
    ''' behavior blocks; they are not sliced per group. GroupId and OrderIndex are written onto the
    ''' analysis result's headers in place, so those fields are only set once this stage has run.
    ''' </summary>
    Private Function BuildChartGroups(struct As StructureAnalysisResult, matrix As UnifiedMatrix) As List(Of ChartGroupDefinition)
        Dim groups As New List(Of ChartGroupDefinition)
        
        ' Split scenario headers by small multiples
        Dim smallMultiplesDetector As New SmallMultiplesDetector()
        Dim scenarioGroups As List(Of List(Of ScenarioHeaderDefinition))

        If Not struct.IsSmallMultiples Then
            ' Single scenario group - treat all headers as one group
            scenarioGroups = New List(Of List(Of ScenarioHeaderDefinition)) From {struct.ScenarioHeaders}
        Else
            scenarioGroups = smallMultiplesDetector.SplitIntoGroups(struct.ScenarioHeaders, struct.Orientation)
        End If
        
        ' Build title lookup
        Dim titleLookup As New Dictionary(Of Integer, TitleDefinition)
        For Each t In struct.TitleBlocks
            ' Indexer assignment rather than Add means a repeated GroupId overwrites instead of
            ' throwing.
            titleLookup(t.GroupId) = t
        Next
        
        ' Build each chart group
        For gIndex As Integer = 0 To scenarioGroups.Count - 1
            Dim group As List(Of ScenarioHeaderDefinition) = scenarioGroups(gIndex)
            Dim chartGroup As New ChartGroupDefinition()
            chartGroup.GroupId = gIndex + 1
            
            ' Assign title
            If titleLookup.ContainsKey(chartGroup.GroupId) Then
                chartGroup.Title = titleLookup(chartGroup.GroupId)
            End If
            
            ' Assign category and comment
            chartGroup.Category = struct.CategoryBlock
            chartGroup.Comment = struct.CommentBlock
            chartGroup.Behavior = struct.BehaviorBlock
            
            ' Add series data
            Dim seriesOrder As Integer = 0
            For Each header In group
                seriesOrder += 1
                header.GroupId = chartGroup.GroupId
                ' OrderIndex restarts at 1 in each group, so a group of three headers gets 1, 2
                ' and 3.
                header.OrderIndex = seriesOrder

                Dim series As New ExtractedSeriesDefinition() With {
                    .ScenarioType = header.ScenarioType,
                    .OrderIndex = header.OrderIndex,
                    .IsFront = header.IsFront,
                    .HeaderAddress = header.HeaderAddress,
                    .BaseScenarioIndex = header.VarianceBaseIndex,
                    .ComparableScenarioIndex = header.VarianceCompareIndex
                }

                ' Vertical series are columns trimmed to the numeric block's rows; Horizontal
                ' series are rows trimmed to its columns. header.Index is a matrix column or row
                ' index, so it addresses GetColumn or GetRow directly.
                If struct.Orientation = DataOrientation.Vertical Then
                    Dim colData As Object() = matrix.GetColumn(header.Index)
                    ' Slice to numeric block rows
                    series.DataValues = SliceArray(colData, struct.NumericBlock.StartRow, struct.NumericBlock.EndRow)
                    ' Example: a header in column 3 with numeric rows 2..6, in a matrix from a
                    ' single area starting at A1, gives $D$3:$D$7.
                    series.DataAddress = BuildColumnAddress(matrix, header.Index, struct.NumericBlock.StartRow, struct.NumericBlock.EndRow)
                Else
                    Dim rowData As Object() = matrix.GetRow(header.Index)
                    ' Slice to numeric block columns
                    series.DataValues = SliceArray(rowData, struct.NumericBlock.StartColumn, struct.NumericBlock.EndColumn)
                    series.DataAddress = BuildRowAddress(matrix, header.Index, struct.NumericBlock.StartColumn, struct.NumericBlock.EndColumn)
                End If

                chartGroup.Series.Add(series)
            Next
            
            groups.Add(chartGroup)
        Next
        
        Return groups
    End Function

#End Region

#Region "Stage 6: Output Construction"

    ''' <summary>
    ''' Wraps the groups in a successful result; WarningMessage also carries information here, so a
    ''' successful small-multiples extraction of 3 groups reports "Small multiples detected: 3 chart
    ''' group(s) extracted."
    ''' </summary>
    Private Function BuildOutput(groups As List(Of ChartGroupDefinition), matrix As UnifiedMatrix, struct As StructureAnalysisResult) As ExtractionResult
        Dim result As New ExtractionResult()
        result.Success = True
        result.Groups = groups
        
        If struct.IsSmallMultiples Then
            result.WarningMessage = $"Small multiples detected: {groups.Count} chart group(s) extracted."
        End If
        
        Return result
    End Function

#End Region

#Region "Helpers"

    ''' <summary>
    ''' Builds an absolute A1 reference from 1-based worksheet coordinates, e.g. row 7 and column 28
    ''' give $AB$7.
    ''' </summary>
    Private Function CellAddress(row As Integer, col As Integer) As String
        Return "$" & ColumnNumberToLetter(col) & "$" & row.ToString()
    End Function

    ''' <summary>
    ''' Converts a 1-based column number to letters in bijective base 26: subtracting 1 before Mod
    ''' and division makes 26 map to Z instead of rolling over. Example: 28 gives remainder 1 (B)
    ''' and quotient 1, which gives remainder 0 (A), so AB; 26 gives Z alone. Zero or negative input
    ''' yields an empty string.
    ''' </summary>
    Private Function ColumnNumberToLetter(col As Integer) As String
        Dim result As String = String.Empty
        Dim quotient As Integer = col
        While quotient > 0
            Dim remainder As Integer = (quotient - 1) Mod 26
            ' Letters are prepended because the least significant letter comes out first.
            result = Chr(AscW("A"c) + remainder) & result
            quotient = (quotient - 1) \ 26
        End While
        Return result
    End Function

    ''' <summary>
    ''' Joins the source addresses of the first and last cell of a column span with a colon; endRow
    ''' = -1 stands for the last matrix row. Only the two end cells are used, so the result reflects
    ''' their worksheet positions.
    ''' </summary>
    Private Function BuildColumnAddress(matrix As UnifiedMatrix, colIndex As Integer, Optional startRow As Integer = 0, Optional endRow As Integer = -1) As String
        If endRow = -1 Then endRow = matrix.RowCount - 1
        Dim firstAddr As String = matrix.SourceAddresses(startRow, colIndex)
        Dim lastAddr As String = matrix.SourceAddresses(endRow, colIndex)
        Return firstAddr & ":" & lastAddr
    End Function

    ''' <summary>
    ''' Row counterpart of BuildColumnAddress; endCol = -1 stands for the last matrix column.
    ''' </summary>
    Private Function BuildRowAddress(matrix As UnifiedMatrix, rowIndex As Integer, Optional startCol As Integer = 0, Optional endCol As Integer = -1) As String
        If endCol = -1 Then endCol = matrix.ColumnCount - 1
        Dim firstAddr As String = matrix.SourceAddresses(rowIndex, startCol)
        Dim lastAddr As String = matrix.SourceAddresses(rowIndex, endCol)
        Return firstAddr & ":" & lastAddr
    End Function

    ''' <summary>
    ''' Copies the inclusive index range startIdx..endIdx into a new zero-based array, so 2..6 gives
    ''' 5 elements. Array.Copy throws if the range runs past the source, which ExtractFromSelection
    ''' reports as a failed extraction.
    ''' </summary>
    Private Function SliceArray(source As Object(), startIdx As Integer, endIdx As Integer) As Object()
        Dim length As Integer = endIdx - startIdx + 1
        Dim result(length - 1) As Object
        Array.Copy(source, startIdx, result, 0, length)
        Return result
    End Function

    ''' <summary>
    ''' Nothing and DBNull become an empty string; other values are converted with ToString and
    ''' trimmed, so whitespace-only cells compare as blank.
    ''' </summary>
    Friend Shared Function SafeString(value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return String.Empty
        Return value.ToString().Trim()
    End Function

    ''' <summary>
    ''' The type checks cover the numeric types Value2 normally yields, and IsNumeric also accepts
    ''' strings that parse as numbers, so text such as 12.5 counts as numeric.
    ''' </summary>
    Friend Shared Function IsNumericValue(value As Object) As Boolean
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
        Return TypeOf value Is Double OrElse TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Single OrElse IsNumeric(value)
    End Function

    ''' <summary>
    ''' Text means non-blank and not numeric by IsNumericValue, so numeric-looking strings are never
    ''' text.
    ''' </summary>
    Friend Shared Function IsTextValue(value As Object) As Boolean
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
        If IsNumericValue(value) Then Return False
        Return Not String.IsNullOrWhiteSpace(value.ToString())
    End Function

    ''' <summary>
    ''' Returns whether a new ScenarioAliasResolver recognises the text as a known alias; blank text
    ''' is rejected before any resolver is created.
    ''' </summary>
    Private Function IsScenarioAlias(text As String) As Boolean
        If String.IsNullOrWhiteSpace(text) Then Return False
        ' Check against known scenario configuration values
        Dim resolver As New ScenarioAliasResolver()
        resolver.ResolveScenarioType(text)
        Return resolver.IsKnownAlias(text)
    End Function

#End Region

End Class
