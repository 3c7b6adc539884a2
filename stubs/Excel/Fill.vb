' Stand-in for Microsoft.Office.Interop.Excel.Range.FillDown / FillRight: the first row (column) of each area is
' copied over the rest of it, values, formulas (relative references moving, as Excel's fill does) and formats.
' An area of more than 100,000 cells is filled as far as the sheet is used.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class Range

        Public Function FillDown() As Object
            For Each a In m_Areas
                Dim b = If(a.Rows * CLng(a.Cols) > 100000, Clip(a), a)
                For c = b.C1 To b.C2
                    Dim src = Cell(b.R1, c)
                    For r = b.R1 + 1 To b.R2
                        FillCell(src, Cell(r, c))
                    Next
                Next
            Next
            Changed()
            Return True
        End Function

        Public Function FillRight() As Object
            For Each a In m_Areas
                Dim b = If(a.Rows * CLng(a.Cols) > 100000, Clip(a), a)
                For r = b.R1 To b.R2
                    Dim src = Cell(r, b.C1)
                    For c = b.C1 + 1 To b.C2
                        FillCell(src, Cell(r, c))
                    Next
                Next
            Next
            Changed()
            Return True
        End Function

        Private Shared Sub FillCell(src As IXLCell, dest As IXLCell)
            If src.HasFormula Then
                dest.FormulaR1C1 = src.FormulaR1C1
            ElseIf src.IsEmpty() Then
                dest.Clear(XLClearOptions.Contents)
            Else
                dest.Value = src.Value
            End If
            dest.Style = src.Style
        End Sub

    End Class

End Namespace
