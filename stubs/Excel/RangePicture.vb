' Stand-in for the picture Excel makes of a range (Range.CopyPicture): a white image of the range's size with
' each cell's displayed text (Range.Text) drawn where the cell lies, so a picture of changed cells differs.
' Without fonts on the machine the texts can't be drawn and the picture stays blank.
Imports System.Drawing

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class Range

        Friend Function RenderPicture() As Bitmap
            Dim a = First
            Dim img As New Bitmap(Math.Max(1, CInt(CDbl(Width) / 0.75)), Math.Max(1, CInt(CDbl(Height) / 0.75)))
            Using g = Graphics.FromImage(img)
                g.Clear(Color.White)
                Try
                    Using f As New System.Drawing.Font(FontFamily.GenericSansSerif, 8.0F)
                        Dim b = If(a.Rows * CLng(a.Cols) > 100000, Clip(a), a)
                        For r = b.R1 To b.R2
                            If m_Sheet.RowIsHidden(r) Then Continue For
                            Dim y = CSng(RowsPoints(a.R1, r - 1) / 0.75)
                            For c = b.C1 To b.C2
                                If m_Sheet.ColumnIsHidden(c) Then Continue For
                                Dim cl = Cell(r, c)
                                If cl.IsEmpty() Then Continue For
                                Dim text As String
                                Try
                                    text = cl.GetFormattedString()
                                Catch ex As Exception
                                    text = "#NAME?"
                                End Try
                                g.DrawString(text, f, Brushes.Black, CSng(ColsPoints(a.C1, c - 1) / 0.75), y)
                            Next
                        Next
                    End Using
                Catch ex As Exception When Not TypeOf ex Is OutOfMemoryException
                    ' no font to draw with: the picture stays blank
                End Try
            End Using
            Return img
        End Function

    End Class

End Namespace
