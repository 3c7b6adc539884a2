Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Represents the sanitized, resolved state of a user selection. 
''' Unifies single and multi-area logic for the extraction engine.
''' </summary>
Public Class ResolvedSelection
    Public Property Worksheet As Worksheet
    ''' <summary>
    ''' Starts as an empty list, so areas can be added without a null check.
    ''' </summary>
    Public Property Areas As New List(Of AreaDefinition)
    Public Property IsMultiArea As Boolean
    
    ' For fast lookups of uniform multi-area grid alignment
    Public Property AreaRowCount As Integer
    Public Property AreaColumnCount As Integer
End Class

''' <summary>
''' One rectangular area of the selection, with its sheet position and cell values.
''' </summary>
Public Class AreaDefinition
    Public Property Address As String
    Public Property RowCount As Integer
    Public Property ColumnCount As Integer
    Public Property FirstRow As Integer
    Public Property FirstColumn As Integer
    Public Property Values As Object(,)
End Class
