' Records a rectangular block's row and column bounds, its address and its two-dimensional values.
Imports Microsoft.Office.Interop.Excel

Public Class DataBlockDefinition
    Public Property StartRow As Integer
    Public Property EndRow As Integer
    Public Property StartColumn As Integer
    Public Property EndColumn As Integer
    
    Public Property Address As String
    Public Property Values As Object(,)
End Class
