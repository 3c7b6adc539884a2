Public Class FrontBackResolver
    ''' <summary>
    ''' Returns False (back) only when the title cell matches an AliasesBackSeries entry. An
    ''' out-of-range title axis gives True. Aliases are reread from the settings on every call.
    ''' </summary>
    Public Function ResolveIsFront(headerIndex As Integer, matrix As UnifiedMatrix, orientation As DataOrientation, titleAxisIndex As Integer, headerAxisIndex As Integer) As Boolean
        ' Usar AliasesBackSeries de la configuración
        Dim backSeriesAliases As New List(Of String)
        For Each s As String In My.Settings.AliasesBackSeries
            backSeriesAliases.Add(s.Trim().ToUpperInvariant())
        Next

        If orientation = DataOrientation.Horizontal Then
            ' Títulos en la fila titleAxisIndex. Si el título de la columna actual está en la lista, es Back
            If titleAxisIndex >= 0 AndAlso titleAxisIndex < matrix.RowCount Then
                ' Here titleAxisIndex is a row and headerIndex a column. The vertical branch swaps
                ' them.
                Dim titleText As String = ChartExtractionCoordinator.SafeString(matrix.Values(titleAxisIndex, headerIndex))

                If backSeriesAliases.Contains(titleText.ToUpperInvariant()) Then Return False
            End If
        Else
            If titleAxisIndex >= 0 AndAlso titleAxisIndex < matrix.ColumnCount Then
                Dim titleText As String = ChartExtractionCoordinator.SafeString(matrix.Values(headerIndex, titleAxisIndex))

                If backSeriesAliases.Contains(titleText.ToUpperInvariant()) Then Return False
            End If
        End If

        ' Valor por defecto
        Return True
    End Function
End Class
