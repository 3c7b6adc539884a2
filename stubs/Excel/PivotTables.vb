' Stand-in for Microsoft.Office.Interop.Excel.PivotTables / PivotTable / PivotFields / PivotField /
' PivotItems / PivotItem / PivotCache, as far as the add-in reads them: the pivot tables ClosedXML reads from
' the workbook (their fields and settings), laid out where Excel put their cells.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Wraps the pivot tables ClosedXML reads from a sheet: PivotTables looks up the sheet's list
    ''' by 1-based position or case-insensitive name, and each PivotTable takes its ranges from the
    ''' filled block around its target cell. Fields and items are rebuilt on every call, with items
    ''' taken from the cells now shown.
    ''' </summary>
    Public Class PivotTables
        Implements IEnumerable
        Private ReadOnly m_Sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            m_Sheet = sheet
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Sheet.m_Pivots.Count
            End Get
        End Property

        Public Function Item(Index As Object) As PivotTable
            If TypeOf Index Is String Then
                Dim p = m_Sheet.m_Pivots.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New COMException("Unable to get the PivotTables property of the Worksheet class: no '" & CStr(Index) & "'.")
                Return p
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > Count Then Throw New COMException("Unable to get the PivotTables property of the Worksheet class.")
            Return m_Sheet.m_Pivots(i - 1)
        End Function

        Default Public ReadOnly Property _Default(Index As Object) As PivotTable
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Sheet.m_Pivots.ToList().GetEnumerator()
        End Function
    End Class

    Public Class PivotTable
        Private ReadOnly m_Sheet As Worksheet
        Friend ReadOnly m_XL As IXLPivotTable

        Friend Sub New(sheet As Worksheet, pt As IXLPivotTable)
            m_Sheet = sheet : m_XL = pt
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Sheet
            End Get
        End Property

        Public Property Name As String
            Get
                Return m_XL.Name
            End Get
            Set(value As String)
                m_XL.Name = value ' renaming, as a user does in the PivotTable tab
            End Set
        End Property

        Public ReadOnly Property ColumnGrand As Boolean
            Get
                Return m_XL.ShowGrandTotalsColumns
            End Get
        End Property

        Public ReadOnly Property RowGrand As Boolean
            Get
                Return m_XL.ShowGrandTotalsRows
            End Get
        End Property

        Public ReadOnly Property GrandTotalName As String
            Get
                ' Always "Grand Total" in this stub, whereas Excel returns the table's own
                ' grand-total caption, which a user can change.
                Return "Grand Total"
            End Get
        End Property

        ''' <summary>The table's cells: the block of filled cells around its top-left cell.</summary>
        Public ReadOnly Property TableRange1 As Range
            Get
                Dim t = m_XL.TargetCell
                Dim at As New Range(m_Sheet, New XlArea(t.Address.RowNumber, t.Address.ColumnNumber, t.Address.RowNumber, t.Address.ColumnNumber))
                ' Excel gives the table's own extent, but here it is the current region around the
                ' top-left cell. So it takes in filled cells touching the table and stops at an
                ' empty row or column inside it.
                Return at.CurrentRegion
            End Get
        End Property

        ''' <summary>The row-label cells: the first column(s) of the table, one per row field, from the header down.</summary>
        Public ReadOnly Property RowRange As Range
            Get
                Dim a = TableRange1.First
                Dim n = Math.Max(1, m_XL.RowLabels.Count(Function(f) Not f.Compact))
                Return New Range(m_Sheet, New XlArea(a.R1, a.C1, a.R2, Math.Min(a.C2, a.C1 + n - 1)))
            End Get
        End Property

        Public ReadOnly Property DataBodyRange As Range
            Get
                Dim a = TableRange1.First, rr = RowRange.First
                Return New Range(m_Sheet, New XlArea(Math.Min(a.R2, a.R1 + 1), Math.Min(a.C2, rr.C2 + 1), a.R2, a.C2))
            End Get
        End Property

        Public Function PivotCache() As PivotCache
            Return New PivotCache(m_XL.PivotCache)
        End Function

        Public Function RowFields(Optional Index As Object = Nothing) As Object
            Dim f As New PivotFields(Me, m_XL.RowLabels.Select(Function(x) New PivotField(Me, x.SourceName, If(x.CustomName, x.SourceName), True)).ToList())
            If IsOmitted(Index) Then Return f
            Return f.Item(Index)
        End Function

        Public Function ColumnFields(Optional Index As Object = Nothing) As Object
            Dim f As New PivotFields(Me, m_XL.ColumnLabels.Select(Function(x) New PivotField(Me, x.SourceName, If(x.CustomName, x.SourceName), False)).ToList())
            If IsOmitted(Index) Then Return f
            Return f.Item(Index)
        End Function

        Public Function DataFields(Optional Index As Object = Nothing) As Object
            Dim f As New PivotFields(Me, m_XL.Values.Select(Function(x) New PivotField(Me, x.SourceName, If(x.CustomName, x.SourceName), False, True)).ToList())
            If IsOmitted(Index) Then Return f
            Return f.Item(Index)
        End Function

        Public Function PivotFields(Optional Index As Object = Nothing) As Object
            Dim f As New PivotFields(Me, m_XL.PivotCache.FieldNames.Select(Function(n) New PivotField(Me, n, n, m_XL.RowLabels.Any(Function(r) r.SourceName = n))).ToList())
            If IsOmitted(Index) Then Return f
            Return f.Item(Index)
        End Function

        ''' <summary>Refreshes from the source (ClosedXML keeps the definition), lays the cells out afresh and raises SheetPivotTableUpdate.</summary>
        Public Function RefreshTable() As Object
            m_XL.PivotCache.Refresh()
            LayOut()
            m_Sheet.App.OnSheetPivotTableUpdate(m_Sheet, Me)
            Return True
        End Function

        ''' <summary>Writes the table's cells from its source range as Excel lays out a compact table of row fields: the header
        ''' (row caption, data field names), a row per item with its sums (an inner field's items under their outer item, one
        ''' indent deeper), then the grand total. Items keep their order in the table; new ones follow in source order.</summary>
        Private Sub LayOut()
            Const Hidden = System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance
            Dim src = m_XL.PivotCache.GetType().GetProperty("Source", Hidden).GetValue(m_XL.PivotCache) ' ClosedXML keeps the source to itself
            Dim ref = src.GetType().GetProperty("Area", Hidden).GetValue(src).ToString() ' as "My Data!A1:B4"
            Dim bang = ref.LastIndexOf("!"c)
            Dim data = CType(m_Sheet.Range(QuoteSheet(ref.Substring(0, bang)) & ref.Substring(bang)).Value, Array)
            Dim heads = Enumerable.Range(1, data.GetLength(1)).Select(Function(c) Convert.ToString(data.GetValue(1, c))).ToList()
            Dim rowCols = m_XL.RowLabels.Select(Function(f) heads.IndexOf(f.SourceName) + 1).ToList()
            Dim sumCols = m_XL.Values.Select(Function(v) heads.IndexOf(v.SourceName) + 1).ToList()
            Dim old = TableRange1, t = old.First
            Dim shown = Enumerable.Range(1, old.Rows.Count).Select(Function(r) Convert.ToString(CType(old.Cells(r, 1), Range).Value)).ToList()
            ' Only row and data fields are laid out, and column fields are left out, whereas Excel
            ' lays out every field of the table.
            Dim rows As New List(Of Object()) From {{If(m_XL.RowHeaderCaption, "Row Labels")}.Concat(m_XL.Values.Select(Function(v) If(v.CustomName, "Sum of " & v.SourceName))).ToArray()}
            Dim indents As New List(Of Integer) From {0}
            Dim addRow = Sub(label As Object, recs As IEnumerable(Of Integer), level As Integer)
                             ' Every data field is summed here, whatever its summary function, and
                             ' any value that is not a Double counts as 0. Excel applies each
                             ' field's own function, such as Count or Average.
                             rows.Add({label}.Concat(sumCols.Select(Function(c) CObj(recs.Sum(Function(r) If(TypeOf data.GetValue(r, c) Is Double, CDbl(data.GetValue(r, c)), 0.0))))).ToArray())
                             indents.Add(level)
                         End Sub
            Dim addItems As Action(Of IEnumerable(Of Integer), Integer) = Nothing
            addItems = Sub(recs, level)
                           If level = rowCols.Count Then Return
                           For Each item In recs.GroupBy(Function(r) Convert.ToString(data.GetValue(r, rowCols(level)))).OrderBy(Function(g) If(shown.IndexOf(g.Key) < 0, Integer.MaxValue, shown.IndexOf(g.Key)))
                               addRow(data.GetValue(item.First(), rowCols(level)), item, level)
                               addItems(item, level + 1)
                           Next
                       End Sub
            addItems(Enumerable.Range(2, data.GetLength(0) - 1), 0)
            If ColumnGrand Then addRow(GrandTotalName, Enumerable.Range(2, data.GetLength(0) - 1), 0)
            old.ClearContents() : old.IndentLevel = 0
            Dim cells(rows.Count - 1, sumCols.Count) As Object
            For r = 0 To rows.Count - 1
                For c = 0 To sumCols.Count : cells(r, c) = rows(r)(c) : Next
                CType(m_Sheet.Cells(t.R1 + r, t.C1), Range).IndentLevel = indents(r) * m_XL.RowLabelIndent
            Next
            CType(m_Sheet.Cells(t.R1, t.C1), Range).Resize(rows.Count, sumCols.Count + 1).Value = cells
        End Sub
    End Class

    Public Class PivotCache
        Private ReadOnly m_XL As IXLPivotCache

        Friend Sub New(c As IXLPivotCache)
            m_XL = c
        End Sub

        ''' <summary>Caches read by ClosedXML come from worksheet ranges (OLAP and external sources are not read).</summary>
        Public ReadOnly Property OLAP As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property SourceType As XlPivotTableSourceType
            Get
                ' Always xlDatabase in this stub, whereas Excel reports the cache's actual source
                ' type.
                Return XlPivotTableSourceType.xlDatabase
            End Get
        End Property

        Public Function Refresh() As Object
            m_XL.Refresh()
            Return True
        End Function
    End Class

    Public Class PivotFields
        Implements IEnumerable
        Private ReadOnly m_Table As PivotTable
        Private ReadOnly m_List As List(Of PivotField)

        Friend Sub New(t As PivotTable, list As List(Of PivotField))
            m_Table = t : m_List = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function Item(Index As Object) As Object
            If TypeOf Index Is String Then
                Dim f = m_List.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(x.SourceName, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New COMException("Unable to get the PivotFields property of the PivotTable class: no '" & CStr(Index) & "'.")
                Return f
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > m_List.Count Then Throw New COMException("Unable to get the PivotFields property of the PivotTable class.")
            Return m_List(i - 1)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public Class PivotField
        Private ReadOnly m_Table As PivotTable
        Private ReadOnly m_Source As String
        Private ReadOnly m_Name As String
        Private ReadOnly m_IsRow As Boolean
        Private ReadOnly m_IsData As Boolean

        Friend Sub New(t As PivotTable, source As String, name As String, isRow As Boolean, Optional isData As Boolean = False)
            m_Table = t : m_Source = source : m_Name = name : m_IsRow = isRow : m_IsData = isData
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property SourceName As String
            Get
                Return m_Source
            End Get
        End Property

        Public ReadOnly Property SourceCaption As String
            Get
                Return m_Source
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>A row field's item cells (below the header, without the grand total), or the data cells of a data field.</summary>
        Public ReadOnly Property DataRange As Range
            Get
                Dim t = m_Table.TableRange1.First
                Dim last = If(m_Table.ColumnGrand, t.R2 - 1, t.R2)
                If m_IsData Then Return m_Table.DataBodyRange
                Dim c = m_Table.RowRange.First.C1
                Return New Range(m_Table.TableRange1.m_Sheet, New XlArea(Math.Min(last, t.R1 + 1), c, Math.Max(t.R1 + 1, last), c))
            End Get
        End Property

        Public Function PivotItems(Optional Index As Object = Nothing) As Object
            Dim names As New List(Of String)
            ' Items come from the non-empty cells now shown, so items that are hidden or filtered
            ' out are missing, whereas Excel's PivotItems holds every item of the field.
            For Each cell As Range In DataRange.Cells
                Dim v = Convert.ToString(cell.Value, Globalization.CultureInfo.CurrentCulture)
                If v <> "" AndAlso Not names.Contains(v) Then names.Add(v)
            Next
            Dim items As New PivotItems(names.Select(Function(n) New PivotItem(n)).ToList())
            If IsOmitted(Index) Then Return items
            Return items.Item(Index)
        End Function
    End Class

    Public Class PivotItems
        Implements IEnumerable
        Private ReadOnly m_List As List(Of PivotItem)

        Friend Sub New(list As List(Of PivotItem))
            m_List = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function Item(Index As Object) As Object
            If TypeOf Index Is String Then
                Dim it = m_List.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If it Is Nothing Then Throw New COMException("Unable to get the PivotItems property: no '" & CStr(Index) & "'.")
                Return it
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > m_List.Count Then Throw New COMException("Unable to get the PivotItems property.")
            Return m_List(i - 1)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public Class PivotItem
        Private ReadOnly m_Name As String

        Friend Sub New(name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property Value As String
            Get
                Return m_Name
            End Get
        End Property
    End Class

End Namespace
