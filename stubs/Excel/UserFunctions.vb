' Stand-in for Excel's table of add-in worksheet functions (what an XLL adds to Excel when it is loaded): a
' formula that calls one of these names gets its value from the add-in. ClosedXML 0.105 keeps its function
' table internal, so a cell whose formula calls a registered function is worked out here when it is read: each
' such call is made (a reference argument passed as a Range, as Excel passes a reference; any other argument as
' its value) and replaced by its result, and ClosedXML evaluates the rest of the formula. Other cells that refer
' to such a cell get ClosedXML's #NAME?, as ClosedXML does not know the function.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Partial Public Class _Application
        Private ReadOnly m_UserFunctions As New UserFunctions()

        ''' <summary>The add-in worksheet functions this Excel knows; the host adds an add-in's when it loads it.</summary>
        Public ReadOnly Property UserFunctions As UserFunctions
            Get
                Return m_UserFunctions
            End Get
        End Property
    End Class

    ''' <summary>Add-in worksheet functions by name (case does not matter, as in Excel).</summary>
    Public Class UserFunctions
        Private ReadOnly m_Functions As New Dictionary(Of String, Func(Of Object(), Object))(StringComparer.OrdinalIgnoreCase)
        ' a name followed by "(", not preceded by a letter, digit, "_" or "." (so not the tail of another name)
        Private Shared ReadOnly CallStart As New Regex("\G(?<![\w.])([A-Za-z_][\w.]*)\(")

        ''' <summary>Adds (or replaces) a function: it gets the call's arguments and returns the cell's value (an error as its Int32 code).</summary>
        Public Sub Add(Name As String, [Function] As Func(Of Object(), Object))
            m_Functions(Name) = [Function]
        End Sub

        ''' <summary>When the cell's formula calls a registered function, its value worked out here.</summary>
        Friend Function TryEvaluate(sheet As Worksheet, cell As IXLCell, ByRef value As XLCellValue) As Boolean
            If m_Functions.Count = 0 OrElse Not cell.HasFormula Then Return False
            Dim formula = cell.FormulaA1
            Dim rewritten = Rewrite(sheet, formula)
            If rewritten = formula Then Return False
            value = sheet.XL.Evaluate(rewritten)
            Return True
        End Function

        ''' <summary>The formula with each call of a registered function replaced by the literal of its result.</summary>
        Private Function Rewrite(sheet As Worksheet, text As String) As String
            Dim sb As New StringBuilder()
            Dim i = 0
            While i < text.Length
                If text(i) = """"c OrElse text(i) = "'"c Then
                    Dim j = QuoteEnd(text, i)
                    sb.Append(text, i, j - i)
                    i = j
                    Continue While
                End If
                Dim m = CallStart.Match(text, i)
                If m.Success AndAlso m_Functions.ContainsKey(m.Groups(1).Value) Then
                    Dim open = i + m.Length - 1
                    Dim close = CloseParen(text, open)
                    Dim inner = text.Substring(open + 1, close - open - 1)
                    Dim args As New List(Of Object)
                    If inner.Trim().Length > 0 Then
                        For Each a In SplitTop(inner, ","c)
                            args.Add(Argument(sheet, Rewrite(sheet, a)))
                        Next
                    End If
                    sb.Append(ResultLiteral(m_Functions(m.Groups(1).Value)(args.ToArray())))
                    i = close + 1
                    Continue While
                End If
                sb.Append(text(i))
                i += 1
            End While
            Return sb.ToString()
        End Function

        ''' <summary>The position after a quoted text or sheet name starting at i (a doubled quote stays inside).</summary>
        Private Shared Function QuoteEnd(text As String, i As Integer) As Integer
            Dim q = text(i)
            Dim j = i + 1
            While j < text.Length
                If text(j) = q Then
                    If j + 1 < text.Length AndAlso text(j + 1) = q Then
                        j += 2
                        Continue While
                    End If
                    Return j + 1
                End If
                j += 1
            End While
            Return text.Length
        End Function

        Private Shared Function CloseParen(text As String, open As Integer) As Integer
            Dim depth = 0
            Dim j = open
            While j < text.Length
                If text(j) = """"c OrElse text(j) = "'"c Then
                    j = QuoteEnd(text, j)
                    Continue While
                End If
                If text(j) = "("c Then depth += 1
                If text(j) = ")"c Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
                j += 1
            End While
            Throw New COMException("Missing ) in formula: " & text)
        End Function

        ''' <summary>A reference is passed as a Range, an omitted argument as Missing, anything else as its value.</summary>
        Private Shared Function Argument(sheet As Worksheet, text As String) As Object
            Dim t = text.Trim()
            If t.Length = 0 Then Return System.Reflection.Missing.Value
            Dim r As Range = Nothing
            Try
                r = Worksheet.TryResolve(sheet.App, sheet, t)
            Catch ex As Exception
            End Try
            If r IsNot Nothing Then Return r
            Return FromXL(sheet.XL.Evaluate(t), True)
        End Function

        Private Shared Function ResultLiteral(v As Object) As String
            If TypeOf v Is Integer Then
                Select Case CInt(v)
                    Case ErrNull : Return "#NULL!"
                    Case ErrDiv0 : Return "#DIV/0!"
                    Case ErrValue : Return "#VALUE!"
                    Case ErrRef : Return "#REF!"
                    Case ErrName : Return "#NAME?"
                    Case ErrNum : Return "#NUM!"
                    Case ErrNA : Return "#N/A"
                End Select
            End If
            Return Literal(v)
        End Function
    End Class

End Namespace
