' Stand-in for Excel's formula auditing: Range.ShowPrecedents / ShowDependents (Remove) and Worksheet.ClearArrows.
' The tracer arrows are the sheet's state, as Excel draws them: from a precedent range to a formula cell, level by
' level of the trace (each call goes one level further, Remove:=True takes the last level away).
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>One tracer arrow: From is a range (a precedent) or a cell, To the cell that uses it.</summary>
    Friend Class TracerArrow
        Public Precedents As Boolean
        Public RootRow As Integer, RootCol As Integer
        Public Level As Integer
        Public From As Range
        Public [To] As Range
    End Class

    Partial Public Class _Worksheet
        Friend ReadOnly m_Arrows As New List(Of TracerArrow)

        ''' <summary>Removes the tracer arrows of the sheet.</summary>
        Public Sub ClearArrows()
            m_Arrows.Clear()
        End Sub
    End Class

    Partial Public Class Range

        ' A reference in a formula: an address (A1, $A$1:B2, A:A, 1:1) or a name, with an optional sheet or book before it.
        Private Shared ReadOnly ReferenceToken As New Regex(
            "(?<![\w.$'!\]])(?:(?:'(?:[^']|'')+'|(?:\[[^\]]+\])?[A-Za-z_][\w.]*)!)?" &
            "(?:\$?[A-Za-z]{1,3}\$?\d+(?::\$?[A-Za-z]{1,3}\$?\d+)?|\$?[A-Za-z]{1,3}:\$?[A-Za-z]{1,3}|\$?\d+:\$?\d+|[A-Za-z_\\][\w.]*)(?![\w(!'])")

        Private Shared ReadOnly TextLiteral As New Regex("""(?:[^""]|"""")*""")

        ''' <summary>The ranges a formula cell refers to directly (its references and names that stand for ranges).</summary>
        Friend Shared Function FormulaReferences(sheet As Worksheet, r As Integer, c As Integer) As List(Of Range)
            Dim res As New List(Of Range)
            Dim cl = sheet.XL.Cell(r, c)
            If Not cl.HasFormula Then Return res
            Dim f = TextLiteral.Replace(cl.FormulaA1, " ")
            For Each m As Match In ReferenceToken.Matches(f)
                Dim found As Range = Nothing
                Try
                    found = Worksheet.TryResolve(sheet.App, sheet, m.Value)
                Catch ex As Exception
                End Try
                If found IsNot Nothing Then res.Add(found)
            Next
            Return res
        End Function

        Private Function Contains(other As Range, r As Integer, c As Integer) As Boolean
            Return other.m_Sheet Is m_Sheet AndAlso other.m_Areas.Any(Function(a) r >= a.R1 AndAlso r <= a.R2 AndAlso c >= a.C1 AndAlso c <= a.C2)
        End Function

        ''' <summary>The formula cells of the workbook that refer directly to this (single) cell.</summary>
        Private Function DependentCells() As List(Of Range)
            Dim res As New List(Of Range)
            For Each ws In m_Sheet.Workbook.m_Sheets
                For Each cl In ws.XL.CellsUsed().Where(Function(x) x.HasFormula).ToList()
                    Dim r = cl.Address.RowNumber, c = cl.Address.ColumnNumber
                    If FormulaReferences(ws, r, c).Any(Function(ref) Contains(ref, Row, Column)) Then
                        res.Add(New Range(ws, New XlArea(r, c, r, c)))
                    End If
                Next
            Next
            Return res
        End Function

        Private Iterator Function FormulaCellsIn(r As Range) As IEnumerable(Of Range)
            For Each p In r.CellPositions()
                If r.Cell(p.Item1, p.Item2).HasFormula Then Yield New Range(r.m_Sheet, New XlArea(p.Item1, p.Item2, p.Item1, p.Item2))
            Next
        End Function

        Private Shared Function SameCells(a As Range, b As Range) As Boolean
            Return a.m_Sheet Is b.m_Sheet AndAlso a.Address() = b.Address()
        End Function

        ''' <summary>Draws the next level of arrows of the trace from this cell, or takes the last level away.</summary>
        Private Sub Trace(precedents As Boolean, remove As Boolean)
            Dim rr = Row, rc = Column
            Dim mine = m_Sheet.m_Arrows.Where(Function(a) a.Precedents = precedents AndAlso a.RootRow = rr AndAlso a.RootCol = rc).ToList()
            Dim level = If(mine.Count = 0, 0, mine.Max(Function(a) a.Level))
            If remove Then
                m_Sheet.m_Arrows.RemoveAll(Function(a) mine.Contains(a) AndAlso a.Level = level)
                Return
            End If
            Dim frontier As New List(Of Range)
            If level = 0 Then
                frontier.Add(New Range(m_Sheet, New XlArea(rr, rc, rr, rc)))
            ElseIf precedents Then
                For Each a In mine.Where(Function(x) x.Level = level)
                    frontier.AddRange(FormulaCellsIn(a.From))
                Next
            Else
                frontier.AddRange(mine.Where(Function(x) x.Level = level).Select(Function(x) x.To))
            End If
            Dim drawn = mine.ToList()
            For Each at In frontier
                Dim others = If(precedents, FormulaReferences(at.m_Sheet, at.Row, at.Column), at.DependentCells())
                For Each other In others
                    Dim fromR = If(precedents, other, at), toR = If(precedents, at, other)
                    If drawn.Any(Function(a) SameCells(a.From, fromR) AndAlso SameCells(a.To, toR)) Then Continue For
                    Dim arrow As New TracerArrow With {.Precedents = precedents, .RootRow = rr, .RootCol = rc, .Level = level + 1, .From = fromR, .To = toR}
                    drawn.Add(arrow)
                    m_Sheet.m_Arrows.Add(arrow)
                Next
            Next
        End Sub

        ''' <summary>Arrows from the cells this formula uses (one level further with each call).</summary>
        Public Function ShowPrecedents(Optional Remove As Object = Nothing) As Object
            Trace(True, Not IsOmitted(Remove) AndAlso CBool(Remove))
            Return True
        End Function

        ''' <summary>Arrows to the formulas that use this cell (one level further with each call).</summary>
        Public Function ShowDependents(Optional Remove As Object = Nothing) As Object
            Trace(False, Not IsOmitted(Remove) AndAlso CBool(Remove))
            Return True
        End Function

    End Class

End Namespace
