' Stand-in for the Excel built-in worksheet functions that ClosedXML 0.105 does not have (CHOOSE): they are
' entered into the application's table of worksheet functions (UserFunctions.vb), so a cell that calls them
' gets its value as Excel gives it.
Namespace Microsoft.Office.Interop.Excel

    Partial Public Class _Application

        Private Sub AddMissingFunctions()
            UserFunctions.Add("CHOOSE", AddressOf Choose)
        End Sub

        ''' <summary>CHOOSE(index_num, value1, value2, ...): the value the index (truncated) points at; #VALUE! outside 1..n.</summary>
        Private Shared Function Choose(args As Object()) As Object
            If args.Length < 2 Then Return ErrValue
            Dim first = ScalarOf(args(0))
            If TypeOf first Is Integer AndAlso CInt(first) <= ErrNull + 100 AndAlso CInt(first) >= ErrNull Then Return first
            Dim index As Double
            If TypeOf first Is Boolean Then
                index = If(CBool(first), 1, 0)
            ElseIf Not Double.TryParse(Convert.ToString(first, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, index) Then
                Return ErrValue
            End If
            Dim k = CInt(Math.Floor(index))
            If k < 1 OrElse k >= args.Length Then Return ErrValue
            Dim chosen = ScalarOf(args(k))
            If chosen Is Nothing Then Return 0.0
            Return chosen
        End Function

        Private Shared Function ScalarOf(v As Object) As Object
            If TypeOf v Is System.Reflection.Missing Then Return Nothing
            If TypeOf v Is Range Then
                Dim r = CType(v, Range)
                Return r.CellValue(r.Row, r.Column, True)
            End If
            Return v
        End Function

    End Class

End Namespace
