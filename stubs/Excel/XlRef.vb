' Stand-in for Excel's A1 reference handling (part of Microsoft.Office.Interop.Excel): parsing and writing
' addresses such as $A$1:$B$2, A:C, 1:3, 'My Sheet'!A1 and [Book1.xlsx]Sheet1!A1, and Excel's error values.
Imports System.Text
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>A rectangle of cells, 1-based, inclusive.</summary>
    Friend Structure XlArea
        Public R1 As Integer, C1 As Integer, R2 As Integer, C2 As Integer
        Public Sub New(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.R1 = Math.Min(r1, r2) : Me.R2 = Math.Max(r1, r2)
            Me.C1 = Math.Min(c1, c2) : Me.C2 = Math.Max(c1, c2)
        End Sub
        Public ReadOnly Property Rows As Integer
            Get
                Return R2 - R1 + 1
            End Get
        End Property
        Public ReadOnly Property Cols As Integer
            Get
                Return C2 - C1 + 1
            End Get
        End Property
        Public ReadOnly Property IsEntireRows As Boolean
            Get
                Return C1 = 1 AndAlso C2 = XlRef.MaxCols
            End Get
        End Property
        Public ReadOnly Property IsEntireColumns As Boolean
            Get
                Return R1 = 1 AndAlso R2 = XlRef.MaxRows
            End Get
        End Property
    End Structure

    Friend Module XlRef
        Public Const MaxRows As Integer = 1048576
        Public Const MaxCols As Integer = 16384

        Public Function ColLetters(col As Integer) As String
            Dim s As String = ""
            While col > 0
                Dim m As Integer = (col - 1) Mod 26
                s = ChrW(65 + m) & s
                col = (col - 1) \ 26
            End While
            Return s
        End Function

        Public Function ColNumber(letters As String) As Integer
            Dim n As Integer = 0
            For Each ch In letters.ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Return 0
                n = n * 26 + (AscW(ch) - 64)
            Next
            Return n
        End Function

        ''' <summary>Parses one area (no sheet part): A1, $A$1:$B$2, A:C, 1:3. Returns False if it is not one.</summary>
        Public Function TryParseArea(text As String, ByRef area As XlArea) As Boolean
            Dim t = text.Trim().Replace("$", "")
            If t.Length = 0 Then Return False
            Dim parts = t.Split(":"c)
            If parts.Length > 2 Then Return False
            Dim r1, c1, r2, c2 As Integer
            If Not TryParseEnd(parts(0), r1, c1) Then Return False
            If parts.Length = 2 Then
                If Not TryParseEnd(parts(1), r2, c2) Then Return False
            Else
                r2 = r1 : c2 = c1
            End If
            ' whole columns (A:C) or whole rows (1:3)
            If r1 = 0 OrElse r2 = 0 Then
                If Not (r1 = 0 AndAlso r2 = 0 AndAlso c1 > 0 AndAlso c2 > 0 AndAlso parts.Length = 2) Then Return False
                r1 = 1 : r2 = MaxRows
            End If
            If c1 = 0 OrElse c2 = 0 Then
                If Not (c1 = 0 AndAlso c2 = 0 AndAlso parts.Length = 2) Then Return False
                c1 = 1 : c2 = MaxCols
            End If
            If r1 > MaxRows OrElse r2 > MaxRows OrElse c1 > MaxCols OrElse c2 > MaxCols Then Return False
            area = New XlArea(r1, c1, r2, c2)
            Return True
        End Function

        ' "B7" -> 7,2; "B" -> 0,2; "7" -> 7,0
        Private Function TryParseEnd(s As String, ByRef row As Integer, ByRef col As Integer) As Boolean
            row = 0 : col = 0
            If s.Length = 0 Then Return False
            Dim i As Integer = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                i += 1
            End While
            Dim letters = s.Substring(0, i), digits = s.Substring(i)
            If letters.Length > 3 Then Return False
            If letters.Length > 0 Then
                col = ColNumber(letters)
                If col = 0 Then Return False
            End If
            If digits.Length > 0 Then
                For Each ch In digits
                    If Not Char.IsDigit(ch) Then Return False
                Next
                If digits.Length > 7 Then Return False
                row = Integer.Parse(digits)
                If row = 0 Then Return False
            End If
            Return letters.Length > 0 OrElse digits.Length > 0
        End Function

        Public Function AreaAddress(a As XlArea, rowAbs As Boolean, colAbs As Boolean) As String
            Dim rp = If(rowAbs, "$", ""), cp = If(colAbs, "$", "")
            If a.IsEntireColumns AndAlso Not a.IsEntireRows Then
                Return cp & ColLetters(a.C1) & ":" & cp & ColLetters(a.C2)
            End If
            If a.IsEntireRows AndAlso Not a.IsEntireColumns Then
                Return rp & a.R1 & ":" & rp & a.R2
            End If
            ' An area spanning the whole sheet passes neither test above, so it comes out here as
            ' $A$1:$XFD$1048576, unlike Excel, where the address of all the cells of a sheet is
            ' $1:$1048576.
            Dim first = cp & ColLetters(a.C1) & rp & a.R1
            If a.R1 = a.R2 AndAlso a.C1 = a.C2 Then Return first
            Return first & ":" & cp & ColLetters(a.C2) & rp & a.R2
        End Function

        ''' <summary>Sheet name as it appears before '!' in a formula: quoted when it holds anything but letters, digits, _ and .</summary>
        Public Function QuoteSheet(name As String) As String
            Dim plain = name.Length > 0 AndAlso Not Char.IsDigit(name(0))
            For Each ch In name
                If Not (Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "."c) Then plain = False
            Next
            If plain AndAlso Not LooksLikeCell(name) Then Return name
            Return "'" & name.Replace("'", "''") & "'"
        End Function

        Private Function LooksLikeCell(name As String) As Boolean
            Dim a As XlArea
            Return TryParseArea(name, a)
        End Function

        ''' <summary>Splits "x,y" at top-level commas (not inside quotes, parentheses or braces).</summary>
        Public Function SplitTop(text As String, sep As Char) As List(Of String)
            Dim res As New List(Of String)
            Dim depth As Integer = 0, inDq As Boolean = False, inSq As Boolean = False
            Dim sb As New StringBuilder()
            For Each ch In text
                If ch = """"c AndAlso Not inSq Then inDq = Not inDq
                If ch = "'"c AndAlso Not inDq Then inSq = Not inSq
                If Not inDq AndAlso Not inSq Then
                    If ch = "("c OrElse ch = "{"c Then depth += 1
                    If ch = ")"c OrElse ch = "}"c Then depth -= 1
                    If ch = sep AndAlso depth = 0 Then
                        res.Add(sb.ToString()) : sb.Clear() : Continue For
                    End If
                End If
                sb.Append(ch)
            Next
            res.Add(sb.ToString())
            Return res
        End Function

        ''' <summary>Splits "[Book]Sheet!A1", "'My Sheet'!A1", "Book.xlsx!Name" into book, sheet and the rest.
        ''' Sheet is Nothing when there is no '!'.</summary>
        Public Sub SplitSheet(ref As String, ByRef book As String, ByRef sheet As String, ByRef rest As String)
            book = Nothing : sheet = Nothing : rest = ref.Trim()
            Dim s = rest
            Dim bang As Integer = -1, inSq As Boolean = False
            For i = 0 To s.Length - 1
                If s(i) = "'"c Then inSq = Not inSq
                If s(i) = "!"c AndAlso Not inSq Then bang = i
            Next
            If bang < 0 Then Return
            Dim left = s.Substring(0, bang).Trim()
            rest = s.Substring(bang + 1).Trim()
            If left.StartsWith("'") AndAlso left.EndsWith("'") AndAlso left.Length >= 2 Then
                left = left.Substring(1, left.Length - 2).Replace("''", "'")
            End If
            If left.StartsWith("[") AndAlso left.Contains("]") Then
                Dim close = left.IndexOf("]"c)
                book = left.Substring(1, close - 1)
                left = left.Substring(close + 1)
            End If
            sheet = left
        End Sub

        ' Excel's error values as they arrive through COM (VT_ERROR as Int32).
        Public Const ErrNull As Integer = -2146826288
        Public Const ErrDiv0 As Integer = -2146826281
        Public Const ErrValue As Integer = -2146826273
        Public Const ErrRef As Integer = -2146826265
        Public Const ErrName As Integer = -2146826259
        Public Const ErrNum As Integer = -2146826252
        Public Const ErrNA As Integer = -2146826246

        Public Function ErrorCode(e As XLError) As Integer
            Select Case e
                Case XLError.NullValue : Return ErrNull
                Case XLError.DivisionByZero : Return ErrDiv0
                Case XLError.IncompatibleValue : Return ErrValue
                Case XLError.CellReference : Return ErrRef
                Case XLError.NameNotRecognized : Return ErrName
                Case XLError.NumberInvalid : Return ErrNum
                Case Else : Return ErrNA
            End Select
        End Function

        ''' <summary>A cell value as Excel hands it out: Double, String, Boolean, Date (Value) or Double (Value2), Nothing, error Int32.</summary>
        Public Function FromXL(v As XLCellValue, datesAsDate As Boolean) As Object
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return v.GetBoolean()
                ' A number always comes back as a Double, even with datesAsDate set, unlike
                ' Excel's Range.Value, which hands out a currency-formatted cell as a Decimal.
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Text : Return v.GetText()
                Case XLDataType.Error : Return ErrorCode(v.GetError())
                Case XLDataType.DateTime
                    If datesAsDate Then Return v.GetDateTime()
                    Return v.GetUnifiedNumber()
                Case XLDataType.TimeSpan
                    If datesAsDate Then Return DateTime.FromOADate(v.GetUnifiedNumber())
                    Return v.GetUnifiedNumber()
            End Select
            Return Nothing
        End Function

        Public Function IsOmitted(o As Object) As Boolean
            Return o Is Nothing OrElse TypeOf o Is System.Reflection.Missing
        End Function

        ''' <summary>A value written into a literal array of a formula: {1,"a",TRUE}.</summary>
        Public Function Literal(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return """"""
            If TypeOf v Is String Then Return """" & CStr(v).Replace("""", """""") & """"
            If TypeOf v Is Boolean Then Return If(CBool(v), "TRUE", "FALSE")
            If TypeOf v Is Date Then Return CDate(v).ToOADate().ToString("R", Globalization.CultureInfo.InvariantCulture)
            If IsNumeric(v) Then Return Convert.ToDouble(v).ToString("R", Globalization.CultureInfo.InvariantCulture)
            Return """" & v.ToString() & """"
        End Function

        ''' <summary>Reads a literal array "{1,2,""a""}" (commas and semicolons) into values.</summary>
        Public Function ParseLiteralArray(text As String) As List(Of Object)
            Dim t = text.Trim()
            If t.StartsWith("=") Then t = t.Substring(1).Trim()
            If t.StartsWith("{") Then t = t.Substring(1)
            If t.EndsWith("}") Then t = t.Substring(0, t.Length - 1)
            Dim res As New List(Of Object)
            If t.Trim().Length = 0 Then Return res
            For Each row In SplitTop(t, ";"c)
                For Each item In SplitTop(row, ","c)
                    res.Add(ParseLiteral(item))
                Next
            Next
            Return res
        End Function

        Public Function ParseLiteral(item As String) As Object
            Dim s = item.Trim()
            If s.StartsWith("""") AndAlso s.EndsWith("""") AndAlso s.Length >= 2 Then Return s.Substring(1, s.Length - 2).Replace("""""", """")
            If s.Equals("TRUE", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("FALSE", StringComparison.OrdinalIgnoreCase) Then Return False
            Dim d As Double
            If Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            If s.Length = 0 Then Return Nothing
            ' Any item that is not a quoted string, TRUE, FALSE or a number comes back as its
            ' text, so an error in an array such as {1,#N/A} gives the String "#N/A" here, unlike
            ' Excel, where that element is an error value.
            Return s
        End Function
    End Module

End Namespace
