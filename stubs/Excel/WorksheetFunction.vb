' Stand-in for Microsoft.Office.Interop.Excel.WorksheetFunction: the worksheet functions the add-in calls
' from code, worked out as Excel's are (COUNTIF and TEXT through ClosedXML's formula engine).
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Class WorksheetFunction
        Private ReadOnly m_App As Application

        Friend Sub New(app As Application)
            m_App = app
        End Sub

        ''' <summary>Rounds half away from zero, as Excel does.</summary>
        Public Function Round(Arg1 As Double, Arg2 As Double) As Double
            Dim f = Math.Pow(10, Math.Truncate(Arg2))
            Return Math.Round(Arg1 * f, MidpointRounding.AwayFromZero) / f
        End Function

        ''' <summary>Rounds toward zero.</summary>
        Public Function RoundDown(Arg1 As Double, Arg2 As Double) As Double
            Dim f = Math.Pow(10, Math.Truncate(Arg2))
            ' the small nudge keeps 2.3*100 = 229.99999999999997 at 230, as Excel (15 digits) sees it
            Dim scaled = Double.Parse((Arg1 * f).ToString("G15", Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
            Return Math.Truncate(scaled) / f
        End Function

        Public Function RoundUp(Arg1 As Double, Arg2 As Double) As Double
            Dim f = Math.Pow(10, Math.Truncate(Arg2))
            Dim scaled = Double.Parse((Arg1 * f).ToString("G15", Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
            Return If(scaled >= 0, Math.Ceiling(scaled), Math.Floor(scaled)) / f
        End Function

        Private Shared Iterator Function Numbers(arg As Object) As IEnumerable(Of Double)
            If IsOmitted(arg) Then Return
            If TypeOf arg Is Range Then
                For Each p In CType(arg, Range).CellPositions()
                    Dim v = CType(arg, Range).CellValue(p.Item1, p.Item2, False)
                    If TypeOf v Is Double Then Yield CDbl(v)
                Next
            ElseIf TypeOf arg Is Array Then
                For Each v In CType(arg, Array)
                    If TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Single OrElse TypeOf v Is Long OrElse TypeOf v Is Decimal Then Yield Convert.ToDouble(v)
                Next
            ElseIf TypeOf arg Is Boolean Then
                Yield If(CBool(arg), 1.0, 0.0)
            Else
                Yield Convert.ToDouble(arg)
            End If
        End Function

        Public Function Max(Arg1 As Object, Optional Arg2 As Object = Nothing, Optional Arg3 As Object = Nothing, Optional Arg4 As Object = Nothing, Optional Arg5 As Object = Nothing, Optional Arg6 As Object = Nothing, Optional Arg7 As Object = Nothing, Optional Arg8 As Object = Nothing, Optional Arg9 As Object = Nothing, Optional Arg10 As Object = Nothing) As Double
            Dim all = {Arg1, Arg2, Arg3, Arg4, Arg5, Arg6, Arg7, Arg8, Arg9, Arg10}.SelectMany(Function(a) Numbers(a)).ToList()
            Return If(all.Count = 0, 0, all.Max())
        End Function

        Public Function Min(Arg1 As Object, Optional Arg2 As Object = Nothing, Optional Arg3 As Object = Nothing, Optional Arg4 As Object = Nothing, Optional Arg5 As Object = Nothing, Optional Arg6 As Object = Nothing, Optional Arg7 As Object = Nothing, Optional Arg8 As Object = Nothing, Optional Arg9 As Object = Nothing, Optional Arg10 As Object = Nothing) As Double
            Dim all = {Arg1, Arg2, Arg3, Arg4, Arg5, Arg6, Arg7, Arg8, Arg9, Arg10}.SelectMany(Function(a) Numbers(a)).ToList()
            Return If(all.Count = 0, 0, all.Min())
        End Function

        ''' <summary>
        ''' Sum takes five arguments here, and Max and Min take ten. Excel's WorksheetFunction
        ''' accepts up to thirty for each.
        ''' </summary>
        Public Function Sum(Arg1 As Object, Optional Arg2 As Object = Nothing, Optional Arg3 As Object = Nothing, Optional Arg4 As Object = Nothing, Optional Arg5 As Object = Nothing) As Double
            Return {Arg1, Arg2, Arg3, Arg4, Arg5}.SelectMany(Function(a) Numbers(a)).Sum()
        End Function

        ''' <summary>COUNTIF(range, criterion) evaluated by ClosedXML on the range's sheet.</summary>
        Public Function CountIf(Arg1 As Range, Arg2 As Object) As Double
            Dim crit As String
            If TypeOf Arg2 Is String Then
                crit = """" & CStr(Arg2).Replace("""", """""") & """"
            ElseIf TypeOf Arg2 Is Range Then
                crit = CType(Arg2, Range).SheetAddress
            Else
                crit = Literal(Arg2)
            End If
            Dim res = Arg1.m_Sheet.XL.Evaluate("COUNTIF(" & Arg1.SheetAddress & "," & crit & ")")
            If Not res.IsNumber Then Throw New COMException("Unable to get the CountIf property of the WorksheetFunction class.")
            Return res.GetNumber()
        End Function

        Public Function IsText(Arg1 As Object) As Boolean
            If TypeOf Arg1 Is Range Then Arg1 = CType(Arg1, Range).Value
            Return TypeOf Arg1 Is String
        End Function

        Public Function IsNumber(Arg1 As Object) As Boolean
            If TypeOf Arg1 Is Range Then Arg1 = CType(Arg1, Range).Value
            Return TypeOf Arg1 Is Double OrElse TypeOf Arg1 Is Integer OrElse TypeOf Arg1 Is Single OrElse TypeOf Arg1 Is Decimal
        End Function

        ''' <summary>TEXT(value, format) with Excel's number formats.</summary>
        Public Function Text(Arg1 As Object, Arg2 As String) As String
            If TypeOf Arg1 Is Range Then Arg1 = CType(Arg1, Range).Value
            If Arg1 Is Nothing Then Arg1 = 0.0
            If TypeOf Arg1 Is String AndAlso Not IsNumeric(Arg1) Then Return CStr(Arg1)
            Dim nf As New ExcelNumberFormat.NumberFormat(Arg2)
            If Not nf.IsValid Then Throw New COMException("Unable to get the Text property of the WorksheetFunction class.")
            Dim v As Object = If(TypeOf Arg1 Is Date, CObj(Arg1), CObj(Convert.ToDouble(Arg1)))
            Return nf.Format(v, Globalization.CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
