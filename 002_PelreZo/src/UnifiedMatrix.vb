''' <summary>
''' Represents a unified, normalized 2D grid for the extraction engine.
''' Translates local area addresses into a single virtual coordinate space.
''' </summary>
Public Class UnifiedMatrix
    Public Property RowCount As Integer
    Public Property ColumnCount As Integer
    Public Property Values As Object(,)
    
    ' Maps the matrix indices back to original Excel addresses.
    Public Property SourceAddresses As String(,)

    ''' <summary>
    ''' Returns a 1D slice of the matrix values representing a row.
    ''' </summary>
    Public Function GetRow(rowIndex As Integer) As Object()
        ' The upper bound is ColumnCount - 1, so the array holds exactly ColumnCount items, or
        ' none when ColumnCount is 0.
        Dim rowData(Me.ColumnCount - 1) As Object
        For c As Integer = 0 To Me.ColumnCount - 1
            ' Values is read from index 0 in both dimensions, so it must be 0-based, not 1-based
            ' like Excel range arrays, and hold at least RowCount by ColumnCount cells.
            rowData(c) = Me.Values(rowIndex, c)
        Next
        Return rowData
    End Function

    ''' <summary>
    ''' Returns a 1D slice of the matrix values representing a column.
    ''' </summary>
    Public Function GetColumn(colIndex As Integer) As Object()
        ' Holds exactly RowCount items, or none when RowCount is 0.
        Dim colData(Me.RowCount - 1) As Object
        For r As Integer = 0 To Me.RowCount - 1
            colData(r) = Me.Values(r, colIndex)
        Next
        Return colData
    End Function

    ''' <summary>
    ''' Returns a 1D array representing the source Excel addresses for a specific row.
    ''' </summary>
    Public Function GetAddressRow(rowIndex As Integer) As String()
        Dim addrRow(Me.ColumnCount - 1) As String
        For c As Integer = 0 To Me.ColumnCount - 1
            ' SourceAddresses must have the same shape as Values, or lookups throw or return the
            ' wrong cell.
            addrRow(c) = Me.SourceAddresses(rowIndex, c)
        Next
        Return addrRow
    End Function

    ''' <summary>
    ''' Returns a 1D array representing the source Excel addresses for a specific column.
    ''' </summary>
    Public Function GetAddressColumn(colIndex As Integer) As String()
        Dim addrCol(Me.RowCount - 1) As String
        For r As Integer = 0 To Me.RowCount - 1
            addrCol(r) = Me.SourceAddresses(r, colIndex)
        Next
        Return addrCol
    End Function

    ''' <summary>
    ''' Reconstructs a contiguous localized block address based on virtual matrix indices.
    ''' This handles non-contiguous multi-area stitching simply by slicing the flattened grid.
    ''' Expects 0-based inclusive indices.
    ''' </summary>
    Public Function GetBlockAddress(startCol As Integer, endCol As Integer, startRow As Integer, endRow As Integer) As String
        ' Arguments are columns first, then rows. Only the two corner cells are read: if (0,0)
        ' maps to "$B$2" and (2,1) to "$C$4", the result is "$B$2:$C$4".
        Dim topLeft As String = Me.SourceAddresses(startRow, startCol)
        Dim bottomRight As String = Me.SourceAddresses(endRow, endCol)
        Return topLeft + ":" + bottomRight
    End Function
End Class
