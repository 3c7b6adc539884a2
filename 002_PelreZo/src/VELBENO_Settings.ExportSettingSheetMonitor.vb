' Writes single settings into an XML category element. Separately, it tracks named rows on an
' Excel worksheet across calls and reports which tracked values changed. ExportSpecificSetting
' turns one value into a child element, choosing the format by the value's runtime type.
' WorkbookRangeStateManager keeps one SheetSnapshot per workbook name. InitializeWorkbookSnapshot,
' or the first UpdateAndDetectChanges for a workbook, stores a baseline. Each later
' UpdateAndDetectChanges builds a new snapshot, compares it with the stored one into a
' SheetChangeSet and then replaces it, and COM objects fetched along the way are passed to
' VELBENO_COM.Release in Finally blocks.
Imports System.Configuration
Imports System.Data.SQLite
Imports System.Globalization

Imports System.Xml.Serialization
Imports System.IO
Imports System.Xml.Linq
Imports System.Collections.Specialized
Imports System.Drawing
Imports System.Security
Imports Color = System.Drawing.Color

Partial Public Class VELBENO_Settings

    ''' <summary>
    ''' Returns 0 when the value was written or skipped and 1 when conversion or adding threw. Types
    ''' not listed below, and a Nothing StringCollection, add no element and still return 0.
    ''' </summary>
    Private Shared Function ExportSpecificSetting(category As XElement, XMLsettingName As String, MySetting As Object, MySettingType As Object) As Integer

        Try
            Select Case MySettingType
                Case GetType(String)
                    category.Add(New XElement(XMLsettingName, CStr(MySetting).ToString(CultureInfo.InvariantCulture)))
                Case GetType(Integer)
                    category.Add(New XElement(XMLsettingName, CInt(MySetting).ToString(CultureInfo.InvariantCulture)))
                Case GetType(Boolean)
                    category.Add(New XElement(XMLsettingName, CBool(MySetting).ToString(CultureInfo.InvariantCulture)))
                ' Invariant culture keeps '.' as the decimal separator, so 1.5 is written as "1.5"
                ' whatever the machine's regional settings are.
                Case GetType(Double)
                    category.Add(New XElement(XMLsettingName, CDbl(MySetting).ToString(CultureInfo.InvariantCulture)))
                Case GetType(Color)
                    Dim newColor As Color = CType(MySetting, Color)
                    ' ToHtml writes named colors by name and other colors as hex, e.g.
                    ' Color.FromArgb(255, 0, 0) becomes "#FF0000"; the alpha channel is not
                    ' written.
                    category.Add(New XElement(XMLsettingName, ColorTranslator.ToHtml(newColor)))
                Case GetType(Font)
                    Dim newFontConv As New FontConverter
                    Dim newFont As Font = CType(MySetting, Font)
                    ' The invariant string (family name, size and style) does not depend on the
                    ' current culture, so FontConverter can read it back on any machine.
                    category.Add(New XElement(XMLsettingName, newFontConv.ConvertToInvariantString(newFont)))
                Case GetType(StringCollection)

                    'XLRefresh preset supported
                    'Also, TOP10 report
                    Dim newStringCollection As StringCollection = CType(MySetting, StringCollection)
                    If newStringCollection IsNot Nothing Then
                        ' Copies the collection into a plain String() so XmlSerializer writes it
                        ' as an ArrayOfString document with one string child per item.
                        Dim newStringArray As String() = newStringCollection.Cast(Of String)().ToArray()
                        Dim serializer As New XmlSerializer(GetType(String()))
                        Using sw As New StringWriter
                            serializer.Serialize(sw, newStringArray)
                            ' The serializer output is parsed back into an XElement so the array
                            ' is nested as real XML under the setting element instead of being
                            ' stored as escaped text.
                            Dim xEl As XElement = New XElement(XMLsettingName, XElement.Parse(sw.ToString()))
                            category.Add(xEl)
                        End Using
                    End If

            End Select
        Catch ex As Exception
            ' Failures are logged with message, HResult and stack trace, and the category is left
            ' without this setting.
            Log.Trace("Issue with " & XMLsettingName & " setting export - reason: " & ex.Message & "|" & ex.HResult & "|" & ex.StackTrace)
            Return 1
        End Try
        Return 0

    End Function

End Class

''' <summary>
''' Values of one named row, taken from the three columns right of the name column, rounded to one
''' decimal, or Nothing when the cell is blank or not numeric.
''' </summary>
Friend Class RowState
    Public Property CustomName As String
    Public Property FNValue As Double?
    Public Property FOValue As Double?
    Public Property FPValue As Double?
