''' <summary>
''' Finds the rectangular block of numeric cells in a matrix. Horizontal orientation chooses the
''' data columns first and then trims rows. Vertical orientation chooses the data rows first and
''' then trims columns. Result indices are zero-based positions in the matrix.
''' </summary>
Public Class NumericBlockDetector

    ''' <summary>
    ''' Exhaustive search over every column (or row) range, about R·C³ cell checks for an R×C
    ''' matrix. Expects at least one row and one column, because SourceAddresses(0, 0) is read even
    ''' when no number exists.
    ''' </summary>
    Public Function DetectNumericBlockOLD(matrix As UnifiedMatrix, orientation As DataOrientation) As DataBlockDefinition
        Dim result As New DataBlockDefinition()

        ' Mapear qué celdas son numéricas
        Dim numericMap(matrix.RowCount - 1, matrix.ColumnCount - 1) As Boolean
        For r As Integer = 0 To matrix.RowCount - 1
            For c As Integer = 0 To matrix.ColumnCount - 1
                numericMap(r, c) = ChartExtractionCoordinator.IsNumericValue(matrix.Values(r, c))
            Next
        Next

        If orientation = DataOrientation.Horizontal Then
            ' Detección horizontal: series en filas
            ' Encontrar el bloque rectangular con más numéricos
            Dim bestStartCol As Integer = 0
            Dim bestEndCol As Integer = 0
            ' Widening a range never lowers its count, and only a strictly higher count replaces
            ' the best. So the winner runs from column 0 to the last column holding any number.
            ' With no numbers at all it stays at column 0.
            Dim bestNumericCount As Integer = 0

            ' Probar desde cada columna como posible inicio
            For startCol As Integer = 0 To matrix.ColumnCount - 1
                For endCol As Integer = startCol To matrix.ColumnCount - 1
                    ' Contar numéricos en este rango de columnas para todas las filas
                    Dim count As Integer = 0
                    For r As Integer = 0 To matrix.RowCount - 1
                        For c As Integer = startCol To endCol
                            If numericMap(r, c) Then count += 1
                        Next
                    Next

                    If count > bestNumericCount Then
                        bestNumericCount = count
                        bestStartCol = startCol
                        bestEndCol = endCol
                    End If
                Next
            Next

            ' Ajustar filas según contenido real en el rango de columnas encontrado
            Dim firstDataRow As Integer = 0
            ' If no row has a number in the chosen columns, both defaults survive and every row is
            ' kept. The backward scan stops at firstDataRow, so lastDataRow >= firstDataRow.
            Dim lastDataRow As Integer = matrix.RowCount - 1

            ' Buscar primera fila con datos
            For r As Integer = 0 To matrix.RowCount - 1
                Dim hasData As Boolean = False
                For c As Integer = bestStartCol To bestEndCol
                    If numericMap(r, c) Then
                        hasData = True
                        Exit For
                    End If
                Next
                If hasData Then
                    firstDataRow = r
                    Exit For
                End If
            Next

            ' Buscar última fila con datos
            For r As Integer = matrix.RowCount - 1 To firstDataRow Step -1
                Dim hasData As Boolean = False
                For c As Integer = bestStartCol To bestEndCol
                    If numericMap(r, c) Then
                        hasData = True
                        Exit For
                    End If
                Next
                If hasData Then
                    lastDataRow = r
                    Exit For
                End If
            Next

            result.StartRow = firstDataRow
            result.EndRow = lastDataRow
            result.StartColumn = bestStartCol
            result.EndColumn = bestEndCol

        Else
            ' Detección vertical: series en columnas
            Dim bestStartRow As Integer = 0
            Dim bestEndRow As Integer = 0
            ' Same reasoning with rows and columns swapped: the winner runs from row 0 to the last
            ' row holding any number.
            Dim bestNumericCount As Integer = 0

            ' Probar desde cada fila como posible inicio
            For startRow As Integer = 0 To matrix.RowCount - 1
                For endRow As Integer = startRow To matrix.RowCount - 1
                    ' Contar numéricos en este rango de filas para todas las columnas
                    Dim count As Integer = 0
                    For r As Integer = startRow To endRow
                        For c As Integer = 0 To matrix.ColumnCount - 1
                            If numericMap(r, c) Then count += 1
                        Next
                    Next

                    If count > bestNumericCount Then
                        bestNumericCount = count
                        bestStartRow = startRow
                        bestEndRow = endRow
                    End If
                Next
            Next

            ' Ajustar columnas según contenido real en el rango de filas encontrado
            Dim firstDataCol As Integer = 0
            Dim lastDataCol As Integer = matrix.ColumnCount - 1

            ' Buscar primera columna con datos
            For c As Integer = 0 To matrix.ColumnCount - 1
                Dim hasData As Boolean = False
                For r As Integer = bestStartRow To bestEndRow
                    If numericMap(r, c) Then
                        hasData = True
                        Exit For
                    End If
                Next
                If hasData Then
                    firstDataCol = c
                    Exit For
                End If
            Next

            ' Buscar última columna con datos
            For c As Integer = matrix.ColumnCount - 1 To firstDataCol Step -1
                Dim hasData As Boolean = False
                For r As Integer = bestStartRow To bestEndRow
                    If numericMap(r, c) Then
                        hasData = True
                        Exit For
                    End If
                Next
                If hasData Then
                    lastDataCol = c
                    Exit For
                End If
            Next

            result.StartRow = bestStartRow
            result.EndRow = bestEndRow
            result.StartColumn = firstDataCol
            result.EndColumn = lastDataCol
        End If

        ' Crear dirección y extraer valores
        result.Address = matrix.SourceAddresses(result.StartRow, result.StartColumn) & ":" & matrix.SourceAddresses(result.EndRow, result.EndColumn)

        ' Both sizes are at least 1 because each end index is never below its start. values is
        ' re-indexed from zero, so values(0, 0) is matrix cell (StartRow, StartColumn).
        Dim blockRows As Integer = result.EndRow - result.StartRow + 1
        Dim blockCols As Integer = result.EndColumn - result.StartColumn + 1
        Dim values(blockRows - 1, blockCols - 1) As Object

        For r As Integer = 0 To blockRows - 1
            For c As Integer = 0 To blockCols - 1
                values(r, c) = matrix.Values(result.StartRow + r, result.StartColumn + c)
            Next
        Next

        result.Values = values

        Return result
    End Function

    ''' <summary>
    ''' A line of cells counts as data when at least 60% of its non-blank cells are numeric, so a
    ''' header or label mixed into a data column does not exclude it. For example, one title cell
    ''' plus four numbers gives 0.8.
    ''' </summary>
    Public Function DetectNumericBlock(matrix As UnifiedMatrix, orientation As DataOrientation) As DataBlockDefinition
        Dim result As New DataBlockDefinition()

        ' Mapear qué celdas son numéricas
        Dim numericMap(matrix.RowCount - 1, matrix.ColumnCount - 1) As Boolean
        For r As Integer = 0 To matrix.RowCount - 1
            For c As Integer = 0 To matrix.ColumnCount - 1
                numericMap(r, c) = ChartExtractionCoordinator.IsNumericValue(matrix.Values(r, c))
            Next
        Next

        If orientation = DataOrientation.Horizontal Then
            ' DETECCIÓN HORIZONTAL: Series en filas
            ' 1. Columnas en las que al menos el 60% de las celdas con datos son numéricas
            ' 2. Grupo contiguo de esas columnas con más numéricos
            ' 3. Dentro de ese grupo, primera y última fila con al menos el 60% de numéricos

            ' Paso 1: Identificar columnas con ≥60% de numéricos
            Dim columnsList As New List(Of Int32)
            ' Only non-blank cells enter the ratio, so empty cells neither help nor hurt. "/" is
            ' floating division here: 3 numbers among 5 non-blank cells gives exactly 0.6 and
            ' qualifies, while 2 among 4 gives 0.5 and does not. A column with no non-blank cell
            ' never qualifies.
            For c As Integer = 0 To matrix.ColumnCount - 1
                Dim totalCellsWithData As Integer = 0 ' Celdas que contienen cadenas (no vacías)
                Dim numericsFound As Integer = 0      ' Celdas que son numéricas

                For r As Integer = 0 To matrix.RowCount - 1
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        totalCellsWithData += 1
                        If numericMap(r, c) Then
                            numericsFound += 1
                        End If
                    End If
                Next

                ' Si tiene al menos una celda con cadenas, evaluar si ≥60% son numéricas
                If totalCellsWithData > 0 AndAlso (numericsFound / totalCellsWithData >= 0.6) Then
                    columnsList.Add(c)
                End If
            Next

            ' Si no hay columnas que califiquen, usar el método anterior
            If columnsList.Count = 0 Then
                ' Volver al método anterior si no hay columnas que califiquen
                For c As Integer = 0 To matrix.ColumnCount - 1
                    ' Fallback: a column is kept as soon as it holds one number, whatever else it
                    ' contains.
                    For r As Integer = 0 To matrix.RowCount - 1
                        If numericMap(r, c) Then
                            columnsList.Add(c)
                            Exit For ' Solo necesitamos saber que hay al menos un numérico
                        End If
                    Next
                Next
            End If

            ' Paso 2: Encontrar el grupo contiguo de columnas con más numéricos
            Dim bestStartCol As Integer = 0
            Dim bestEndCol As Integer = 0
            ' Starting at -1 lets the first group be taken even if it scores zero. If columnsList
            ' is still empty, the block stays at column 0.
            Dim bestGroupScore As Integer = -1

            If columnsList.Count > 0 Then
                ' Encontrar grupos contiguos de columnas con numéricos
                Dim currentGroupStart As Integer = columnsList(0)
                Dim currentGroupEnd As Integer = columnsList(0)

                ' i runs one past the end as a sentinel that closes the last group. OrElse keeps
                ' columnsList(i) from being read when i = Count.
                For i As Integer = 1 To columnsList.Count
                    If i = columnsList.Count OrElse columnsList(i) <> currentGroupEnd + 1 Then
                        ' Fin de un grupo contiguo
                        ' Calcular puntuación total para este grupo (suma de numéricos en todas sus columnas)
                        Dim groupScore As Integer = 0
                        ' The score is every number in the group's columns across all rows, not
                        ' only qualifying cells. Strict > below keeps the leftmost group on ties:
                        ' groups 0-1 and 3-5, both scoring 8, give columns 0-1.
                        For r As Integer = 0 To matrix.RowCount - 1
                            For c As Integer = currentGroupStart To currentGroupEnd
                                If numericMap(r, c) Then groupScore += 1
                            Next
                        Next

                        ' Actualizar mejor grupo si corresponde
                        If groupScore > bestGroupScore Then
                            bestGroupScore = groupScore
                            bestStartCol = currentGroupStart
                            bestEndCol = currentGroupEnd
                        End If

                        ' Iniciar nuevo grupo si no es el final de la lista
                        If i < columnsList.Count Then
                            currentGroupStart = columnsList(i)
                            currentGroupEnd = columnsList(i)
                        End If
                    Else
                        ' Continuación del grupo actual
                        currentGroupEnd = columnsList(i)
                    End If
                Next
            End If

            ' Paso 3: Buscar filas de inicio y fin (criterio del 60%)
            Dim firstDataRow As Integer = 0
            ' Rows between the first and last qualifying rows are kept even if they fail the 60%
            ' test themselves. If no row qualifies, the block keeps all rows. The backward scan
            ' stops at firstDataRow, so the block always has at least one row.
            Dim lastDataRow As Integer = matrix.RowCount - 1

            ' Buscar primera fila que cumple el 60%
            For r As Integer = 0 To matrix.RowCount - 1
                ' Contar celdas con datos y celdas numéricas en esta fila
                Dim rowTotalCellsWithData As Integer = 0
                Dim rowNumericsFound As Integer = 0

                For c As Integer = bestStartCol To bestEndCol
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        rowTotalCellsWithData += 1
                        If numericMap(r, c) Then
                            rowNumericsFound += 1
                        End If
                    End If
                Next

                ' Si hay al menos una celda con datos y ≥60% son numéricas, encontramos la primera fila
                If rowTotalCellsWithData > 0 AndAlso (rowNumericsFound / rowTotalCellsWithData >= 0.6) Then
                    firstDataRow = r
                    Exit For
                End If
            Next

            ' Buscar última fila que cumple el 60%
            For r As Integer = matrix.RowCount - 1 To firstDataRow Step -1
                ' Contar celdas con datos y celdas numéricas en esta fila
                Dim rowTotalCellsWithData As Integer = 0
                Dim rowNumericsFound As Integer = 0

                For c As Integer = bestStartCol To bestEndCol
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        rowTotalCellsWithData += 1
                        If numericMap(r, c) Then
                            rowNumericsFound += 1
                        End If
                    End If
                Next

                ' Si hay al menos una celda con datos y ≥60% son numéricas, encontramos la última fila
                If rowTotalCellsWithData > 0 AndAlso (rowNumericsFound / rowTotalCellsWithData >= 0.6) Then
                    lastDataRow = r
                    Exit For
                End If
            Next

            ' Establecer los límites finales
            result.StartRow = firstDataRow
            result.EndRow = lastDataRow
            result.StartColumn = bestStartCol
            result.EndColumn = bestEndCol

        Else
            ' DETECCIÓN VERTICAL: Series en columnas
            ' 1. Filas en las que al menos el 60% de las celdas con datos son numéricas
            ' 2. Grupo contiguo de esas filas con más numéricos
            ' 3. Dentro de ese grupo, primera y última columna con al menos el 60% de numéricos

            ' Paso 1: Identificar filas con ≥60% de numéricos
            Dim rowsList As New List(Of Int32)
            ' Mirror of the horizontal branch. Rows are rated by the 60% ratio across all columns,
            ' then columns are trimmed within the chosen rows. A row with no non-blank cell never
            ' qualifies.
            For r As Integer = 0 To matrix.RowCount - 1
                Dim totalCellsWithData As Integer = 0 ' Celdas que contienen cadenas (no vacías)
                Dim numericsFound As Integer = 0      ' Celdas que son numéricas

                For c As Integer = 0 To matrix.ColumnCount - 1
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        totalCellsWithData += 1
                        If numericMap(r, c) Then
                            numericsFound += 1
                        End If
                    End If
                Next

                ' Si tiene al menos una celda con cadenas, evaluar si ≥60% son numéricas
                If totalCellsWithData > 0 AndAlso (numericsFound / totalCellsWithData >= 0.6) Then
                    rowsList.Add(r)
                End If
            Next

            ' Si no hay filas que califiquen, usar el método anterior
            If rowsList.Count = 0 Then
                ' Volver al método anterior si no hay filas que califiquen
                For r As Integer = 0 To matrix.RowCount - 1
                    For c As Integer = 0 To matrix.ColumnCount - 1
                        If numericMap(r, c) Then
                            rowsList.Add(r)
                            Exit For ' Solo necesitamos saber que hay al menos una numérica
                        End If
                    Next
                Next
            End If

            ' Paso 2: Encontrar el grupo contiguo de filas con más numéricos
            Dim bestStartRow As Integer = 0
            Dim bestEndRow As Integer = 0
            ' Starting at -1 lets the first group be taken even if it scores zero. If rowsList is
            ' empty, the block stays at row 0.
            Dim bestGroupScore As Integer = -1

            If rowsList.Count > 0 Then
                ' Encontrar grupos contiguos de filas con números
                Dim currentGroupStart As Integer = rowsList(0)
                Dim currentGroupEnd As Integer = rowsList(0)

                ' Same sentinel pass as for columns. Ties keep the topmost group.
                For i As Integer = 1 To rowsList.Count
                    If i = rowsList.Count OrElse rowsList(i) <> currentGroupEnd + 1 Then
                        ' Fin de un grupo contiguo
                        ' Calcular puntuación total para este grupo (suma de numéricos en todas sus filas)
                        Dim groupScore As Integer = 0
                        For r As Integer = currentGroupStart To currentGroupEnd
                            For c As Integer = 0 To matrix.ColumnCount - 1
                                If numericMap(r, c) Then groupScore += 1
                            Next
                        Next

                        ' Actualizar mejor grupo si corresponde
                        If groupScore > bestGroupScore Then
                            bestGroupScore = groupScore
                            bestStartRow = currentGroupStart
                            bestEndRow = currentGroupEnd
                        End If

                        ' Iniciar nuevo grupo si no es el final de la lista
                        If i < rowsList.Count Then
                            currentGroupStart = rowsList(i)
                            currentGroupEnd = rowsList(i)
                        End If
                    Else
                        ' Continuación del grupo actual
                        currentGroupEnd = rowsList(i)
                    End If
                Next
            End If

            ' Paso 3: Buscar columnas de inicio y fin (criterio del 60%)
            Dim firstDataCol As Integer = 0
            ' If no column qualifies within the chosen rows, the block spans all columns. Columns
            ' between the first and last qualifying ones are kept regardless of their own ratio.
            Dim lastDataCol As Integer = matrix.ColumnCount - 1

            ' Buscar primera columna que cumple el 60%
            For c As Integer = 0 To matrix.ColumnCount - 1
                ' Contar celdas con datos y celdas numéricas en esta columna
                Dim colTotalCellsWithData As Integer = 0
                Dim colNumericsFound As Integer = 0

                For r As Integer = bestStartRow To bestEndRow
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        colTotalCellsWithData += 1
                        If numericMap(r, c) Then
                            colNumericsFound += 1
                        End If
                    End If
                Next

                ' Si hay al menos una celda con datos y ≥60% son numéricas, encontramos la primera columna
                If colTotalCellsWithData > 0 AndAlso (colNumericsFound / colTotalCellsWithData >= 0.6) Then
                    firstDataCol = c
                    Exit For
                End If
            Next

            ' Buscar última columna que cumple el 60%
            For c As Integer = matrix.ColumnCount - 1 To firstDataCol Step -1
                ' Contar celdas con datos y celdas numéricas en esta columna
                Dim colTotalCellsWithData As Integer = 0
                Dim colNumericsFound As Integer = 0

                For r As Integer = bestStartRow To bestEndRow
                    If Not String.IsNullOrWhiteSpace(ChartExtractionCoordinator.SafeString(matrix.Values(r, c))) Then
                        colTotalCellsWithData += 1
                        If numericMap(r, c) Then
                            colNumericsFound += 1
                        End If
                    End If
                Next

                ' Si hay al menos una celda con datos y ≥60% son numéricas, encontramos la última columna
                If colTotalCellsWithData > 0 AndAlso (colNumericsFound / colTotalCellsWithData >= 0.6) Then
                    lastDataCol = c
                    Exit For
                End If
            Next

            ' Establecer los límites finales
            result.StartRow = bestStartRow
            result.EndRow = bestEndRow
            result.StartColumn = firstDataCol
            result.EndColumn = lastDataCol
        End If

        ' Crear dirección y extraer valores
        result.Address = matrix.SourceAddresses(result.StartRow, result.StartColumn) & ":" & matrix.SourceAddresses(result.EndRow, result.EndColumn)

        Dim blockRows As Integer = result.EndRow - result.StartRow + 1
        Dim blockCols As Integer = result.EndColumn - result.StartColumn + 1
        Dim values(blockRows - 1, blockCols - 1) As Object

        For r As Integer = 0 To blockRows - 1
            For c As Integer = 0 To blockCols - 1
                values(r, c) = matrix.Values(result.StartRow + r, result.StartColumn + c)
            Next
        Next

        result.Values = values

        Return result
    End Function
End Class
