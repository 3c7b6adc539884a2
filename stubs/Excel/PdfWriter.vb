' Stand-in for Excel's PDF export (ExportAsFixedFormat): a plain PDF file listing the cells' displayed text
' (or a chart's series), one line each; there is no page layout here.
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Writes each range's sheet name and tab-joined cell texts, up to the last used cell, as lines
    ''' of a one-page PDF.
    ''' </summary>
    Friend Module PdfWriter
        Public Sub WriteRanges(path As String, ranges As IEnumerable(Of Range))
            Dim lines As New List(Of String)
            For Each r In ranges
                lines.Add(r.m_Sheet.Name)
                Dim a = r.First
                Dim last = r.m_Sheet.XL.LastCellUsed()
                If last Is Nothing Then Continue For
                For row = a.R1 To Math.Min(a.R2, last.Address.RowNumber)
                    Dim cells As New List(Of String)
                    For col = a.C1 To Math.Min(a.C2, last.Address.ColumnNumber)
                        Dim t As String
                        Try
                            t = r.m_Sheet.XL.Cell(row, col).GetFormattedString()
                        Catch ex As Exception
                            t = "#NAME?"
                        End Try
                        cells.Add(t)
                    Next
                    lines.Add(String.Join(vbTab, cells))
                Next
            Next
            WriteLines(path, lines)
        End Sub

        Public Sub WriteLines(path As String, lines As IEnumerable(Of String))
            If String.IsNullOrEmpty(path) Then Throw New System.Runtime.InteropServices.COMException("Document not saved: no file name.")
            ' All lines go on one A4 page, so text past its foot is lost; Excel spreads it over
            ' pages.
            Dim content As New StringBuilder("BT /F1 9 Tf 36 806 Td 11 TL" & vbLf)
            For Each l In lines
                ' Non-ASCII characters become "?" here, whereas Excel's export keeps them.
                Dim esc = New String(l.Select(Function(ch) If(AscW(ch) < 128, ch, "?"c)).ToArray()).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbTab, "    ")
                content.Append("(" & esc & ") Tj T*" & vbLf)
            Next
            content.Append("ET")
            Dim objs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 5 0 R >> >> /Contents 4 0 R >>",
                "<< /Length " & Encoding.ASCII.GetByteCount(content.ToString()) & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
            Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objs.Count - 1
                offsets.Add(Encoding.ASCII.GetByteCount(sb.ToString()))
                sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = Encoding.ASCII.GetByteCount(sb.ToString())
            sb.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            IO.File.WriteAllText(path, sb.ToString(), Encoding.ASCII)
        End Sub
    End Module

End Namespace