End Class

''' <summary>
''' One reported change for a name; it carries before and after values of all three columns even
''' though only one column caused the entry, and CompareSnapshots always sets RowNumber to 0.
''' </summary>
Friend Class RouteChangeInfo
    Public Property RowNumber As Integer
    Public Property CustomName As String
    Public Property BeforeFN As Double?
    Public Property AfterFN As Double?
    Public Property BeforeFO As Double?
    Public Property AfterFO As Double?
    Public Property BeforeFP As Double?
    Public Property AfterFP As Double?
End Class

Friend Class SheetSnapshot

    ''' <summary>
    ''' Keyed by trimmed row name, ignoring case, so "Alpha" and "ALPHA" share one entry and the
    ''' lower row on the sheet overwrites the upper one.
    ''' </summary>
    Public Property Rows As New Dictionary(Of String, RowState)(StringComparer.OrdinalIgnoreCase)
    Public Property FirstDataRow As Integer
    ''' <summary>
    ''' LastDataRow stays 0 when the name column has no data at or below FirstDataRow.
    ''' </summary>
    Public Property LastDataRow As Integer

End Class

Friend Class WorkbookMonitorState
    Public Property WorkbookKey As String
    Public Property TargetSheetName As String
    Public Property Snapshot As SheetSnapshot
End Class

Friend Class SheetChangeSet

    Public Property Route1Changes As New List(Of RouteChangeInfo)
    Public Property Route2Changes As New List(Of RouteChangeInfo)

    Public Function HasChanges() As Boolean
        Return Route1Changes.Count > 0 OrElse Route2Changes.Count > 0
    End Function

    ''' <summary>
    ''' Builds new sorted lists and assigns them, so a list reference taken before this call keeps
    ''' its old order.
    ''' </summary>
    Public Sub SortAscending()
        Route1Changes = Route1Changes.OrderBy(Function(x) x.CustomName).ToList()
        Route2Changes = Route2Changes.OrderBy(Function(x) x.CustomName).ToList()
    End Sub

End Class

Friend Class WorkbookRangeStateManager

    ''' <summary>
    ''' Keys are trimmed, upper-cased workbook names, so two open workbooks with the same name share
    ''' one entry, and each workbook holds one snapshot whichever sheet it came from.
    ''' </summary>
    Private ReadOnly _workbookStates As New Dictionary(Of String, WorkbookMonitorState)()

    ''' <summary>
    ''' Stores or overwrites the baseline for the named sheet. It exits without change when the
    ''' workbook name can't be read or the sheet is absent, and any exception is swallowed. The
    ''' worksheet returned by TryGetTargetWorksheet belongs to this method and is released in
    ''' Finally.
    ''' </summary>
    Public Sub InitializeWorkbookSnapshot(wb As Microsoft.Office.Interop.Excel.Workbook, targetSheetName As String, firstDataRow As Integer)
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim workbookKey As String = GetWorkbookKey(wb)
            If String.IsNullOrWhiteSpace(workbookKey) Then Exit Sub
            ws = TryGetTargetWorksheet(wb, targetSheetName)
            If ws Is Nothing Then Exit Sub
            Dim snapshot As SheetSnapshot = BuildSnapshot(ws, firstDataRow)
            Dim state As New WorkbookMonitorState With {
                .WorkbookKey = workbookKey,
                .TargetSheetName = targetSheetName,
                .Snapshot = snapshot
            }
            _workbookStates(workbookKey) = state
        Catch ex As Exception
        Finally
            VELBENO_COM.Release(ws)
        End Try
    End Sub

    ''' <summary>
    ''' Without a stored baseline, this call stores the current snapshot and returns an empty set,
    ''' so nothing is reported until the second call. After each compare the stored snapshot is
    ''' replaced, so each call reports only changes since the previous call for that workbook.
    ''' </summary>
    Public Function UpdateAndDetectChanges(ws As Microsoft.Office.Interop.Excel.Worksheet, firstDataRow As Integer) As SheetChangeSet
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            ' Parent yields a new workbook reference that is released in Finally; the caller's ws
            ' is not released here.
            wb = ws.Parent
            Dim workbookKey As String = GetWorkbookKey(wb)
            If String.IsNullOrWhiteSpace(workbookKey) Then Return New SheetChangeSet()
            Dim currentSnapshot As SheetSnapshot = BuildSnapshot(ws, firstDataRow)
            If Not _workbookStates.ContainsKey(workbookKey) Then
                Dim state As New WorkbookMonitorState With {
                    .WorkbookKey = workbookKey,
                    .TargetSheetName = ws.Name,
                    .Snapshot = currentSnapshot
                }
                _workbookStates(workbookKey) = state
                Return New SheetChangeSet()
            Else
                Dim previousSnapshot As SheetSnapshot = _workbookStates(workbookKey).Snapshot
                Dim changes As SheetChangeSet = CompareSnapshots(previousSnapshot, currentSnapshot)
                _workbookStates(workbookKey).Snapshot = currentSnapshot
                Return changes
            End If
        Catch ex As Exception
            ' Any failure yields an empty set; the stored snapshot is kept when the failure
            ' happens before it is replaced.
            Return New SheetChangeSet()
        Finally
            VELBENO_COM.Release(wb)
        End Try
    End Function

    ''' <summary>
    ''' Dropping the entry means a later workbook with the same name starts again from a fresh
    ''' baseline.
    ''' </summary>
    Public Sub RemoveWorkbook(wb As Microsoft.Office.Interop.Excel.Workbook)
        Try
            Dim workbookKey As String = GetWorkbookKey(wb)
            If String.IsNullOrWhiteSpace(workbookKey) Then Exit Sub
            If _workbookStates.ContainsKey(workbookKey) Then _workbookStates.Remove(workbookKey)
        Catch ex As Exception
        End Try
    End Sub

    Private Function GetWorkbookKey(wb As Microsoft.Office.Interop.Excel.Workbook) As String
        Try
            ' E.g. " Book1.xlsx " gives "BOOK1.XLSX"; an empty string on failure makes every
            ' caller skip the workbook.
            Return wb.Name.Trim().ToUpperInvariant()
        Catch
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Matches the sheet name exactly and case-sensitively. The caller must release the returned
    ''' worksheet; every non-matching sheet is released within its own loop pass.
    ''' </summary>
    Private Function TryGetTargetWorksheet(wb As Microsoft.Office.Interop.Excel.Workbook, targetSheetName As String) As Microsoft.Office.Interop.Excel.Worksheet
        Dim sheets As Microsoft.Office.Interop.Excel.Sheets = Nothing
        Dim targetWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            sheets = wb.Worksheets
            For i = 1 To sheets.Count
                Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Nothing
                Try
                    ws = CType(sheets(i), Microsoft.Office.Interop.Excel.Worksheet)
                    If String.Equals(ws.Name, targetSheetName, StringComparison.Ordinal) Then
                        targetWorksheet = ws
                        ' Clearing the local stops the loop's Finally from releasing the worksheet
                        ' that is being returned.
                        ws = Nothing
                        Return targetWorksheet
                    End If
                Finally
                    VELBENO_COM.Release(ws)
                End Try
            Next
            Return Nothing
        Catch ex As Exception
            VELBENO_COM.Release(targetWorksheet)
            Return Nothing
        Finally
            VELBENO_COM.Release(sheets)
        End Try
    End Function

    ''' <summary>
    ''' Reads the name column and the three value columns with one Value2 call each rather than cell
    ''' by cell, then keys each non-blank name to its three rounded values.
    ''' </summary>
    Private Function BuildSnapshot(ws As Microsoft.Office.Interop.Excel.Worksheet, firstDataRow As Integer) As SheetSnapshot
        Dim fRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim fnRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim foRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim fpRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim snapshot As New SheetSnapshot With {.FirstDataRow = firstDataRow}
        Try
            Dim lastDataRow As Integer = GetLastUsedRowInFM(ws)
            ' E.g. firstDataRow 5 with the last filled name in row 3 gives an empty snapshot with
            ' LastDataRow 0.
            If lastDataRow < firstDataRow Then
                snapshot.LastDataRow = 0
                Return snapshot
            End If
            snapshot.LastDataRow = lastDataRow
            ' E.g. rows 5 to 20 give 16 rows.
            Dim rowCount As Integer = lastDataRow - firstDataRow + 1
            ' The four columns sit just left of CalcSheetFirstColumn: if it were 10, names would
            ' be read from column 6 and values from 7, 8 and 9.
            Dim fColumn As Integer = CInt(VELBENO_Language.CalcSheetFirstColumn - 4)
            Dim fnColumn As Integer = CInt(VELBENO_Language.CalcSheetFirstColumn - 3)
            Dim foColumn As Integer = CInt(VELBENO_Language.CalcSheetFirstColumn - 2)
            Dim fpColumn As Integer = CInt(VELBENO_Language.CalcSheetFirstColumn - 1)
            Dim fTopLeft As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim fBottomRight As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim fnTopLeft As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim fnBottomRight As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim foTopLeft As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim foBottomRight As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim fpTopLeft As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim fpBottomRight As Microsoft.Office.Interop.Excel.Range = Nothing
            Try
                fTopLeft = CType(ws.Cells(firstDataRow, fColumn), Microsoft.Office.Interop.Excel.Range)
                fBottomRight = CType(ws.Cells(lastDataRow, fColumn), Microsoft.Office.Interop.Excel.Range)
                fnTopLeft = CType(ws.Cells(firstDataRow, fnColumn), Microsoft.Office.Interop.Excel.Range)
                fnBottomRight = CType(ws.Cells(lastDataRow, fnColumn), Microsoft.Office.Interop.Excel.Range)
                foTopLeft = CType(ws.Cells(firstDataRow, foColumn), Microsoft.Office.Interop.Excel.Range)
                foBottomRight = CType(ws.Cells(lastDataRow, foColumn), Microsoft.Office.Interop.Excel.Range)
                fpTopLeft = CType(ws.Cells(firstDataRow, fpColumn), Microsoft.Office.Interop.Excel.Range)
                fpBottomRight = CType(ws.Cells(lastDataRow, fpColumn), Microsoft.Office.Interop.Excel.Range)
                fRange = ws.Range(fTopLeft, fBottomRight)
                fnRange = ws.Range(fnTopLeft, fnBottomRight)
                foRange = ws.Range(foTopLeft, foBottomRight)
                fpRange = ws.Range(fpTopLeft, fpBottomRight)
            Finally
                ' Corner cells are released as soon as the ranges exist; only the four ranges live
                ' until the outer Finally.
                VELBENO_COM.Release(fTopLeft)
                VELBENO_COM.Release(fBottomRight)
                VELBENO_COM.Release(fnTopLeft)
                VELBENO_COM.Release(fnBottomRight)
                VELBENO_COM.Release(foTopLeft)
                VELBENO_COM.Release(foBottomRight)
                VELBENO_COM.Release(fpTopLeft)
                VELBENO_COM.Release(fpBottomRight)
            End Try
            ' Each array is 1-based with one column, so index r maps to sheet row firstDataRow + r
            ' - 1.
            Dim fArr As Object(,) = TryGetRangeValues(fRange, rowCount)
            Dim fnArr As Object(,) = TryGetRangeValues(fnRange, rowCount)
            Dim foArr As Object(,) = TryGetRangeValues(foRange, rowCount)
            Dim fpArr As Object(,) = TryGetRangeValues(fpRange, rowCount)
            For r As Integer = 1 To rowCount
                Dim fVal As Object = fArr(r, 1)
                If IsBlank(fVal) Then Continue For
                Dim customName As String = Convert.ToString(fVal).Trim()
                If String.IsNullOrWhiteSpace(customName) Then Continue For
                ' Assignment rather than Add, so a repeated name keeps the values of its last row
                ' instead of throwing.
                snapshot.Rows(customName) = New RowState With {
                    .CustomName = customName,
                    .FNValue = NormalizeNumeric(fnArr(r, 1)),
                    .FOValue = NormalizeNumeric(foArr(r, 1)),
                    .FPValue = NormalizeNumeric(fpArr(r, 1))
                }
            Next
            Return snapshot
        Catch ex As Exception
            ' Returned on any failure; UpdateAndDetectChanges stores it like any snapshot, so the
            ' following call finds no earlier names to compare against.
            Return New SheetSnapshot With {.FirstDataRow = firstDataRow}
        Finally
            VELBENO_COM.Release(fRange)
            VELBENO_COM.Release(fnRange)
            VELBENO_COM.Release(foRange)
            VELBENO_COM.Release(fpRange)
        End Try
    End Function

    ''' <summary>
    ''' Value2 returns a bare value for a single cell and a 1-based 2D array otherwise. The single
    ''' value is wrapped in an array whose indices run 0 to 1, so index (1, 1) works in both cases.
    ''' On failure an all-Nothing array of the same height makes every row read as blank.
    ''' </summary>
    Private Function TryGetRangeValues(rng As Microsoft.Office.Interop.Excel.Range, rowCount As Integer) As Object(,)
        Try
            If rowCount = 1 Then
                Dim singleValue As Object = rng.Value2
                Dim arr(1, 1) As Object
                arr(1, 1) = singleValue
                Return arr
            Else
                Return CType(rng.Value2, Object(,))
            End If
        Catch ex As Exception
            Return New Object(rowCount, 1) {}
        End Try
    End Function

    ''' <summary>
    ''' Starts at the bottom cell of the name column and moves up to the last filled cell. End stops
    ''' at row 1 both when row 1 holds data and when the column is empty, so a blank row 1 is turned
    ''' into 0.
    ''' </summary>
    Private Function GetLastUsedRowInFM(ws As Microsoft.Office.Interop.Excel.Worksheet) As Integer
        Dim columnrange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim oneColRange As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rangeCorner As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim nameColumn As Integer = CInt(VELBENO_Language.CalcSheetFirstColumn - 4)
        Try
            columnrange = ws.Rows
            ' Rows.Count is the sheet's full row count, not the used rows, so the start cell is
            ' the very last row.
            Dim nMaxTotalRows As Integer = columnrange.Count
            oneColRange = ws.Cells(nMaxTotalRows, nameColumn)
            rangeCorner = oneColRange.End(Microsoft.Office.Interop.Excel.XlDirection.xlUp)
            Dim nLastRow As Integer = rangeCorner.Row
            If nLastRow = 1 Then
                Dim v As Object = rangeCorner.Value2
                If IsBlank(v) Then Return 0
            End If
            Return nLastRow
        Catch ex As Exception
            Return 0
        Finally
            VELBENO_COM.Release(rangeCorner)
            VELBENO_COM.Release(oneColRange)
            VELBENO_COM.Release(columnrange)
        End Try
    End Function

    Private Function NormalizeNumeric(value As Object) As Double?
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
        If TypeOf value Is String AndAlso String.IsNullOrWhiteSpace(CType(value, String)) Then Return Nothing
        Try
            Dim d As Double = Convert.ToDouble(value)
            Return Math.Round(d, 1, MidpointRounding.AwayFromZero)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any non-string value, including numbers, booleans and cell error codes, counts as filled.
    ''' </summary>
    Private Function IsBlank(value As Object) As Boolean
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return True
        If TypeOf value Is String Then Return String.IsNullOrWhiteSpace(CType(value, String))
        Return False
    End Function

    ''' <summary>
    ''' Only names present in both snapshots are compared, so added or removed rows produce nothing.
    ''' An FN difference adds to Route1, an FO difference to Route2, and a row can land in both. An
    ''' FP difference alone adds nothing. List order follows dictionary enumeration until
    ''' SortAscending is called.
    ''' </summary>
    Private Function CompareSnapshots(previousSnapshot As SheetSnapshot, currentSnapshot As SheetSnapshot) As SheetChangeSet
        Dim changeSet As New SheetChangeSet()
        Try
            For Each currentEntry In currentSnapshot.Rows
                Dim key As String = currentEntry.Key
                Dim currentRow As RowState = currentEntry.Value
                If previousSnapshot.Rows.ContainsKey(key) = False Then Continue For
                Dim previousRow As RowState = previousSnapshot.Rows(key)
                If Not NullableDoubleEquals(previousRow.FNValue, currentRow.FNValue) Then changeSet.Route1Changes.Add(New RouteChangeInfo With {
                        .RowNumber = 0,
                        .CustomName = currentRow.CustomName,
                        .BeforeFN = previousRow.FNValue,
                        .AfterFN = currentRow.FNValue,
                        .BeforeFO = previousRow.FOValue,
                        .AfterFO = currentRow.FOValue,
                        .BeforeFP = previousRow.FPValue,
                        .AfterFP = currentRow.FPValue
                    })
                If Not NullableDoubleEquals(previousRow.FOValue, currentRow.FOValue) Then changeSet.Route2Changes.Add(New RouteChangeInfo With {
                        .RowNumber = 0,
                        .CustomName = currentRow.CustomName,
                        .BeforeFN = previousRow.FNValue,
                        .AfterFN = currentRow.FNValue,
                        .BeforeFO = previousRow.FOValue,
                        .AfterFO = currentRow.FOValue,
                        .BeforeFP = previousRow.FPValue,
                        .AfterFP = currentRow.FPValue
                    })
            Next
        Catch ex As Exception
            ' A failure part way through discards the entries already gathered.
            Return New SheetChangeSet()
        End Try
        Return changeSet
    End Function

    ''' <summary>
    ''' Two Nothing values are equal, but Nothing against a number is a difference, so clearing or
    ''' filling a cell counts as a change; numbers are compared exactly after rounding.
    ''' </summary>
    Private Function NullableDoubleEquals(a As Double?, b As Double?) As Boolean
        If Not a.HasValue AndAlso Not b.HasValue Then Return True
        If Not a.HasValue OrElse Not b.HasValue Then Return False
        Return a.Value = b.Value
    End Function

End Class
