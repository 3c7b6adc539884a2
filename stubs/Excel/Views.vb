' Stand-in for the view settings of Microsoft.Office.Interop.Excel: Window.Zoom, DisplayGridlines, DisplayHeadings,
' FreezePanes, Split, the scroll bars and sheet tabs of a window, the sheets selected in it (SelectedSheets), and
' Application.DisplayFormulaBar / DisplayFullScreen, and which workbook becomes active when the active one's window
' is hidden. What Excel keeps per sheet (zoom, gridlines, headings, frozen panes, selected tabs) lives in the
' ClosedXML sheet, so it is saved with the file; the rest is held here.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class _Application
        Public Property DisplayFormulaBar As Boolean = True
        Public Property DisplayFullScreen As Boolean

        ' the open workbooks, the one activated last at the end
        Private ReadOnly m_ActivationOrder As New List(Of Workbook)

        Friend Sub NoteActivated(wb As Workbook)
            m_ActivationOrder.Remove(wb)
            m_ActivationOrder.Add(wb)
        End Sub

        ''' <summary>The open workbook with a visible window that was active last (or opened last), Nothing when none.</summary>
        Friend Function LastVisibleWorkbook() As Workbook
            Dim open = Workbooks.ToList()
            m_ActivationOrder.RemoveAll(Function(w) Not open.Contains(w))
            Dim order = open.Where(Function(w) Not m_ActivationOrder.Contains(w)).Concat(m_ActivationOrder).ToList()
            Return order.LastOrDefault(Function(w) w.Windows(1).Visible)
        End Function
    End Class

    Partial Public Class _Worksheet
        ''' <summary>A split of the window that is not frozen: rows above and columns left of it (0, 0 when none).</summary>
        Friend m_SplitRows As Integer
        Friend m_SplitCols As Integer
    End Class

    Partial Public Class Window

        Private ReadOnly Property Sheet As Worksheet
            Get
                Dim ws = TryCast(m_Workbook.ActiveSheet, Worksheet)
                If ws Is Nothing Then Throw New COMException("The active sheet has no window view.")
                Return ws
            End Get
        End Property

        ''' <summary>Percent, 10 to 400, of the active sheet.</summary>
        Public Property Zoom As Object
            Get
                Return CDbl(Sheet.XL.SheetView.ZoomScale)
            End Get
            Set(value As Object)
                Dim z = CDbl(value)
                If z < 10 OrElse z > 400 Then Throw New COMException("Unable to set the Zoom property of the Window class (10 to 400).")
                Sheet.XL.SheetView.ZoomScale = CInt(Math.Round(z))
            End Set
        End Property

        Public Property DisplayGridlines As Boolean
            Get
                Return Sheet.XL.ShowGridLines
            End Get
            Set(value As Boolean)
                Sheet.XL.ShowGridLines = value
            End Set
        End Property

        Public Property DisplayHeadings As Boolean
            Get
                Return Sheet.XL.ShowRowColHeaders
            End Get
            Set(value As Boolean)
                Sheet.XL.ShowRowColHeaders = value
            End Set
        End Property

        Public Property DisplayHorizontalScrollBar As Boolean = True
        Public Property DisplayVerticalScrollBar As Boolean = True
        Public Property DisplayWorkbookTabs As Boolean = True

        ''' <summary>Where panes part when the sheet is split or frozen: the rows above and columns left of the
        ''' active cell, or, with A1 active, the middle of the visible cells.</summary>
        Private Shared Sub PaneAt(ws As Worksheet, ByRef rows As Integer, ByRef cols As Integer)
            Dim cell = ws.SelectedRange.First
            rows = cell.R1 - 1 : cols = cell.C1 - 1
            If rows = 0 AndAlso cols = 0 Then rows = 20 : cols = 10
        End Sub

        ''' <summary>True freezes the panes at the split, or at the active cell when the window isn't split;
        ''' False unfreezes them (a split made before stays).</summary>
        Public Property FreezePanes As Boolean
            Get
                Dim sv = Sheet.XL.SheetView
                Return sv.SplitRow > 0 OrElse sv.SplitColumn > 0
            End Get
            Set(value As Boolean)
                Dim ws = Sheet
                Dim sv = ws.XL.SheetView
                If value Then
                    If sv.SplitRow > 0 OrElse sv.SplitColumn > 0 Then Return
                    Dim rows = ws.m_SplitRows, cols = ws.m_SplitCols
                    If rows = 0 AndAlso cols = 0 Then PaneAt(ws, rows, cols)
                    sv.SplitRow = rows : sv.SplitColumn = cols
                Else
                    sv.SplitRow = 0 : sv.SplitColumn = 0
                End If
            End Set
        End Property

        ''' <summary>True when the window is split (frozen panes are a split too); True splits at the active cell,
        ''' False removes the split and any frozen panes.</summary>
        Public Property Split As Boolean
            Get
                Dim ws = Sheet
                Return ws.m_SplitRows > 0 OrElse ws.m_SplitCols > 0 OrElse FreezePanes
            End Get
            Set(value As Boolean)
                Dim ws = Sheet
                If value Then
                    If Split Then Return
                    PaneAt(ws, ws.m_SplitRows, ws.m_SplitCols)
                Else
                    ws.m_SplitRows = 0 : ws.m_SplitCols = 0
                    ws.XL.SheetView.SplitRow = 0 : ws.XL.SheetView.SplitColumn = 0
                End If
            End Set
        End Property

        ''' <summary>The visible sheets whose tabs are selected, in tab order; the active sheet always among them.</summary>
        Friend Function SelectedSheetList() As List(Of Worksheet)
            Dim active = TryCast(m_Workbook.ActiveSheet, Worksheet)
            Return m_Workbook.m_Sheets.Where(Function(s) s Is active OrElse (s.XL.TabSelected AndAlso s.Visible = XlSheetVisibility.xlSheetVisible)).ToList()
        End Function

    End Class

End Namespace
