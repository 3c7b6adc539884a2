' Stand-in for Microsoft.Office.Interop.Excel.PageSetup (Worksheet.PageSetup.PrintArea, kept as the ClosedXML
' sheet's print areas, so saved as Excel's Print_Area name) and Worksheet.DisplayPageBreaks.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Class PageSetup
        Private ReadOnly m_Sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            m_Sheet = sheet
        End Sub

        ''' <summary>The print area as an absolute address ("$A$1:$B$2", areas joined by commas), "" when none;
        ''' set an address or a name of the sheet, or "" (or False) to remove it.</summary>
        Public Property PrintArea As String
            Get
                Dim parts As New List(Of String)
                For Each r In m_Sheet.XL.PageSetup.PrintAreas
                    Dim a = r.RangeAddress
                    parts.Add(AreaAddress(New XlArea(a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber), True, True))
                Next
                Return String.Join(",", parts)
            End Get
            Set(value As String)
                Dim text = If(value, "").Trim()
                If text = "" OrElse text.Equals("False", StringComparison.OrdinalIgnoreCase) Then
                    m_Sheet.XL.PageSetup.PrintAreas.Clear()
                Else
                    Dim r = Worksheet.TryResolve(m_Sheet.App, m_Sheet, text.TrimStart("="c))
                    If r Is Nothing OrElse r.m_Sheet IsNot m_Sheet Then Throw New COMException("Unable to set the PrintArea property of the PageSetup class ('" & text & "').")
                    m_Sheet.XL.PageSetup.PrintAreas.Clear()
                    For Each a In r.m_Areas
                        m_Sheet.XL.PageSetup.PrintAreas.Add(a.R1, a.C1, a.R2, a.C2)
                    Next
                End If
                m_Sheet.Workbook.Saved = False
            End Set
        End Property
    End Class

    Partial Public Class _Worksheet
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup(CType(Me, Worksheet))
            End Get
        End Property

        ''' <summary>Whether the automatic page breaks are shown on the sheet.</summary>
        Public Property DisplayPageBreaks As Boolean
    End Class

End Namespace
