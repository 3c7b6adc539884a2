' Stand-in for Microsoft.Office.Interop.Excel.Range: one or more rectangles of cells of a worksheet. The cells
' themselves (values, formulas, formats, comments, row and column layout) live in the ClosedXML worksheet.
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Friend Enum RangeMode
        Cells
        Rows
        Columns
    End Enum

    Public Class Range
        Implements IEnumerable

        Friend ReadOnly m_Sheet As Worksheet
        Friend ReadOnly m_Areas As List(Of XlArea)
        Friend ReadOnly m_Mode As RangeMode

        Friend Sub New(sheet As Worksheet, area As XlArea, Optional mode As RangeMode = RangeMode.Cells)
            Me.New(sheet, New List(Of XlArea) From {area}, mode)
        End Sub

        Friend Sub New(sheet As Worksheet, areas As List(Of XlArea), Optional mode As RangeMode = RangeMode.Cells)
            m_Sheet = sheet : m_Areas = areas : m_Mode = mode
        End Sub

        Friend ReadOnly Property First As XlArea
            Get
                Return m_Areas(0)
            End Get
        End Property

        Friend ReadOnly Property XL As IXLWorksheet
            Get
                Return m_Sheet.XL
            End Get
        End Property

        Friend Function XLRange(a As XlArea) As IXLRange
            Return XL.Range(a.R1, a.C1, a.R2, a.C2)
        End Function

        Friend ReadOnly Property App As Application
            Get
                Return m_Sheet.App
            End Get
        End Property

        Private Sub Changed()
            m_Sheet.Workbook.Saved = False
        End Sub

        ''' <summary>The cells used for reading: the area clipped to the used part of the sheet (whole columns stay cheap).</summary>
        Private Function Clip(a As XlArea) As XlArea
            Dim last = XL.LastCellUsed(XLCellsUsedOptions.All)
            Dim lr = If(last Is Nothing, 1, last.Address.RowNumber), lc = If(last Is Nothing, 1, last.Address.ColumnNumber)
            Return New XlArea(a.R1, a.C1, Math.Max(a.R1, Math.Min(a.R2, lr)), Math.Max(a.C1, Math.Min(a.C2, lc)))
        End Function

        Friend Iterator Function CellPositions() As IEnumerable(Of Tuple(Of Integer, Integer))
            For Each a In m_Areas
                Dim c = If(a.Rows * CLng(a.Cols) > 100000, Clip(a), a)
                For r = c.R1 To c.R2
                    For col = c.C1 To c.C2
                        Yield Tuple.Create(r, col)
                    Next
                Next
            Next
        End Function

        Friend Function Cell(r As Integer, c As Integer) As IXLCell
            Return XL.Cell(r, c)
        End Function

        ' ---------------------------------------------------------------- position and shape

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return m_Sheet
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Sheet
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return First.R1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return First.C1
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Dim n As Long = 0
                For Each a In m_Areas
                    Select Case m_Mode
                        Case RangeMode.Rows : n += a.Rows
                        Case RangeMode.Columns : n += a.Cols
                        Case Else : n += CLng(a.Rows) * a.Cols
                    End Select
                Next
                If n > Integer.MaxValue Then Throw New COMException("Overflow: use CountLarge.")
                Return CInt(n)
            End Get
        End Property

        Public ReadOnly Property CountLarge As Long
            Get
                Dim n As Long = 0
                For Each a In m_Areas
                    n += CLng(a.Rows) * a.Cols
                Next
                Return n
            End Get
        End Property

        Public ReadOnly Property Address(Optional RowAbsolute As Object = Nothing, Optional ColumnAbsolute As Object = Nothing, Optional ReferenceStyle As XlReferenceStyle = XlReferenceStyle.xlA1, Optional External As Object = Nothing, Optional RelativeTo As Object = Nothing) As String
            Get
                Dim ra = IsOmitted(RowAbsolute) OrElse CBool(RowAbsolute)
                Dim ca = IsOmitted(ColumnAbsolute) OrElse CBool(ColumnAbsolute)
                ' RowAbsolute, ColumnAbsolute and External are honoured, but ReferenceStyle and
                ' RelativeTo are never read. The address is always in A1 form here, unlike Excel,
                ' which returns R1C1 addresses such as R1C1:R2C2 for xlR1C1.
                Dim parts = m_Areas.Select(Function(a) AreaAddress(a, ra, ca))
                Dim s = String.Join(",", parts)
                If Not IsOmitted(External) AndAlso CBool(External) Then
                    Dim sheetPart = "[" & m_Sheet.Workbook.Name & "]" & m_Sheet.Name
                    Dim needQuote = QuoteSheet(m_Sheet.Name).StartsWith("'") OrElse m_Sheet.Workbook.Name.Contains(" ")
                    If needQuote Then sheetPart = "'" & sheetPart.Replace("'", "''") & "'"
                    s = sheetPart & "!" & s
                End If
                Return s
            End Get
        End Property

        ''' <summary>Sheet-qualified address as used in formulas and series: Sheet1!$A$1:$B$2.</summary>
        Friend ReadOnly Property SheetAddress As String
            Get
                Dim q = QuoteSheet(m_Sheet.Name)
                Return String.Join(",", m_Areas.Select(Function(a) q & "!" & AreaAddress(a, True, True)))
            End Get
        End Property

        Public ReadOnly Property Areas As Areas
            Get
                Return New Areas(Me)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(m_Sheet, m_Areas, RangeMode.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(m_Sheet, m_Areas, RangeMode.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(m_Sheet, m_Areas, RangeMode.Columns)
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(m_Sheet, m_Areas.Select(Function(a) New XlArea(a.R1, 1, a.R2, MaxCols)).ToList(), RangeMode.Rows)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(m_Sheet, m_Areas.Select(Function(a) New XlArea(1, a.C1, MaxRows, a.C2)).ToList(), RangeMode.Columns)
            End Get
        End Property

        Public ReadOnly Property Offset(Optional RowOffset As Object = Nothing, Optional ColumnOffset As Object = Nothing) As Range
            Get
                Dim dr = If(IsOmitted(RowOffset), 0, CInt(RowOffset)), dc = If(IsOmitted(ColumnOffset), 0, CInt(ColumnOffset))
                Dim res As New List(Of XlArea)
                For Each a In m_Areas
                    If a.R1 + dr < 1 OrElse a.R2 + dr > MaxRows OrElse a.C1 + dc < 1 OrElse a.C2 + dc > MaxCols Then
                        Throw New COMException("Application-defined or object-defined error (offset outside the sheet).")
                    End If
                    res.Add(New XlArea(a.R1 + dr, a.C1 + dc, a.R2 + dr, a.C2 + dc))
                Next
                Return New Range(m_Sheet, res, m_Mode)
            End Get
        End Property

        Public ReadOnly Property Resize(Optional RowSize As Object = Nothing, Optional ColumnSize As Object = Nothing) As Range
            Get
                Dim a = First
                Dim nr = If(IsOmitted(RowSize), a.Rows, CInt(RowSize)), nc = If(IsOmitted(ColumnSize), a.Cols, CInt(ColumnSize))
                If nr < 1 OrElse nc < 1 Then Throw New COMException("Application-defined or object-defined error (size below 1).")
                ' A size that runs past the last row or column is cut back to the sheet edge here.
                ' Excel instead raises an application-defined error for such a Resize.
                Return New Range(m_Sheet, New XlArea(a.R1, a.C1, Math.Min(MaxRows, a.R1 + nr - 1), Math.Min(MaxCols, a.C1 + nc - 1)))
            End Get
        End Property

        ''' <summary>Cell (RowIndex, ColumnIndex) relative to the first area; with one index: the n-th cell (row by row),
        ''' or the n-th row / column of a Rows / Columns collection.</summary>
        Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return GetItem(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                GetItem(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Default Public Property _Default(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return GetItem(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                GetItem(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Friend Function GetItem(RowIndex As Object, ColumnIndex As Object) As Range
            Dim a = First
            If Not IsOmitted(ColumnIndex) Then
                Dim c As Integer = If(TypeOf ColumnIndex Is String, ColNumber(CStr(ColumnIndex)), CInt(ColumnIndex))
                Dim r As Integer = CInt(RowIndex)
                Return New Range(m_Sheet, New XlArea(a.R1 + r - 1, a.C1 + c - 1, a.R1 + r - 1, a.C1 + c - 1))
            End If
            If TypeOf RowIndex Is String Then
                Dim s = CStr(RowIndex)
                Select Case m_Mode
                    Case RangeMode.Columns
                        Dim p = s.Split(":"c)
                        Dim c1 = ColNumber(p(0).Replace("$", "")), c2 = ColNumber(p(p.Length - 1).Replace("$", ""))
                        Return New Range(m_Sheet, New XlArea(a.R1, c1, a.R2, c2), RangeMode.Columns)
                    Case RangeMode.Rows
                        Dim p = s.Split(":"c)
                        Return New Range(m_Sheet, New XlArea(CInt(p(0).Replace("$", "")), a.C1, CInt(p(p.Length - 1).Replace("$", "")), a.C2), RangeMode.Rows)
                    Case Else
                        Dim relative As XlArea
                        If Not TryParseArea(s, relative) Then Throw New COMException("Invalid cell reference '" & s & "'.")
                        Return New Range(m_Sheet, New XlArea(a.R1 + relative.R1 - 1, a.C1 + relative.C1 - 1, a.R1 + relative.R2 - 1, a.C1 + relative.C2 - 1))
                End Select
            End If
            Dim i As Integer = CInt(RowIndex)
            Select Case m_Mode
                Case RangeMode.Rows
                    Return New Range(m_Sheet, New XlArea(a.R1 + i - 1, a.C1, a.R1 + i - 1, a.C2), RangeMode.Rows)
                Case RangeMode.Columns
                    Return New Range(m_Sheet, New XlArea(a.R1, a.C1 + i - 1, a.R2, a.C1 + i - 1), RangeMode.Columns)
                Case Else
                    Dim w = a.Cols
                    Dim r = a.R1 + (i - 1) \ w, c = a.C1 + (i - 1) Mod w
                    Return New Range(m_Sheet, New XlArea(r, c, r, c))
            End Select
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerate().GetEnumerator()
        End Function

        Private Iterator Function Enumerate() As IEnumerable(Of Range)
            For Each a In m_Areas
                Select Case m_Mode
                    Case RangeMode.Rows
                        For r = a.R1 To a.R2
                            Yield New Range(m_Sheet, New XlArea(r, a.C1, r, a.C2), RangeMode.Rows)
                        Next
                    Case RangeMode.Columns
                        For c = a.C1 To a.C2
                            Yield New Range(m_Sheet, New XlArea(a.R1, c, a.R2, c), RangeMode.Columns)
                        Next
                    Case Else
                        Dim b = If(a.Rows * CLng(a.Cols) > 100000, Clip(a), a)
                        For r = b.R1 To b.R2
                            For c = b.C1 To b.C2
                                Yield New Range(m_Sheet, New XlArea(r, c, r, c))
                            Next
                        Next
                End Select
            Next
        End Function

        Public ReadOnly Property [End](Direction As XlDirection) As Range
            Get
                Dim r = First.R1, c = First.C1
                Dim dr = 0, dc = 0
                Select Case Direction
                    Case XlDirection.xlDown : dr = 1
                    Case XlDirection.xlUp : dr = -1
                    Case XlDirection.xlToRight : dc = 1
                    Case XlDirection.xlToLeft : dc = -1
                End Select
                Dim last = XL.LastCellUsed(XLCellsUsedOptions.Contents)
                Dim lr = If(last Is Nothing, 0, last.Address.RowNumber), lc = If(last Is Nothing, 0, last.Address.ColumnNumber)
                Dim inside = Function(rr As Integer, cc As Integer) rr >= 1 AndAlso rr <= MaxRows AndAlso cc >= 1 AndAlso cc <= MaxCols
                Dim filled = Function(rr As Integer, cc As Integer) rr <= lr AndAlso cc <= lc AndAlso Not XL.Cell(rr, cc).IsEmpty()
                Dim nr = r + dr, nc = c + dc
                If Not inside(nr, nc) Then Return New Range(m_Sheet, New XlArea(r, c, r, c))
                If filled(r, c) AndAlso filled(nr, nc) Then
                    ' run to the last filled cell of this block
                    While inside(nr + dr, nc + dc) AndAlso filled(nr + dr, nc + dc)
                        nr += dr : nc += dc
                    End While
                Else
                    ' jump to the next filled cell, or the edge of the sheet
                    While Not filled(nr, nc)
                        If (dr > 0 AndAlso nr > lr) OrElse (dc > 0 AndAlso nc > lc) Then
                            nr = If(dr > 0, MaxRows, nr) : nc = If(dc > 0, MaxCols, nc)
                            Exit While
                        End If
                        If Not inside(nr + dr, nc + dc) Then Exit While
                        nr += dr : nc += dc
                    End While
                End If
                Return New Range(m_Sheet, New XlArea(nr, nc, nr, nc))
            End Get
        End Property

        Public ReadOnly Property CurrentRegion As Range
            Get
                Dim reg = XL.Cell(First.R1, First.C1).CurrentRegion
                If reg Is Nothing Then Return New Range(m_Sheet, New XlArea(First.R1, First.C1, First.R1, First.C1))
                Dim ra = reg.RangeAddress
                Return New Range(m_Sheet, New XlArea(ra.FirstAddress.RowNumber, ra.FirstAddress.ColumnNumber, ra.LastAddress.RowNumber, ra.LastAddress.ColumnNumber))
            End Get
        End Property

        ' ---------------------------------------------------------------- values and formulas

        Public Property Value(Optional RangeValueDataType As Object = Nothing) As Object
            Get
                ' RangeValueDataType is ignored, so the cell values always come back. Excel
                ' returns other forms, such as XML spreadsheet text, for
                ' xlRangeValueXMLSpreadsheet.
                Return GetValues(True)
            End Get
            Set(value As Object)
                SetValues(value)
            End Set
        End Property

        Public Property Value2 As Object
            Get
                Return GetValues(False)
            End Get
            Set(value As Object)
                SetValues(value)
            End Set
        End Property

        Friend Function CellValue(r As Integer, c As Integer, datesAsDate As Boolean) As Object
            Try
                Dim own As XLCellValue
                If App.UserFunctions.TryEvaluate(m_Sheet, XL.Cell(r, c), own) Then Return FromXL(own, True) ' an add-in function (UserFunctions.vb)
                Return FromXL(XL.Cell(r, c).Value, datesAsDate)
            Catch ex As Exception When Not TypeOf ex Is OutOfMemoryException
                ' a formula ClosedXML cannot evaluate shows as #NAME?, as in an Excel without that function
                Return ErrName
            End Try
        End Function

        Private Function GetValues(datesAsDate As Boolean) As Object
            Dim a = First
            If a.R1 = a.R2 AndAlso a.C1 = a.C2 Then Return CellValue(a.R1, a.C1, datesAsDate)
            Dim arr = Array.CreateInstance(GetType(Object), {a.Rows, a.Cols}, {1, 1})
            Dim b = Clip(a)
            For r = b.R1 To b.R2
                For c = b.C1 To b.C2
                    arr.SetValue(CellValue(r, c, datesAsDate), r - a.R1 + 1, c - a.C1 + 1)
                Next
            Next
            Return arr
        End Function

        Friend Shared Sub WriteCell(cell As IXLCell, v As Object)
            If TypeOf v Is Range Then v = CType(v, Range).Value
            If v Is Nothing OrElse TypeOf v Is DBNull OrElse TypeOf v Is System.Reflection.Missing Then
                cell.Clear(XLClearOptions.Contents)
                Return
            End If
            If TypeOf v Is String Then
                Dim s = CStr(v)
                If s.Length > 1 AndAlso s.StartsWith("=") Then
                    cell.FormulaA1 = s.Substring(1)
                    Return
                End If
                Dim d As Double
                If s.Length > 0 AndAlso Not s.StartsWith("'") AndAlso Double.TryParse(s, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture, d) Then
                    cell.Value = d
                    Return
                End If
                If s.StartsWith("'") Then s = s.Substring(1)
                cell.Value = s
                Return
            End If
            If TypeOf v Is Boolean Then cell.Value = CBool(v) : Return
            If TypeOf v Is Date Then cell.Value = CDate(v) : Return
            If TypeOf v Is TimeSpan Then cell.Value = CType(v, TimeSpan) : Return
            If TypeOf v Is Integer AndAlso CInt(v) <= ErrNull + 100 AndAlso CInt(v) >= ErrNull Then
                cell.Value = ErrorFromCode(CInt(v)) : Return
            End If
            If IsNumeric(v) Then cell.Value = Convert.ToDouble(v) : Return
            cell.Value = v.ToString()
        End Sub

        Private Shared Function ErrorFromCode(code As Integer) As XLError
            Select Case code
                Case ErrNull : Return XLError.NullValue
                Case ErrDiv0 : Return XLError.DivisionByZero
                Case ErrValue : Return XLError.IncompatibleValue
                Case ErrRef : Return XLError.CellReference
                Case ErrName : Return XLError.NameNotRecognized
                Case ErrNum : Return XLError.NumberInvalid
                Case Else : Return XLError.NoValueAvailable
            End Select
        End Function

        Private Sub SetValues(v As Object)
            If TypeOf v Is Range Then v = CType(v, Range).Value
            For Each a In m_Areas
                If TypeOf v Is Array AndAlso CType(v, Array).Rank = 2 Then
                    Dim arr = CType(v, Array)
                    Dim lb0 = arr.GetLowerBound(0), lb1 = arr.GetLowerBound(1)
                    Dim n0 = arr.GetLength(0), n1 = arr.GetLength(1)
                    For r = 0 To a.Rows - 1
                        For c = 0 To a.Cols - 1
                            If r < n0 AndAlso c < n1 Then
                                WriteCell(Cell(a.R1 + r, a.C1 + c), arr.GetValue(lb0 + r, lb1 + c))
                            Else
                                Cell(a.R1 + r, a.C1 + c).Value = XLError.NoValueAvailable
                            End If
                        Next
                    Next
                ElseIf TypeOf v Is Array AndAlso Not TypeOf v Is String Then
                    ' a 1-D array fills a row (and repeats down the rows), as in Excel
                    Dim arr = CType(v, Array)
                    Dim lb = arr.GetLowerBound(0), n = arr.GetLength(0)
                    For r = 0 To a.Rows - 1
                        For c = 0 To a.Cols - 1
                            If c < n Then
                                WriteCell(Cell(a.R1 + r, a.C1 + c), arr.GetValue(lb + c))
                            Else
                                Cell(a.R1 + r, a.C1 + c).Value = XLError.NoValueAvailable
                            End If
                        Next
                    Next
                ElseIf TypeOf v Is String AndAlso CStr(v).Length > 1 AndAlso CStr(v).StartsWith("=") Then
                    SetFormulaArea(a, CStr(v))
                Else
                    If a.Rows * CLng(a.Cols) > 100000 AndAlso (v Is Nothing OrElse TypeOf v Is String AndAlso CStr(v) = "") Then
                        XLRange(a).Clear(XLClearOptions.Contents)
                    Else
                        For r = a.R1 To a.R2
                            For c = a.C1 To a.C2
                                WriteCell(Cell(r, c), v)
                            Next
                        Next
                    End If
                End If
            Next
            Changed()
        End Sub

        ''' <summary>One formula over an area: relative references move with each cell, as in Excel.</summary>
        Private Sub SetFormulaArea(a As XlArea, formula As String)
            Dim firstCell = Cell(a.R1, a.C1)
            firstCell.FormulaA1 = formula.Substring(1)
            If a.Rows = 1 AndAlso a.Cols = 1 Then Return
            Dim r1c1 = firstCell.FormulaR1C1
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    If r <> a.R1 OrElse c <> a.C1 Then Cell(r, c).FormulaR1C1 = r1c1
                Next
            Next
        End Sub

        Private Function CellFormula(r As Integer, c As Integer) As Object
            Dim cl = Cell(r, c)
            If cl.HasFormula Then Return "=" & cl.FormulaA1
            If cl.IsEmpty() Then Return ""
            Dim v = CellValue(r, c, True)
            If TypeOf v Is Boolean Then Return If(CBool(v), "TRUE", "FALSE")
            If TypeOf v Is Double Then Return CDbl(v).ToString("R", Globalization.CultureInfo.InvariantCulture)
            Return Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
        End Function

        Public Property Formula As Object
            Get
                Dim a = First
                If a.R1 = a.R2 AndAlso a.C1 = a.C2 Then Return CellFormula(a.R1, a.C1)
                Dim arr = Array.CreateInstance(GetType(Object), {a.Rows, a.Cols}, {1, 1})
                For r = a.R1 To a.R2
                    For c = a.C1 To a.C2
                        arr.SetValue(CellFormula(r, c), r - a.R1 + 1, c - a.C1 + 1)
                    Next
                Next
                Return arr
            End Get
            Set(value As Object)
                SetValues(value)
            End Set
        End Property

        Public Property FormulaLocal As Object
            Get
                ' This gives the same text as Formula, in English function names and separators.
                ' Excel translates FormulaLocal into the user's language and list separator.
                Return Formula
            End Get
            Set(value As Object)
                Formula = value
            End Set
        End Property

        Public Property FormulaR1C1 As Object
            Get
                Dim cl = Cell(First.R1, First.C1)
                If cl.HasFormula Then Return "=" & cl.FormulaR1C1
                Return CellFormula(First.R1, First.C1)
            End Get
            Set(value As Object)
                Dim s = CStr(value)
                For Each p In CellPositions()
                    If s.StartsWith("=") Then Cell(p.Item1, p.Item2).FormulaR1C1 = s.Substring(1) Else WriteCell(Cell(p.Item1, p.Item2), s)
                Next
                Changed()
            End Set
        End Property

        ''' <summary>True when every cell holds a formula, False when none does, Nothing (Null) when mixed.</summary>
        Public ReadOnly Property HasFormula As Object
            Get
                Dim any = False, all = True
                For Each p In CellPositions()
                    If Cell(p.Item1, p.Item2).HasFormula Then any = True Else all = False
                Next
                If all Then Return True
                If Not any Then Return False
                Return Nothing
            End Get
        End Property

        ''' <summary>The displayed text of the (first) cell, formatted with its number format; a formula calling an
        ''' add-in function takes its value from there (UserFunctions.vb), as Value does.</summary>
        Public ReadOnly Property Text As Object
            Get
                ' No "####" is returned when the column is too narrow, unlike Excel, whose Text
                ' gives the number signs that the cell shows.
                Dim cl = XL.Cell(First.R1, First.C1)
                Dim own As XLCellValue
                Try
                    If Not App.UserFunctions.TryEvaluate(m_Sheet, cl, own) Then Return cl.GetFormattedString()
                Catch ex As Exception
                    Return "#NAME?"
                End Try
                If Not own.IsUnifiedNumber Then Return own.ToString(Globalization.CultureInfo.CurrentCulture)
                Return New ExcelNumberFormat.NumberFormat(FormatCode(cl.Style.NumberFormat)).Format(own.GetUnifiedNumber(), Globalization.CultureInfo.CurrentCulture)
            End Get
        End Property

        Public Function Calculate() As Object
            For Each p In CellPositions()
                Dim cl = Cell(p.Item1, p.Item2)
                If cl.HasFormula Then cl.InvalidateFormula()
            Next
            Return True
        End Function

        ' ---------------------------------------------------------------- formats

        Private Function StyleOf(Of T)(getter As Func(Of IXLStyle, T)) As Object
            Dim firstVal As Object = Nothing, seen = False
            For Each p In CellPositions()
                Dim v As Object = getter(Cell(p.Item1, p.Item2).Style)
                If Not seen Then
                    firstVal = v : seen = True
                ElseIf Not Object.Equals(v, firstVal) Then
                    Return Nothing
                End If
            Next
            Return firstVal
        End Function

        Friend Sub ForEachStyle(setter As Action(Of IXLStyle))
            For Each a In m_Areas
                setter(XLRange(a).Style)
            Next
            Changed()
        End Sub

        Public Property NumberFormat As Object
            Get
                Return StyleOf(Function(s) FormatCode(s.NumberFormat))
            End Get
            Set(value As Object)
                Dim f = CStr(value)
                ForEachStyle(Sub(s) s.NumberFormat.Format = f)
            End Set
        End Property

        Public Property NumberFormatLocal As Object
            Get
                ' This is the same format code as NumberFormat. Excel translates NumberFormatLocal
                ' into the user's locale.
                Return NumberFormat
            End Get
            Set(value As Object)
                NumberFormat = value
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return StyleOf(Function(s) HAlignToXl(s.Alignment.Horizontal))
            End Get
            Set(value As Object)
                Dim h = HAlignFromXl(CInt(value))
                ForEachStyle(Sub(s) s.Alignment.Horizontal = h)
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return StyleOf(Function(s) VAlignToXl(s.Alignment.Vertical))
            End Get
            Set(value As Object)
                Dim v = VAlignFromXl(CInt(value))
                ForEachStyle(Sub(s) s.Alignment.Vertical = v)
            End Set
        End Property

        Public Property IndentLevel As Object
            Get
                Return StyleOf(Function(s) s.Alignment.Indent)
            End Get
            Set(value As Object)
                Dim n = CInt(value)
                ForEachStyle(Sub(s) s.Alignment.Indent = n)
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return StyleOf(Function(s) s.Alignment.WrapText)
            End Get
            Set(value As Object)
                Dim w = CBool(value)
                ForEachStyle(Sub(s) s.Alignment.WrapText = w)
            End Set
        End Property

        Public Property Orientation As Object
            Get
                Return StyleOf(Function(s) s.Alignment.TextRotation)
            End Get
            Set(value As Object)
                Dim n = CInt(value)
                If n = XlOrientation.xlUpward Then n = 90
                If n = XlOrientation.xlDownward Then n = -90
                If n = XlOrientation.xlHorizontal Then n = 0
                If n < 0 Then n = 90 - n ' Excel stores -1..-90 as 91..180
                ForEachStyle(Sub(s) s.Alignment.TextRotation = n)
            End Set
        End Property

        Private Shared Function HAlignToXl(h As XLAlignmentHorizontalValues) As Integer
            Select Case h
                Case XLAlignmentHorizontalValues.Left : Return XlHAlign.xlHAlignLeft
                Case XLAlignmentHorizontalValues.Center : Return XlHAlign.xlHAlignCenter
                Case XLAlignmentHorizontalValues.Right : Return XlHAlign.xlHAlignRight
                Case XLAlignmentHorizontalValues.Justify : Return XlHAlign.xlHAlignJustify
                Case XLAlignmentHorizontalValues.Fill : Return XlHAlign.xlHAlignFill
                Case XLAlignmentHorizontalValues.CenterContinuous : Return XlHAlign.xlHAlignCenterAcrossSelection
                Case XLAlignmentHorizontalValues.Distributed : Return XlHAlign.xlHAlignDistributed
                Case Else : Return XlHAlign.xlHAlignGeneral
            End Select
        End Function

        Private Shared Function HAlignFromXl(v As Integer) As XLAlignmentHorizontalValues
            Select Case v
                Case XlHAlign.xlHAlignLeft : Return XLAlignmentHorizontalValues.Left
                Case XlHAlign.xlHAlignCenter : Return XLAlignmentHorizontalValues.Center
                Case XlHAlign.xlHAlignRight : Return XLAlignmentHorizontalValues.Right
                Case XlHAlign.xlHAlignJustify : Return XLAlignmentHorizontalValues.Justify
                Case XlHAlign.xlHAlignFill : Return XLAlignmentHorizontalValues.Fill
                Case XlHAlign.xlHAlignCenterAcrossSelection : Return XLAlignmentHorizontalValues.CenterContinuous
                Case XlHAlign.xlHAlignDistributed : Return XLAlignmentHorizontalValues.Distributed
                Case Else : Return XLAlignmentHorizontalValues.General
            End Select
        End Function

        Private Shared Function VAlignToXl(v As XLAlignmentVerticalValues) As Integer
            Select Case v
                Case XLAlignmentVerticalValues.Top : Return XlVAlign.xlVAlignTop
                Case XLAlignmentVerticalValues.Center : Return XlVAlign.xlVAlignCenter
                Case XLAlignmentVerticalValues.Justify : Return XlVAlign.xlVAlignJustify
                Case XLAlignmentVerticalValues.Distributed : Return XlVAlign.xlVAlignDistributed
                Case Else : Return XlVAlign.xlVAlignBottom
            End Select
        End Function

        Private Shared Function VAlignFromXl(v As Integer) As XLAlignmentVerticalValues
            Select Case v
                Case XlVAlign.xlVAlignTop : Return XLAlignmentVerticalValues.Top
                Case XlVAlign.xlVAlignCenter : Return XLAlignmentVerticalValues.Center
                Case XlVAlign.xlVAlignJustify : Return XLAlignmentVerticalValues.Justify
                Case XlVAlign.xlVAlignDistributed : Return XLAlignmentVerticalValues.Distributed
                Case Else : Return XLAlignmentVerticalValues.Bottom
            End Select
        End Function

        Public Property MergeCells As Object
            Get
                Return XL.Cell(First.R1, First.C1).IsMerged()
            End Get
            Set(value As Object)
                If CBool(value) Then Merge() Else UnMerge()
            End Set
        End Property

        Public Sub Merge(Optional Across As Object = Nothing)
            ' Across is ignored, so each area becomes one merged block. Excel merges each row of
            ' the area separately when Across is True.
            For Each a In m_Areas
                XLRange(a).Merge()
            Next
            Changed()
        End Sub

        Public Sub UnMerge()
            For Each a In m_Areas
                XLRange(a).Unmerge()
            Next
            Changed()
        End Sub

        ' ---------------------------------------------------------------- rows and columns

        Private Iterator Function RowNumbers() As IEnumerable(Of Integer)
            For Each a In m_Areas
                For r = a.R1 To a.R2
                    Yield r
                Next
            Next
        End Function

        Private Iterator Function ColumnNumbers() As IEnumerable(Of Integer)
            For Each a In m_Areas
                For c = a.C1 To a.C2
                    Yield c
                Next
            Next
        End Function

        Public Property RowHeight As Object
            Get
                Dim h = RowNumbers().Select(Function(r) XL.Row(r).Height).Distinct().ToList()
                If h.Count = 1 Then Return h(0)
                Return Nothing
            End Get
            Set(value As Object)
                Dim h = CDbl(value)
                For Each r In RowNumbers()
                    XL.Row(r).Height = h
                Next
                Changed()
            End Set
        End Property

        Public Property ColumnWidth As Object
            Get
                Dim w = ColumnNumbers().Select(Function(c) XL.Column(c).Width).Distinct().ToList()
                If w.Count = 1 Then Return w(0)
                Return Nothing
            End Get
            Set(value As Object)
                Dim w = CDbl(value)
                For Each c In ColumnNumbers()
                    XL.Column(c).Width = w
                Next
                Changed()
            End Set
        End Property

        ''' <summary>Hidden rows (for a range of whole rows) or columns (whole columns), as Excel allows.</summary>
        Public Property Hidden As Object
            Get
                If First.IsEntireColumns AndAlso Not First.IsEntireRows Then Return m_Areas.All(Function(a) m_Sheet.ColumnsAllHidden(a.C1, a.C2))
                If First.IsEntireRows OrElse m_Mode = RangeMode.Rows Then Return m_Areas.All(Function(a) m_Sheet.RowsAllHidden(a.R1, a.R2))
                If m_Mode = RangeMode.Columns Then Return m_Areas.All(Function(a) m_Sheet.ColumnsAllHidden(a.C1, a.C2))
                Throw New COMException("Unable to get the Hidden property of the Range class (not whole rows or columns).")
            End Get
            Set(value As Object)
                Dim hide = CBool(value)
                Dim byColumns = (First.IsEntireColumns AndAlso Not First.IsEntireRows) OrElse m_Mode = RangeMode.Columns
                Dim byRows = First.IsEntireRows OrElse m_Mode = RangeMode.Rows
                If byColumns Then
                    For Each a In m_Areas
                        m_Sheet.SetColumnsHidden(a.C1, a.C2, hide)
                    Next
                ElseIf byRows Then
                    For Each a In m_Areas
                        m_Sheet.SetRowsHidden(a.R1, a.R2, hide)
                    Next
                Else
                    Throw New COMException("Unable to set the Hidden property of the Range class (not whole rows or columns).")
                End If
                Changed()
            End Set
        End Property

        ''' <summary>Outline group of the rows (whole rows or a Rows collection) or columns.</summary>
        Public Function Group(Optional Start As Object = Nothing, Optional [End] As Object = Nothing, Optional By As Object = Nothing, Optional Periods As Object = Nothing) As Object
            For Each a In m_Areas
                If (a.IsEntireColumns AndAlso Not a.IsEntireRows) OrElse m_Mode = RangeMode.Columns Then
                    XL.Columns(a.C1, a.C2).Group()
                Else
                    XL.Rows(a.R1, a.R2).Group()
                End If
            Next
            Changed()
            Return True
        End Function

        Public Function Ungroup() As Object
            For Each a In m_Areas
                If (a.IsEntireColumns AndAlso Not a.IsEntireRows) OrElse m_Mode = RangeMode.Columns Then
                    XL.Columns(a.C1, a.C2).Ungroup()
                Else
                    XL.Rows(a.R1, a.R2).Ungroup()
                End If
            Next
            Changed()
            Return True
        End Function

        Public ReadOnly Property OutlineLevel As Object
            Get
                If m_Mode = RangeMode.Columns OrElse (First.IsEntireColumns AndAlso Not First.IsEntireRows) Then Return XL.Column(First.C1).OutlineLevel + 1
                Return XL.Row(First.R1).OutlineLevel + 1
            End Get
        End Property

        Public Function AutoFit() As Object
            Try
                For Each a In m_Areas
                    ' A range that is neither a Rows collection nor whole rows fits its columns
                    ' here, and any failure is swallowed. Excel raises an error for AutoFit on
                    ' plain cells that are not whole rows or columns.
                    If m_Mode = RangeMode.Rows Then XL.Rows(a.R1, a.R2).AdjustToContents() Else XL.Columns(a.C1, a.C2).AdjustToContents()
                Next
            Catch ex As Exception
                ' fitting measures text with the fonts of the machine; without them the widths stay as they are
            End Try
            Return True
        End Function

        ' geometry in points: rows from their heights, columns from their widths (Excel: width in characters * 7 + 5 px)
        Friend Shared Function ColumnPoints(w As Double) As Double
            Return Math.Round((w * 7 + 5) * 0.75, 2)
        End Function

        Private Function RowsPoints(fromRow As Integer, toRow As Integer) As Double
            If toRow < fromRow Then Return 0
            If toRow - fromRow > 5000 Then Return (toRow - fromRow + 1) * XL.RowHeight
            Dim s As Double = 0
            For r = fromRow To toRow
                If Not m_Sheet.RowIsHidden(r) Then s += XL.Row(r).Height
            Next
            Return s
        End Function

        Private Function ColsPoints(fromCol As Integer, toCol As Integer) As Double
            If toCol < fromCol Then Return 0
            Dim s As Double = 0
            For c = fromCol To toCol
                If Not m_Sheet.ColumnIsHidden(c) Then s += ColumnPoints(XL.Column(c).Width)
            Next
            Return s
        End Function

        Public ReadOnly Property Left As Object
            Get
                Return ColsPoints(1, First.C1 - 1)
            End Get
        End Property

        Public ReadOnly Property Top As Object
            Get
                Return RowsPoints(1, First.R1 - 1)
            End Get
        End Property

        Public ReadOnly Property Width As Object
            Get
                Return ColsPoints(First.C1, First.C2)
            End Get
        End Property

        Public ReadOnly Property Height As Object
            Get
                Return RowsPoints(First.R1, First.R2)
            End Get
        End Property

        ' ---------------------------------------------------------------- editing

        Public Function Clear() As Object
            For Each a In m_Areas
                XLRange(a).Clear(XLClearOptions.All)
            Next
            Changed()
            Return True
        End Function

        Public Function ClearContents() As Object
            For Each a In m_Areas
                XLRange(a).Clear(XLClearOptions.Contents)
            Next
            Changed()
            Return True
        End Function

        Public Function ClearFormats() As Object
            For Each a In m_Areas
                XLRange(a).Clear(XLClearOptions.AllFormats)
            Next
            Changed()
            Return True
        End Function

        ''' <summary>Insert cells: whole rows / columns, or cells shifted down (xlShiftDown) or right (xlShiftToRight).</summary>
        Public Function Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing) As Object
            ' CopyOrigin is ignored, unlike Excel, which uses it to pick whose formatting the new
            ' cells take.
            For Each a In m_Areas
                If a.IsEntireRows OrElse m_Mode = RangeMode.Rows AndAlso a.IsEntireRows Then
                    XL.Row(a.R1).InsertRowsAbove(a.Rows)
                ElseIf a.IsEntireColumns Then
                    XL.Column(a.C1).InsertColumnsBefore(a.Cols)
                Else
                    Dim down = If(IsOmitted(Shift), a.Cols >= a.Rows, CInt(Shift) = XlInsertShiftDirection.xlShiftDown)
                    If down Then XLRange(a).InsertRowsAbove(a.Rows) Else XLRange(a).InsertColumnsBefore(a.Cols)
                End If
            Next
            Changed()
            Return True
        End Function

        Public Function Delete(Optional Shift As Object = Nothing) As Object
            For Each a In m_Areas.OrderByDescending(Function(x) x.R1).ThenByDescending(Function(x) x.C1)
                If a.IsEntireRows Then
                    XL.Rows(a.R1, a.R2).Delete()
                ElseIf a.IsEntireColumns Then
                    XL.Columns(a.C1, a.C2).Delete()
                Else
                    Dim up = If(IsOmitted(Shift), a.Cols >= a.Rows, CInt(Shift) = XlDeleteShiftDirection.xlShiftUp)
                    XLRange(a).Delete(If(up, XLShiftDeletedCells.ShiftCellsUp, XLShiftDeletedCells.ShiftCellsLeft))
                End If
            Next
            Changed()
            Return True
        End Function

        ''' <summary>Copy with a Destination copies values, formulas and formats there; without one it goes to the clipboard.</summary>
        Public Function Copy(Optional Destination As Object = Nothing) As Object
            If IsOmitted(Destination) Then
                Global.Microsoft.Office.Core.OfficeClipboard.SetContent(Me, False)
                App.CutCopyMode = XlCutCopyMode.xlCopy
                Return True
            End If
            Dim dest = CType(Destination, Range)
            PasteInto(dest, XlPasteType.xlPasteAll, False)
            Return True
        End Function

        Public Function Cut(Optional Destination As Object = Nothing) As Object
            If IsOmitted(Destination) Then
                Global.Microsoft.Office.Core.OfficeClipboard.SetContent(Me, False)
                App.CutCopyMode = XlCutCopyMode.xlCut
                Return True
            End If
            ' With a Destination this pastes everything and then clears the source range. Excel
            ' instead moves the cells and adjusts the formulas that refer to them.
            PasteInto(CType(Destination, Range), XlPasteType.xlPasteAll, False)
            Clear()
            Return True
        End Function

        Public Function CopyPicture(Optional Appearance As XlPictureAppearance = XlPictureAppearance.xlScreen, Optional Format As XlCopyPictureFormat = XlCopyPictureFormat.xlPicture) As Object
            ' Appearance and Format are ignored here, while Excel renders the picture according to
            ' them.
            Global.Microsoft.Office.Core.OfficeClipboard.SetContent(Me, True, RenderPicture())
            Return True
        End Function

        ''' <summary>Copies this range's cells onto dest (its top-left cell anchors the block).</summary>
        Friend Sub PasteInto(dest As Range, what As XlPasteType, transpose As Boolean, Optional skipBlanks As Boolean = False)
            Dim src = First
            Dim d = dest.First
            For r = 0 To src.Rows - 1
                For c = 0 To src.Cols - 1
                    Dim sc = Cell(src.R1 + r, src.C1 + c)
                    If skipBlanks AndAlso sc.IsEmpty() Then Continue For
                    Dim tr = If(transpose, c, r), tc = If(transpose, r, c)
                    If d.R1 + tr > MaxRows OrElse d.C1 + tc > MaxCols Then Continue For
                    Dim dc = dest.XL.Cell(d.R1 + tr, d.C1 + tc)
                    Select Case what
                        Case XlPasteType.xlPasteValues
                            WriteCell(dc, FromXL(sc.Value, True))
                        Case XlPasteType.xlPasteValuesAndNumberFormats
                            WriteCell(dc, FromXL(sc.Value, True))
                            dc.Style.NumberFormat.Format = sc.Style.NumberFormat.Format
                        Case XlPasteType.xlPasteFormats
                            dc.Style = sc.Style
                        Case XlPasteType.xlPasteFormulas
                            If sc.HasFormula Then dc.FormulaR1C1 = sc.FormulaR1C1 Else WriteCell(dc, FromXL(sc.Value, True))
                        Case XlPasteType.xlPasteColumnWidths
                            ' below
                        Case Else
                            dc.CopyFrom(sc)
                    End Select
                Next
            Next
            If what = XlPasteType.xlPasteColumnWidths OrElse what = XlPasteType.xlPasteAll Then
                If what = XlPasteType.xlPasteColumnWidths Then
                    For c = 0 To src.Cols - 1
                        dest.XL.Column(d.C1 + c).Width = XL.Column(src.C1 + c).Width
                    Next
                End If
            End If
            dest.m_Sheet.Workbook.Saved = False
        End Sub

        Public Function PasteSpecial(Optional Paste As XlPasteType = XlPasteType.xlPasteAll, Optional Operation As XlPasteSpecialOperation = XlPasteSpecialOperation.xlPasteSpecialOperationNone, Optional SkipBlanks As Object = Nothing, Optional Transpose As Object = Nothing) As Object
            Dim src = TryCast(Global.Microsoft.Office.Core.OfficeClipboard.Content, Range)
            If src Is Nothing OrElse Global.Microsoft.Office.Core.OfficeClipboard.AsPicture Then
                Throw New COMException("PasteSpecial method of Range class failed (no cells on the clipboard).")
            End If
            Dim tr = Not IsOmitted(Transpose) AndAlso CBool(Transpose)
            ' Operation is ignored, so the cells are always overwritten. Excel instead adds,
            ' subtracts, multiplies or divides the clipboard values into the destination when an
            ' operation is given.
            src.PasteInto(Me, Paste, tr, Not IsOmitted(SkipBlanks) AndAlso CBool(SkipBlanks))
            ' the pasted block is left selected, as in Excel
            Dim s = src.First, d = First
            Dim nr = If(tr, s.Cols, s.Rows), nc = If(tr, s.Rows, s.Cols)
            Dim block As New Range(m_Sheet, New XlArea(d.R1, d.C1, Math.Min(MaxRows, d.R1 + nr - 1), Math.Min(MaxCols, d.C1 + nc - 1)))
            block.Select()
            Return True
        End Function

        Public Function [Select]() As Object
            m_Sheet.Activate()
            App.SetSelection(Me, m_Sheet)
            Return True
        End Function

        Public Function Activate() As Object
            Return [Select]()
        End Function

        ' ---------------------------------------------------------------- searching

        Public Function Find(What As Object, Optional After As Object = Nothing, Optional LookIn As Object = Nothing, Optional LookAt As Object = Nothing, Optional SearchOrder As Object = Nothing, Optional SearchDirection As XlSearchDirection = XlSearchDirection.xlNext, Optional MatchCase As Object = Nothing, Optional MatchByte As Object = Nothing, Optional SearchFormat As Object = Nothing) As Range
            Dim target = Convert.ToString(What, Globalization.CultureInfo.CurrentCulture)
            ' Omitted LookIn, LookAt and SearchOrder fall back to formulas, part match and by rows
            ' on every call. Excel keeps the settings of the last Find or Find dialog. MatchByte
            ' and SearchFormat are ignored here.
            Dim whole = Not IsOmitted(LookAt) AndAlso CInt(LookAt) = XlLookAt.xlWhole
            Dim caseSens = Not IsOmitted(MatchCase) AndAlso CBool(MatchCase)
            Dim byCols = Not IsOmitted(SearchOrder) AndAlso CInt(SearchOrder) = XlSearchOrder.xlByColumns
            Dim inValues = Not IsOmitted(LookIn) AndAlso CInt(LookIn) = XlFindLookIn.xlValues
            Dim cells As New List(Of Tuple(Of Integer, Integer))
            For Each a In m_Areas
                Dim b = Clip(a)
                If byCols Then
                    For c = b.C1 To b.C2
                        For r = b.R1 To b.R2
                            cells.Add(Tuple.Create(r, c))
                        Next
                    Next
                Else
                    For r = b.R1 To b.R2
                        For c = b.C1 To b.C2
                            cells.Add(Tuple.Create(r, c))
                        Next
                    Next
                End If
            Next
            If cells.Count = 0 Then Return Nothing
            If SearchDirection = XlSearchDirection.xlPrevious Then cells.Reverse()
            ' start after the After cell (by default the first cell, so the search begins with the second), wrapping round
            Dim start = 0
            If Not IsOmitted(After) Then
                Dim ar = CType(After, Range)
                Dim idx = cells.FindIndex(Function(t) t.Item1 = ar.Row AndAlso t.Item2 = ar.Column)
                If idx >= 0 Then start = idx
            ElseIf SearchDirection = XlSearchDirection.xlPrevious Then
                start = cells.Count - 1
            End If
            Dim rx As New Global.System.Text.RegularExpressions.Regex(WildcardPattern(target, whole),
                If(caseSens, Global.System.Text.RegularExpressions.RegexOptions.None, Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase) Or Global.System.Text.RegularExpressions.RegexOptions.Singleline)
            For k = 1 To cells.Count
                Dim t = cells((start + k) Mod cells.Count)
                Dim cl = Cell(t.Item1, t.Item2)
                If cl.IsEmpty() Then Continue For
                Dim text As String
                If Not inValues AndAlso cl.HasFormula Then
                    text = "=" & cl.FormulaA1
                Else
                    text = Convert.ToString(CellValue(t.Item1, t.Item2, True), Globalization.CultureInfo.CurrentCulture)
                End If
                If rx.IsMatch(text) Then
                    Return New Range(m_Sheet, New XlArea(t.Item1, t.Item2, t.Item1, t.Item2))
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>Find's wildcards: * any text, ? one character, ~ takes the next character as it is.</summary>
        Private Shared Function WildcardPattern(target As String, whole As Boolean) As String
            Dim sb As New Global.System.Text.StringBuilder()
            Dim i = 0
            While i < target.Length
                Dim ch = target(i)
                If ch = "~"c AndAlso i + 1 < target.Length Then
                    i += 1
                    sb.Append(Global.System.Text.RegularExpressions.Regex.Escape(target(i).ToString()))
                ElseIf ch = "*"c Then
                    sb.Append(".*")
                ElseIf ch = "?"c Then
                    sb.Append(".")
                Else
                    sb.Append(Global.System.Text.RegularExpressions.Regex.Escape(ch.ToString()))
                End If
                i += 1
            End While
            Return If(whole, "\A" & sb.ToString() & "\z", sb.ToString())
        End Function

        Public Function SpecialCells(Type As XlCellType, Optional Value As Object = Nothing) As Range
            Dim res As New List(Of XlArea)
            Select Case Type
                Case XlCellType.xlCellTypeLastCell
                    Dim last = XL.LastCellUsed(XLCellsUsedOptions.All)
                    Dim r = If(last Is Nothing, 1, last.Address.RowNumber), c = If(last Is Nothing, 1, last.Address.ColumnNumber)
                    Return New Range(m_Sheet, New XlArea(r, c, r, c))
                Case XlCellType.xlCellTypeVisible
                    For Each a In m_Areas
                        Dim rowRuns = Runs(a.R1, a.R2, Function(r) m_Sheet.RowIsHidden(r), a.IsEntireColumns)
                        Dim colRuns = Runs(a.C1, a.C2, Function(c) m_Sheet.ColumnIsHidden(c), False)
                        For Each rr In rowRuns
                            For Each cc In colRuns
                                res.Add(New XlArea(rr.Item1, cc.Item1, rr.Item2, cc.Item2))
                            Next
                        Next
                    Next
                Case Else
                    For Each p In CellPositions()
                        Dim cl = Cell(p.Item1, p.Item2)
                        Dim take As Boolean
                        Select Case Type
                            ' The Value argument is ignored, so every formula or constant cell is
                            ' taken. Excel filters these by xlNumbers, xlTextValues, xlLogical and
                            ' xlErrors.
                            Case XlCellType.xlCellTypeFormulas : take = cl.HasFormula
                            Case XlCellType.xlCellTypeConstants : take = Not cl.HasFormula AndAlso Not cl.IsEmpty()
                            Case XlCellType.xlCellTypeBlanks : take = cl.IsEmpty()
                            Case XlCellType.xlCellTypeComments : take = cl.HasComment
                            Case Else : take = False
                        End Select
                        If take Then res.Add(New XlArea(p.Item1, p.Item2, p.Item1, p.Item2))
                    Next
            End Select
            If res.Count = 0 Then Throw New COMException("No cells were found.")
            Return New Range(m_Sheet, res)
        End Function

        ' runs of visible positions from..to; the tail past the used part of a whole column is one run
        Private Function Runs(fromI As Integer, toI As Integer, hidden As Func(Of Integer, Boolean), capRows As Boolean) As List(Of Tuple(Of Integer, Integer))
            Dim res As New List(Of Tuple(Of Integer, Integer))
            Dim scanTo = toI
            If capRows Then
                Dim last = XL.LastRowUsed(XLCellsUsedOptions.All)
                scanTo = Math.Min(toI, If(last Is Nothing, 0, last.RowNumber()) + 1000)
            End If
            Dim runStart = -1
            For i = fromI To scanTo
                If Not hidden(i) Then
                    If runStart < 0 Then runStart = i
                ElseIf runStart >= 0 Then
                    res.Add(Tuple.Create(runStart, i - 1)) : runStart = -1
                End If
            Next
            If scanTo < toI AndAlso Not hidden(scanTo + 1) Then
                If runStart < 0 Then runStart = scanTo + 1
                res.Add(Tuple.Create(runStart, toI))
            ElseIf runStart >= 0 Then
                res.Add(Tuple.Create(runStart, scanTo))
            End If
            Return res
        End Function

        ' ---------------------------------------------------------------- comments (notes)

        Public Function AddComment(Optional Text As Object = Nothing) As Comment
            Dim cl = Cell(First.R1, First.C1)
            If cl.HasComment Then Throw New COMException("Application-defined or object-defined error (the cell has a comment).")
            Dim cm = cl.CreateComment()
            If Not IsOmitted(Text) Then cm.AddText(CStr(Text))
            Changed()
            Return New Comment(Me)
        End Function

        Public ReadOnly Property Comment As Comment
            Get
                If Not Cell(First.R1, First.C1).HasComment Then Return Nothing
                Return New Comment(New Range(m_Sheet, New XlArea(First.R1, First.C1, First.R1, First.C1)))
            End Get
        End Property

        Public Function ClearComments() As Object
            For Each p In CellPositions()
                Dim cl = Cell(p.Item1, p.Item2)
                If cl.HasComment Then cl.Clear(XLClearOptions.Comments)
            Next
            Changed()
            Return True
        End Function

        ' ---------------------------------------------------------------- pivot tables, export

        Public ReadOnly Property PivotTable As PivotTable
            Get
                For Each pt In m_Sheet.PivotTableList()
                    Dim tr = pt.TableRange1.First
                    If First.R1 >= tr.R1 AndAlso First.R1 <= tr.R2 AndAlso First.C1 >= tr.C1 AndAlso First.C1 <= tr.C2 Then Return pt
                Next
                Throw New COMException("Unable to get the PivotTable property of the Range class.")
            End Get
        End Property

        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing, Optional FixedFormatExtClassPtr As Object = Nothing)
            ' Type and every argument after Filename are ignored here. Excel honours them, for
            ' example writing XPS for xlTypeXPS and opening the file after publishing when
            ' OpenAfterPublish is True.
            PdfWriter.WriteRanges(CStr(Filename), {Me})
        End Sub

        Public Overrides Function ToString() As String
            Return SheetAddress
        End Function
    End Class

    Public Class Areas
        Implements IEnumerable
        Private ReadOnly m_Range As Range

        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Range.m_Areas.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As Range
            Get
                Return New Range(m_Range.m_Sheet, m_Range.m_Areas(Index - 1))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Range.m_Areas.Select(Function(a) New Range(m_Range.m_Sheet, a)).ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>A cell's note (Excel's legacy comment).</summary>
    Public Class Comment
        Private ReadOnly m_Cell As Range

        Friend Sub New(cell As Range)
            m_Cell = cell
        End Sub

        Private ReadOnly Property XLComment As IXLComment
            Get
                Return m_Cell.Cell(m_Cell.Row, m_Cell.Column).GetComment()
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Cell
            End Get
        End Property

        ''' <summary>Reads the note's text; given a text, writes it (at Start, over the old text when Overwrite).
        ''' (Excel's first parameter is also called Text, which Visual Basic can't declare here.)</summary>
        Public Function Text(Optional NewText As Object = Nothing, Optional Start As Object = Nothing, Optional Overwrite As Object = Nothing) As String
            If Not IsOmitted(NewText) Then
                Dim c = XLComment
                Dim old = c.Text
                c.ClearText()
                Dim s = CStr(NewText)
                If Not IsOmitted(Start) AndAlso Not (Not IsOmitted(Overwrite) AndAlso CBool(Overwrite)) Then
                    Dim at = Math.Max(0, Math.Min(old.Length, CInt(Start) - 1))
                    s = old.Substring(0, at) & s & old.Substring(at)
                End If
                c.AddText(s)
                m_Cell.m_Sheet.Workbook.Saved = False
            End If
            Return XLComment.Text
        End Function

        Public Property Visible As Boolean
            Get
                Return XLComment.Visible
            End Get
            Set(value As Boolean)
                XLComment.Visible = value
            End Set
        End Property

        Public Property Author As String
            Get
                Return XLComment.Author
            End Get
            Set(value As String)
                XLComment.Author = value
            End Set
        End Property

        Public Sub Delete()
            m_Cell.Cell(m_Cell.Row, m_Cell.Column).Clear(XLClearOptions.Comments)
            m_Cell.m_Sheet.Workbook.Saved = False
        End Sub
    End Class

End Namespace
