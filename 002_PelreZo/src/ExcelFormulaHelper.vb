''' <summary>
''' Deletes one argument from a formula string as a whole token, then tidies the separators left
''' behind.
''' </summary>
Public Class ExcelFormulaHelper
    Public Shared Function RemoveArgumentSafely(formula As String, argToRemove As String) As String
        ' The word-character lookarounds stop a partial match, so removing A1 leaves A10 untouched.
        Dim regexPattern As String = "(?<!\w)" & System.Text.RegularExpressions.Regex.Escape(argToRemove) & "(?!\w)"
        Dim result As String = System.Text.RegularExpressions.Regex.Replace(formula, regexPattern, "")
        ' Collapses a run of separators to the first one, so removing B1 from SUM(A1,B1,C1) gives
        ' SUM(A1,C1).
        result = System.Text.RegularExpressions.Regex.Replace(result, "([,;])\s*[,;]+", "$1")
        result = System.Text.RegularExpressions.Regex.Replace(result, "\(\s*[,;]+\s*", "(")
        result = System.Text.RegularExpressions.Regex.Replace(result, "\s*[,;]+\s*\)", ")")
        Return result
    End Function
End Class
