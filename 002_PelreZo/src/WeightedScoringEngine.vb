''' <summary>
''' Chooses, among candidate text blocks, which one labels the categories and which one holds
''' comments. Each candidate's CategoryScore is adjusted by fixed rules on its own statistics and
''' then by pairwise comparisons. The highest and lowest scorers become category and comment. When
''' the scores are too close, the choice instead falls back to distance from the numeric block's
''' edges along the orientation axis.
''' </summary>
Public Class WeightedScoringEngine
    Public Function ResolveCategoryAndComment(candidates As List(Of CandidateTextBlock), numericBlock As DataBlockDefinition, orientation As DataOrientation) As Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)
        ' Manejo especial para menos de 2 candidatos
        If candidates.Count = 0 Then
            ' No hay candidatos, no se puede determinar nada
            Return New Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)(New OptionalBlockDefinition(), New OptionalBlockDefinition())
        ElseIf candidates.Count = 1 Then
            ' Solo un candidato, asignarlo como categoría
            Dim onlyCandidate As CandidateTextBlock = candidates(0)
            ' A single candidate is taken as the category without any scoring, and the comment is
            ' left empty.
            Dim categoryBlock As New OptionalBlockDefinition() With {
                .Exists = True,
                .Index = onlyCandidate.Index,
                .Address = onlyCandidate.Address,
                .Values = onlyCandidate.Values
            }
            Return New Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)(categoryBlock, New OptionalBlockDefinition())
        End If

        ' Aplicar reglas absolutas a cada candidato
        For Each c As CandidateTextBlock In candidates
            ApplyAbsoluteRules(c)
        Next

        ' Aplicar reglas relativas entre pares
        ApplyRelativeRules(candidates)

        ' Ordenar por puntuación descendente
        Dim sortedCandidates = candidates.OrderByDescending(Function(c) c.CategoryScore).ToList()

        ' Verificar si hay suficiente diferencia entre el mejor y el peor candidato
        Dim topScore As Integer = sortedCandidates(0).CategoryScore
        ' This holds the lowest score, the last entry after the descending sort, so the gap below
        ' compares the best candidate with the worst.
        Dim secondScore As Integer = sortedCandidates(sortedCandidates.Count - 1).CategoryScore

        ' A gap of 0 or 1 point counts as a tie. For example, top 7 and bottom 6 go to the
        ' positional fallback, while 7 and 5 are decided by score.
        If topScore - secondScore <= 1 Then
            ' Diferencia insuficiente, aplicar fallback posicional
            Return ApplyPositionalFallback(candidates, numericBlock, orientation)
        Else
            ' Seleccionar el mejor como categoría y el peor como comentario
            Dim categoryCandidate = sortedCandidates(0)
            ' With exactly two candidates these are the pair, and with more, the middle-ranked
            ' candidates are dropped. OrderByDescending is stable, so equal scores keep their
            ' input order.
            Dim commentCandidate = sortedCandidates(sortedCandidates.Count - 1)

            ' Convertir a OptionalBlockDefinition
            Dim categoryBlock As New OptionalBlockDefinition() With {
                .Exists = True,
                .Index = categoryCandidate.Index,
                .Address = categoryCandidate.Address,
                .Values = categoryCandidate.Values
            }

            Dim commentBlock As New OptionalBlockDefinition() With {
                .Exists = True,
                .Index = commentCandidate.Index,
                .Address = commentCandidate.Address,
                .Values = commentCandidate.Values
            }

            Return New Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)(categoryBlock, commentBlock)
        End If
    End Function

    ''' <summary>
    ''' One candidate's score changes here by between +5 (pattern, full fill, consistent case) and
    ''' -6 (long or wordy, punctuated, and heavy in stop words).
    ''' </summary>
    Private Sub ApplyAbsoluteRules(candidate As CandidateTextBlock)
        ' Patrón temporal o ID rígido → +3
        If candidate.HasTemporalPattern OrElse candidate.HasRigidIdPattern Then
            candidate.CategoryScore += 3
        End If

        ' Fill rate completo (sin vacíos) → +1
        If candidate.FillRate >= 1.0 Then
            candidate.CategoryScore += 1
        End If

        ' Capitalización consistente → +1
        If candidate.PredominantCase = "TitleCase" OrElse candidate.PredominantCase = "AllCaps" Then
            candidate.CategoryScore += 1
        End If

        ' Detectar candidato claramente comentario
        Dim analyzer As New PatternAnalyzer()
        Dim maxWordCount As Integer = analyzer.MaxWordCount(candidate.Values)

        ' Text counts as long when its average length is above 40 or its maximum word count across
        ' the values is above 12.
        If candidate.AverageLength > 40 OrElse maxWordCount > 12 Then
            candidate.CategoryScore -= 2
        End If

        If candidate.PunctuationDensity > 0.3 Then
            candidate.CategoryScore -= 2
        End If

        If candidate.StopWordDensity > 0.25 Then
            candidate.CategoryScore -= 2
        End If
    End Sub

    ''' <summary>
    ''' Each of the n(n-1)/2 pairs awards up to 4 points: 2 to the shorter average length and 2 to
    ''' the lower length variance, with nothing on equal values. With three candidates, a block that
    ''' is shortest and least variable in both of its pairs gains 8.
    ''' </summary>
    Private Sub ApplyRelativeRules(candidates As List(Of CandidateTextBlock))
        ' Comparar cada par de candidatos
        For i As Integer = 0 To candidates.Count - 2
            For j As Integer = i + 1 To candidates.Count - 1
                Dim c1 As CandidateTextBlock = candidates(i)
                Dim c2 As CandidateTextBlock = candidates(j)

                ' Menor longitud promedio → +2
                If c1.AverageLength < c2.AverageLength Then
                    c1.CategoryScore += 2
                ElseIf c2.AverageLength < c1.AverageLength Then
                    c2.CategoryScore += 2
                End If

                ' Menor varianza de longitud → +2
                If c1.LengthVariance < c2.LengthVariance Then
                    c1.CategoryScore += 2
                ElseIf c2.LengthVariance < c1.LengthVariance Then
                    c2.CategoryScore += 2
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Uses only each candidate's Index and the numeric block's start and end on the orientation
    ''' axis: columns for Horizontal, rows otherwise.
    ''' </summary>
    Private Function ApplyPositionalFallback(candidates As List(Of CandidateTextBlock), numericBlock As DataBlockDefinition, orientation As DataOrientation) As Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)
        ' Determinar bordes del bloque numérico
        Dim numericStart As Integer
        Dim numericEnd As Integer

        If orientation = DataOrientation.Horizontal Then
            numericStart = numericBlock.StartColumn
            numericEnd = numericBlock.EndColumn
        Else
            numericStart = numericBlock.StartRow
            numericEnd = numericBlock.EndRow
        End If

        ' Seleccionar el candidato más cercano como categoría y el más distante como comentario
        Dim categoryCandidate As CandidateTextBlock = Nothing
        Dim commentCandidate As CandidateTextBlock = Nothing
        Dim minDistance As Integer = Integer.MaxValue
        Dim maxDistance As Integer = Integer.MinValue

        For Each candidate As CandidateTextBlock In candidates
            Dim distanceStart As Integer = Math.Abs(candidate.Index - numericStart)
            Dim distanceEnd As Integer = Math.Abs(candidate.Index - numericEnd)
            ' Distance is measured to the nearer edge. For example, numeric columns 2 to 6 give a
            ' candidate at index 1 a distance of 1 and one at index 9 a distance of 3.
            Dim minDist As Integer = Math.Min(distanceStart, distanceEnd)

            ' Strict comparisons keep the earliest candidate in list order on ties, for both
            ' nearest and farthest.
            If minDist < minDistance Then
                minDistance = minDist
                categoryCandidate = candidate
            End If

            If minDist > maxDistance Then
                maxDistance = minDist
                commentCandidate = candidate
            End If
        Next

        ' Crear bloques opcionales
        Dim cat As New OptionalBlockDefinition()
        Dim comm As New OptionalBlockDefinition()

        If categoryCandidate IsNot Nothing Then
            cat.Exists = True
            cat.Index = categoryCandidate.Index
            cat.Address = categoryCandidate.Address
            cat.Values = categoryCandidate.Values
        End If

        ' If every candidate is equally far, the same one is both nearest and farthest, and the
        ' comment stays empty instead of repeating the category.
        If commentCandidate IsNot Nothing AndAlso commentCandidate IsNot categoryCandidate Then
            comm.Exists = True
            comm.Index = commentCandidate.Index
            comm.Address = commentCandidate.Address
            comm.Values = commentCandidate.Values
        End If

        Return New Tuple(Of OptionalBlockDefinition, OptionalBlockDefinition)(cat, comm)
    End Function
End Class
