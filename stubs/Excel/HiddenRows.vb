' Stand-in for the hidden state of Excel's rows and columns (Range.Hidden, and what reads it). ClosedXML keeps it
' row by row and column by column; rows or columns hidden to the end of the sheet (e.g. every row and column of
' a sheet the add-in hides) are kept here as "hidden from row (column) n on, but for those shown since", as
' making a million ClosedXML rows would not do. Such a hidden tail is not written into a saved file.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class _Worksheet
        Private m_RowsHiddenFrom As Integer
        Private m_ColsHiddenFrom As Integer
        Private ReadOnly m_RowsShown As New HashSet(Of Integer)
        Private ReadOnly m_ColsShown As New HashSet(Of Integer)

        Friend Function RowIsHidden(r As Integer) As Boolean
            If m_RowsHiddenFrom > 0 AndAlso r >= m_RowsHiddenFrom Then Return Not m_RowsShown.Contains(r)
            Return m_XL.Row(r).IsHidden
        End Function

        Friend Function ColumnIsHidden(c As Integer) As Boolean
            If m_ColsHiddenFrom > 0 AndAlso c >= m_ColsHiddenFrom Then Return Not m_ColsShown.Contains(c)
            Return m_XL.Column(c).IsHidden
        End Function

        ''' <summary>True when every row from r1 to r2 is hidden.</summary>
        Friend Function RowsAllHidden(r1 As Integer, r2 As Integer) As Boolean
            Return AllHidden(r1, r2, MaxRows, m_RowsHiddenFrom, m_RowsShown, Function(r) m_XL.Row(r).IsHidden)
        End Function

        Friend Function ColumnsAllHidden(c1 As Integer, c2 As Integer) As Boolean
            Return AllHidden(c1, c2, MaxCols, m_ColsHiddenFrom, m_ColsShown, Function(c) m_XL.Column(c).IsHidden)
        End Function

        Friend Sub SetRowsHidden(r1 As Integer, r2 As Integer, hide As Boolean)
            Dim last = m_XL.LastRowUsed(XLCellsUsedOptions.All)
            SetHidden(r1, r2, hide, MaxRows, If(last Is Nothing, 0, last.RowNumber()), m_RowsHiddenFrom, m_RowsShown,
                      Sub(r, h) If h Then m_XL.Row(r).Hide() Else m_XL.Row(r).Unhide(),
                      Function() m_XL.Rows().Select(Function(x) x.RowNumber()).ToList())
        End Sub

        Friend Sub SetColumnsHidden(c1 As Integer, c2 As Integer, hide As Boolean)
            Dim last = m_XL.LastColumnUsed(XLCellsUsedOptions.All)
            SetHidden(c1, c2, hide, MaxCols, If(last Is Nothing, 0, last.ColumnNumber()), m_ColsHiddenFrom, m_ColsShown,
                      Sub(c, h) If h Then m_XL.Column(c).Hide() Else m_XL.Column(c).Unhide(),
                      Function() m_XL.Columns().Select(Function(x) x.ColumnNumber()).ToList())
        End Sub

        Private Shared Function AllHidden(i1 As Integer, i2 As Integer, max As Integer, from As Integer, shown As HashSet(Of Integer), own As Func(Of Integer, Boolean)) As Boolean
            Dim ownTo = If(from > 0, Math.Min(i2, from - 1), i2)
            ' without a hidden tail, the rows past those ClosedXML holds are not hidden
            If from = 0 AndAlso i2 = max AndAlso i2 - i1 > 10000 Then Return False
            For i = i1 To ownTo
                If Not own(i) Then Return False
            Next
            If from > 0 AndAlso i2 >= from Then
                Dim lo = Math.Max(i1, from)
                If shown.Any(Function(x) x >= lo AndAlso x <= i2) Then Return False
            End If
            Return True
        End Function

        ''' <summary>Hides or shows i1..i2: one by one in ClosedXML up to the used part, the rest to the end of the
        ''' sheet as the hidden tail.</summary>
        Private Shared Sub SetHidden(i1 As Integer, i2 As Integer, hide As Boolean, max As Integer, lastUsed As Integer, ByRef from As Integer, shown As HashSet(Of Integer),
                                     setOwn As Action(Of Integer, Boolean), held As Func(Of List(Of Integer)))
            Dim tail = If(i2 = max AndAlso i2 - i1 > 10000, Math.Max(i1, lastUsed + 1), i2 + 1)
            For i = i1 To tail - 1
                If from > 0 AndAlso i >= from Then
                    If hide Then shown.Remove(i) Else shown.Add(i)
                Else
                    setOwn(i, hide)
                End If
            Next
            If tail > i2 Then Return
            Dim t = tail
            If hide Then
                If from = 0 OrElse tail < from Then from = tail
                shown.RemoveWhere(Function(x) x >= t)
            ElseIf from > 0 Then
                ' the tail goes: what it hid before i1 stays hidden row by row, what was shown stays shown
                For i = from To tail - 1
                    setOwn(i, Not shown.Contains(i))
                Next
                For Each i In held().Where(Function(x) x >= t)
                    setOwn(i, False)
                Next
                from = 0
                shown.Clear()
            End If
        End Sub
    End Class

End Namespace
