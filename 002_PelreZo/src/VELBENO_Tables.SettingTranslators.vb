' Shared helpers that turn small integer setting IDs into Excel number-format strings and Interop
' enum values for styling cells, plus one helper that groups runs of consecutive integers. Each
' translator is a Select Case on the ID. An ID outside the handled range gets a default: the
' caller's format string, solid fill, continuous line, thin weight, or right or bottom alignment.
' An exception is logged, and the function returns a fallback after the Try block. The functions
' keep no state, so they can be called in any order.
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Tables

    ''' <summary>
    ''' Translates the number format ID to a format string
    ''' </summary>
    ''' <param name="FormatID">The number format</param>
    ''' <param name="FormatString">The format as a string</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function NumberFormatTranslator(FormatID As Integer, FormatString As String) As String
        ' IDs 0–2 give thousands-separated numbers with 0, 1 or 2 decimals, 3–5 and 6–8 repeat
        ' those with a quoted literal k or M suffix, and 9–11 give percentages. Chr(34) supplies
        ' the double quotes Excel needs around literal text. The suffix is only text, because the
        ' comma between digits is a separator and not a scaling comma. For example, 1234.56 under
        ' ID 4 shows as 1,234.6k, so the value must already be in thousands.
        Try
            Select Case FormatID
                Case 0
                    Return "#,##0;-#,##0"
                Case 1
                    Return "#,##0.0;-#,##0.0"
                Case 2
                    Return "#,##0.00;-#,##0.00"
                Case 3
                    Return "#,##0" & Chr(34) & "k" & Chr(34) & "; -#,##0" & Chr(34) & "k" & Chr(34)
                Case 4
                    Return "#,##0.0" & Chr(34) & "k" & Chr(34) & "; -#,##0.0" & Chr(34) & "k" & Chr(34)
                Case 5
                    Return "#,##0.00" & Chr(34) & "k" & Chr(34) & "; -#,##0.00" & Chr(34) & "k" & Chr(34)
                Case 6
                    Return "#,##0" & Chr(34) & "M" & Chr(34) & "; -#,##0" & Chr(34) & "M" & Chr(34)
                Case 7
                    Return "#,##0.0" & Chr(34) & "M" & Chr(34) & "; -#,##0.0" & Chr(34) & "M" & Chr(34)
                Case 8
                    Return "#,##0.00" & Chr(34) & "M" & Chr(34) & "; -#,##0.00" & Chr(34) & "M" & Chr(34)
                Case 9
                    Return "#,##0%;-#,##0%"
                ' Excel's % multiplies by 100, so 0.125 under ID 10 shows as 12.5%.
                Case 10
                    Return "#,##0.0%;-#,##0.0%"
                Case 11
                    Return "#,##0.00%;-#,##0.00%"
                Case Else
                    ' An unknown ID returns FormatString unchanged, so a caller can pass its own
                    ' format string with any ID outside 0–11.
                    Return FormatString
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error while translating number format")
        End Try
        ' Reached only after the Catch logs an error, since every Select branch returns.
        Return FormatString
    End Function

    ''' <summary>
    ''' Translates Variance gt tables number format ID to a format string
    ''' </summary>
    ''' <param name="FormatID">The number format</param>
    ''' <param name="FormatString">The format as a string</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function VARNumberFormatTranslator(FormatID As Integer, FormatString As String) As String
        ' Same ID table as NumberFormatTranslator, but the positive section starts with +, so
        ' gains and losses both show a sign. With two sections, zero uses the first one, so 0
        ' under ID 0 displays as +0. Under ID 9, 0.05 displays as +5%.
        Try
            Select Case FormatID
                Case 0
                    Return "+#,##0;-#,##0"
                Case 1
                    Return "+#,##0.0;-#,##0.0"
                Case 2
                    Return "+#,##0.00;-#,##0.00"
                Case 3
                    Return "+#,##0" & Chr(34) & "k" & Chr(34) & ";-#,##0" & Chr(34) & "k" & Chr(34)
                Case 4
                    Return "+#,##0.0" & Chr(34) & "k" & Chr(34) & ";-#,##0.0" & Chr(34) & "k" & Chr(34)
                Case 5
                    Return "+#,##0.00" & Chr(34) & "k" & Chr(34) & ";-#,##0.00" & Chr(34) & "k" & Chr(34)
                Case 6
                    Return "+#,##0" & Chr(34) & "M" & Chr(34) & ";-#,##0" & Chr(34) & "M" & Chr(34)
                Case 7
                    Return "+#,##0.0" & Chr(34) & "M" & Chr(34) & ";-#,##0.0" & Chr(34) & "M" & Chr(34)
                Case 8
                    Return "+#,##0.00" & Chr(34) & "M" & Chr(34) & ";-#,##0.00" & Chr(34) & "M" & Chr(34)
                Case 9
                    Return "+#,##0%;-#,##0%"
                Case 10
                    Return "+#,##0.0%;-#,##0.0%"
                Case 11
                    Return "+#,##0.00%;-#,##0.00%"
                Case Else
                    ' An unknown ID passes the caller's FormatString through unchanged, as in
                    ' NumberFormatTranslator.
                    Return FormatString
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error while translating number format")
        End Try
        Return FormatString
    End Function

    ''' <summary>
    ''' Splits the list, in its given order and without sorting, into runs where each element is
    ''' exactly one more than the one before. For example, [3,4,5,8,9,12] gives
    ''' [[3,4,5],[8,9],[12]]. Duplicates or descending steps start new groups: [2,2] gives
    ''' [[2],[2]]. A Nothing list throws on Count, and the error is logged, so an empty result is
    ''' returned.
    ''' </summary>
    Private Shared Function SplitAdjacentNumbers(numbers As List(Of Integer)) As List(Of List(Of Integer))
        Dim result As New List(Of List(Of Integer))()
        Try
            Dim tempList As New List(Of Integer)()
            For i As Integer = 0 To numbers.Count - 1
                ' i = 0 always opens the first group, so numbers(i - 1) is read only when i is at
                ' least 1.
                If i = 0 OrElse numbers(i) = numbers(i - 1) + 1 Then
                    tempList.Add(numbers(i))
                Else
                    result.Add(tempList)
                    ' A new list is made rather than clearing tempList, because the finished group
                    ' is now referenced from result.
                    tempList = New List(Of Integer) From {numbers(i)}
                End If
            Next

            ' Add the last group to the result
            If tempList.Count > 0 Then
                result.Add(tempList)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error splitting adjacent numbers")
        End Try

        Return result
    End Function

    ''' <summary>
    ''' IDs 0 and 1 both map to a solid fill, and any ID outside 0–18 also falls back to solid.
    ''' </summary>
    Private Shared Function FillPatternTranslator(PatternID As Integer) As Excel.XlPattern
        Try
            Select Case PatternID
                Case 0
                    Return Excel.XlPattern.xlPatternSolid
                Case 1
                    Return Excel.XlPattern.xlPatternSolid
                Case 2
                    Return Excel.XlPattern.xlPatternGray75
                Case 3
                    Return Excel.XlPattern.xlPatternGray50
                Case 4
                    Return Excel.XlPattern.xlPatternGray25
                Case 5
                    Return Excel.XlPattern.xlPatternGray16
                Case 6
                    Return Excel.XlPattern.xlPatternGray8
                Case 7
                    Return Excel.XlPattern.xlPatternHorizontal
                Case 8
                    Return Excel.XlPattern.xlPatternVertical
                Case 9
                    Return Excel.XlPattern.xlPatternDown
                Case 10
                    Return Excel.XlPattern.xlPatternUp
                Case 11
                    Return Excel.XlPattern.xlPatternChecker
                Case 12
                    Return Excel.XlPattern.xlPatternSemiGray75
                Case 13
                    Return Excel.XlPattern.xlPatternLightHorizontal
                Case 14
                    Return Excel.XlPattern.xlPatternLightVertical
                Case 15
                    Return Excel.XlPattern.xlPatternLightDown
                Case 16
                    Return Excel.XlPattern.xlPatternLightUp
                Case 17
                    Return Excel.XlPattern.xlPatternGrid
                Case 18
                    Return Excel.XlPattern.xlPatternCrissCross
                Case Else
                    Return Excel.XlPattern.xlPatternSolid
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error in FillPatternTranslator")
        End Try
        Return Excel.XlPattern.xlPatternSolid
    End Function

    ''' <summary>
    ''' Several IDs share a line style: 1, 6, 11 and 12 are continuous; 3 and 7 are dash-dot-dot; 4
    ''' and 9 are dash-dot; 5 and 10 are dash. They differ only in weight. Passing the same ID to
    ''' BorderWeightTranslator gives, for example, a thin dash for 5 and a medium dash for 10. ID 0
    ''' and negatives fall to continuous.
    ''' </summary>
    Private Shared Function BorderStyleTranslator(BorderStyleID As Integer) As Excel.XlLineStyle
        Try
            Select Case BorderStyleID
                Case 1
                    Return Excel.XlLineStyle.xlContinuous
                Case 2
                    Return Excel.XlLineStyle.xlDot
                Case 3
                    Return Excel.XlLineStyle.xlDashDotDot
                Case 4
                    Return Excel.XlLineStyle.xlDashDot
                Case 5
                    Return Excel.XlLineStyle.xlDash
                Case 6
                    Return Excel.XlLineStyle.xlContinuous
                Case 7
                    Return Excel.XlLineStyle.xlDashDotDot
                Case 8
                    Return Excel.XlLineStyle.xlSlantDashDot
                Case 9
                    Return Excel.XlLineStyle.xlDashDot
                Case 10
                    Return Excel.XlLineStyle.xlDash
                Case 11
                    Return Excel.XlLineStyle.xlContinuous
                Case 12
                    Return Excel.XlLineStyle.xlContinuous
                Case 13
                    Return Excel.XlLineStyle.xlDouble
                Case Else
                    Return Excel.XlLineStyle.xlContinuous
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error in BorderStyleTranslator")
        End Try
        Return Excel.XlLineStyle.xlContinuous
    End Function

    ''' <summary>
    ''' IDs fall into weight bands: 1 is hairline, 2–6 thin, 7–11 medium, 12–13 thick. For example,
    ''' ID 8 gives medium, while 0 or 14 fall back to thin.
    ''' </summary>
    Private Shared Function BorderWeightTranslator(BorderWeightID As Integer) As Excel.XlBorderWeight
        Try
            Select Case BorderWeightID
                Case 1
                    Return Excel.XlBorderWeight.xlHairline
                Case 2, 3, 4, 5, 6
                    Return Excel.XlBorderWeight.xlThin
                Case 7, 8, 9, 10, 11
                    Return Excel.XlBorderWeight.xlMedium
                Case 12, 13
                    Return Excel.XlBorderWeight.xlThick
                Case Else
                    Return Excel.XlBorderWeight.xlThin
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error in BorderWeightTranslator")
        End Try
        Return Excel.XlBorderWeight.xlThin
    End Function

    Private Shared Function HorizontalAlignTranslator(Setting As Integer) As Excel.XlHAlign
        Try
            Select Case Setting
                ' Database Settings --------------------------------------------------
                '   0 = Left
                '   1 = Center
                '   2 = Right

                ' Excel ENums & XLM Formulas -----------------------------------------
                '   xlHAlignLeft - 	-4131
                '   xlHAlignCenter -4108
                '   xlHAlignRight - 4152

                Case 0
                    Return Excel.XlHAlign.xlHAlignLeft
                Case 1
                    Return Excel.XlHAlign.xlHAlignCenter
                ' Every value other than 0 and 1, including 2, negatives and larger numbers,
                ' aligns right.
                Case Else
                    Return Excel.XlHAlign.xlHAlignRight
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error in HorizontalAlignTranslator")
        End Try
        ' After a logged exception the result is right-aligned, matching the Case Else default.
        Return Excel.XlHAlign.xlHAlignRight
    End Function

    Private Shared Function VerticalAlignTranslator(Setting As Integer) As Excel.XlVAlign
        Try
            Select Case Setting
                ' Database Settings --------------------------------------------------
                '   0 = Top
                '   1 = Middle
                '   2 = Bottom

                ' Excel ENums & XLM Formulas -----------------------------------------
                '   xlVAlignBottom = -4107
                '   xlVAlignCenter = -4108
                '   xlVAlignTop = -4160

                Case 0
                    Return Excel.XlVAlign.xlVAlignTop
                Case 1
                    Return Excel.XlVAlign.xlVAlignCenter
                ' Every value other than 0 and 1, including 2 and out-of-range numbers, aligns to
                ' the bottom.
                Case Else
                    Return Excel.XlVAlign.xlVAlignBottom
            End Select
        Catch ex As Exception
            Log.Error(ex, "Error in VerticalAlignTranslator")
        End Try
        ' After a logged exception this returns center, which differs from the bottom alignment
        ' that Case Else gives unknown IDs.
        Return Excel.XlVAlign.xlVAlignCenter
    End Function

End Class
