Imports NLog
Imports System.Text
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Partial Public Class VELBENO_ChartsMisc
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Rewrites an English number format so its "," and "." follow the separators Excel is using
    ''' now. Text in quotes and escaped characters are left alone.
    ''' </summary>
    Public Class ExcelFormatLocalizer

        ' Main method to localize format strings
        Public Shared Function LocalizeFormatString(ByVal englishFormatString As String) As String
            ' Access ThousandsSeparator and DecimalSeparator directly from Excel.Application
            Dim excelApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' The separators are read from Excel on every call, so a change to Excel's settings
            ' applies to the next string without a restart.
            Dim currentThousandsSeparator As String = excelApp.ThousandsSeparator
            Dim currentDecimalSeparator As String = excelApp.DecimalSeparator

            ' Assuming the English format uses commas as separators
            Const englishThousandsSeparator As String = ","
            Const englishDecimalSeparator As String = "."

            Dim sections As String()
            Dim localizedFormatParts As List(Of String) = New List(Of String)

            ' Split the format string into sections and process each
            sections = SplitFormatIntoSections(englishFormatString)
            ' Each ";" section is processed on its own, and the same ";" joins them back, so the
            ' number and order of sections are kept.
            For Each section In sections
                localizedFormatParts.Add(ProcessSection(section, englishThousandsSeparator, currentThousandsSeparator, englishDecimalSeparator, currentDecimalSeparator))
            Next

            ' Combine the processed sections into the final localized format string
            Return String.Join(";", localizedFormatParts)
        End Function

        ' Splits the format string into sections based on semicolons outside of quotes and brackets
        Private Shared Function SplitFormatIntoSections(ByVal formatString As String) As String()
            Dim sections As New List(Of String)
            Dim currentSection As New StringBuilder()
            Dim insideQuotes As Boolean = False
            Dim insideBrackets As Boolean = False

            For i As Integer = 0 To formatString.Length - 1
                Dim c As Char = formatString(i)

                ' Brackets do not nest. One "]" ends bracket mode, so a ";" between quotes or
                ' inside "[...]" stays in the current section.
                If c = """"c Then
                    ' Toggle the insideQuotes flag when encountering a quote
                    insideQuotes = Not insideQuotes
                ElseIf c = "["c Then
                    ' Indicates the start of a bracketed expression
                    insideBrackets = True
                ElseIf c = "]"c Then
                    ' Indicates the end of a bracketed expression
                    insideBrackets = False
                ElseIf c = ";"c AndAlso Not insideQuotes AndAlso Not insideBrackets Then
                    ' Split the format if we encounter a semicolon outside of quotes and brackets
                    sections.Add(currentSection.ToString())
                    currentSection.Clear()
                    Continue For
                End If

                currentSection.Append(c)
            Next

            ' Add the last section after the final semicolon or if there are no semicolons
            sections.Add(currentSection.ToString())
            Return sections.ToArray()
        End Function

        ' Processes a section of the format string, replacing separators as necessary
        Private Shared Function ProcessSection(ByVal section As String, ByVal englishThousands As String, ByVal currentThousands As String, ByVal englishDecimal As String, ByVal currentDecimal As String) As String
            Dim localizedSection As New StringBuilder()
            Dim insideStringLiteral As Boolean = False
            Dim escapeNextChar As Boolean = False
            Dim lastInsertedCharWasDigitPlaceholder As Boolean = False

            For i As Integer = 0 To section.Length - 1
                Dim c As Char = section(i)

                ' A backslash-escaped character is never localized. "\," keeps its comma even
                ' between placeholders.
                If escapeNextChar Then
                    ' Append the escaped character without processing
                    localizedSection.Append(c)
                    escapeNextChar = False
                ElseIf c = """"c Then
                    ' Toggle the insideStringLiteral flag when encountering a quote
                    insideStringLiteral = Not insideStringLiteral
                    localizedSection.Append(c)
                ElseIf c = "\"c Then
                    ' Mark the next character as escaped and append the escape character
                    escapeNextChar = True
                    localizedSection.Append(c)
                ElseIf Not insideStringLiteral Then
                    Select Case c
                        ' The decimal case comes first, so it would win if both English separators
                        ' were the same character.
                        Case englishDecimal(0) ' Decimal separator check
                            ' A period becomes the local decimal only between a digit placeholder
                            ' and a digit, "#", "?" or "%". With "." for thousands and "," for
                            ' decimals, "#,##0.00" becomes "#.##0,00". A period after text, or at
                            ' the end of a section, stays as typed.
                            If lastInsertedCharWasDigitPlaceholder AndAlso i + 1 < section.Length AndAlso (Char.IsDigit(section(i + 1)) OrElse section(i + 1) = "#"c OrElse section(i + 1) = "?"c OrElse section(i + 1) = "%"c) Then
                                localizedSection.Append(currentDecimal)
                            Else
                                localizedSection.Append(c)
                            End If
                            lastInsertedCharWasDigitPlaceholder = False
                        Case englishThousands(0) ' Thousands separator check
                            ' A comma is swapped only between placeholders. A trailing comma, as
                            ' in "#,", has nothing after it and stays unchanged.
                            If lastInsertedCharWasDigitPlaceholder AndAlso i + 1 < section.Length AndAlso (Char.IsDigit(section(i + 1)) OrElse section(i + 1) = "#"c OrElse section(i + 1) = "?"c) Then
                                localizedSection.Append(currentThousands)
                            Else
                                localizedSection.Append(c)
                            End If
                            lastInsertedCharWasDigitPlaceholder = False
                        Case "#"c, "0"c, "?"c ' Digit placeholders
                            localizedSection.Append(c)
                            lastInsertedCharWasDigitPlaceholder = True
                        Case Else
                            localizedSection.Append(c)
                            ' Digits 1 to 9 keep the placeholder flag, so a run like "0.5" still
                            ' counts as numeric. Any other character clears it.
                            If Not Char.IsDigit(c) Then
                                lastInsertedCharWasDigitPlaceholder = False
                            End If
                    End Select
                Else
                    ' We are inside a string literal, so append the character as-is
                    localizedSection.Append(c)
                End If
            Next

            Return localizedSection.ToString()
        End Function

    End Class

    Public Class VELBENO_ChartFormats
        ''' <summary>
        ''' Maps a stored pattern code to an Office pattern value. The stored codes are positions in
        ''' this list, not Office values, so existing entries must not be renumbered.
        ''' </summary>
        Public Shared Function PatternTranslatorColumns(ByVal PatternID As Integer) As MsoPatternType

            ' Codes 0 and 1, and any code not listed, return 0.
            Dim returnMe As MsoPatternType = CType(0, MsoPatternType)

            Try
                Select Case PatternID
                    Case 0  ' Sets Manual
                    Case 1  ' Sets Automatic
                    Case 2
                        returnMe = CType(15, MsoPatternType) '"LIGHT HORIZONTAL" (Excel Name: 15)
                    Case 3
                        returnMe = CType(13, MsoPatternType) '"LIGHT UP DIAGONAL" (Excel Name: 13)
                    Case 4
                        returnMe = CType(16, MsoPatternType) '"LIGHT VERTICAL" (Excel Name: 16)
                    Case 5
                        returnMe = CType(14, MsoPatternType) '"LIGHT DOWN DIAGONAL" (Excel Name: 14)
                    Case 6
                        returnMe = CType(28, MsoPatternType) '"DARK HORIZONTAL" (Excel Name: 28)
                    Case 7
                        returnMe = CType(32, MsoPatternType) '"DARK UP DIAGONAL" (Excel Name: 32)
                    Case 8
                        returnMe = CType(27, MsoPatternType) '"DARK VERTICAL" (Excel Name: 27)
                    Case 9
                        returnMe = CType(31, MsoPatternType) '"DARK DOWN DIAGONAL" (Excel Name: 31)
                    Case 10
                        returnMe = CType(40, MsoPatternType) '"15 Percent" (Excel Name: 40)
                    Case 11
                        returnMe = CType(46, MsoPatternType) '"30 Percent"  (Excel Name: 46)
                    Case 12
                        returnMe = CType(24, MsoPatternType) '"5 Percent"  (Excel Name: 24)
                    Case 13
                        returnMe = CType(45, MsoPatternType) '"20 Percent" (Excel Name: 45)
                    Case 14
                        returnMe = CType(49, MsoPatternType) '"40 Percent"  (Excel Name: 49)
                    Case 15
                        returnMe = CType(35, MsoPatternType) '"DOTTED DIAMOND" (Excel Name: 35)
                    Case 16
                        returnMe = CType(36, MsoPatternType) '"WIDE DOWNWARD DIAGONAL" (Excel Name: 36)
                    Case 17
                        returnMe = CType(33, MsoPatternType) '"WIDE UPWARD DIAGONAL" (Excel Name: 33)
                    Case 18
                        returnMe = CType(34, MsoPatternType) '"DASHED UPWARD DIAGONAL" (Excel Name: 34)
                    Case 19
                        returnMe = CType(21, MsoPatternType) '"DASHED HORIZONTAL" (Excel Name: 21)
                    Case 20
                        returnMe = CType(22, MsoPatternType) '"DASHED VERTICAL" (Excel Name: 22)
                    Case 21
                        returnMe = CType(30, MsoPatternType) '"DASHED DOWNWARD DIAGONAL" (Excel Name: 30)
                    Case 22
                        returnMe = CType(29, MsoPatternType) '"NARROW VERTICAL" (Excel Name: 29)
                    Case 23
                        returnMe = CType(41, MsoPatternType) '"CHECKER BOARD" (Excel Name: 41)
                    Case 24
                        returnMe = CType(1, MsoPatternType) '"BLACK"  (Excel Name: 1)
                    Case 25
                        returnMe = CType(2, MsoPatternType) '"WHITE" (Excel Name: 2)
                    Case 26
                        returnMe = CType(3, MsoPatternType) '"GRAY 50%"
                    Case 27
                        returnMe = CType(4, MsoPatternType) '"GRAY 75%"
                    Case 28
                        returnMe = CType(5, MsoPatternType) '"GRAY 25%"
                    Case 29
                        returnMe = CType(6, MsoPatternType) '"DARK RED" 
                    Case 30
                        returnMe = CType(7, MsoPatternType) '"RED"
                    Case 31
                        returnMe = CType(8, MsoPatternType) '"ORANGE"
                    Case 32
                        returnMe = CType(9, MsoPatternType) '"LIGHT YELLOW"
                    Case 33
                        returnMe = CType(10, MsoPatternType) '"GREEN"
                    Case 34
                        returnMe = CType(11, MsoPatternType) '"AQUA"
                    Case 35
                        returnMe = CType(12, MsoPatternType) '"BLUE"
                    Case 36
                        returnMe = CType(42, MsoPatternType) '"40 PERCENT" (Excel Name: 42)
                    Case 37
                        returnMe = CType(47, MsoPatternType) '"60 PERCENT" (Excel Name: 47)
                    Case 38
                        returnMe = CType(17, MsoPatternType) '"DIAGONAL BRICK" (Excel Name: 17)
                    Case 39
                        returnMe = CType(37, MsoPatternType) '"HORIZONTAL BRICK" (Excel Name: 37)
                    Case 40
                        returnMe = CType(23, MsoPatternType) '"SMALL DIAMOND" (Excel Name: 23)
                    Case 41
                        returnMe = CType(39, MsoPatternType) '"SHINGLE" (Excel Name: 39)
                    Case 42
                        returnMe = CType(43, MsoPatternType) '"50 percent" (Excel Name: 43)
                    Case 43
                        returnMe = CType(18, MsoPatternType) '"DIVOT" (Excel Name: 18)
                    Case 44
                        returnMe = CType(50, MsoPatternType) '"75 percent" (Excel Name: 50)
                    Case 45
                        returnMe = CType(48, MsoPatternType) '"70 percent" (Excel Name: 48)
                    Case 46
                        returnMe = CType(44, MsoPatternType) '"25 percent" (Excel Name: 44)
                    Case 47
                        returnMe = CType(25, MsoPatternType) '"SMALL CHECKER BOARD" (Excel Name: 25)
                    Case 48
                        returnMe = CType(26, MsoPatternType) '"TRELLIS" (Excel Name: 26)
                    Case 49
                        returnMe = CType(38, MsoPatternType) '"HORIZONTAL BRICK" (Excel Name: 38)
                End Select
            Catch ex As Exception
                Log.Error(ex, "Error in chart PatternTranslator function")
            End Try

            Return returnMe
        End Function

        ''' <summary>
        ''' Maps stored codes 0 to 4 to Office dash styles in the order listed here.
        ''' </summary>
        Public Shared Function LinePatternTranslator(ByVal ID As Integer) As MsoLineDashStyle
            Try
                Select Case ID
                    Case 0 'msoLineSolid
                        Return MsoLineDashStyle.msoLineSolid
                    Case 1 'msoLineSysDot
                        Return MsoLineDashStyle.msoLineSysDot
                    Case 2 'msoLineDash
                        Return MsoLineDashStyle.msoLineDash
                    Case 3 'msoLineDashDot
                        Return MsoLineDashStyle.msoLineDashDot
                    Case 4 'msoLineDashDotDot
                        Return MsoLineDashStyle.msoLineDashDotDot
                End Select
            Catch ex As Exception
                Log.Error(ex, "Error assigning the line pattern")
                Return CType(Nothing, MsoLineDashStyle)
            End Try
        End Function

        ''' <summary>
        ''' Maps stored codes 0 to 4 to Office compound line styles in the order listed here.
        ''' </summary>
        Public Shared Function LineStyleTranslator(ByVal ID As Integer) As MsoLineStyle
            Try
                Select Case ID
                    Case 0
                        Return MsoLineStyle.msoLineSingle
                    Case 1
                        Return MsoLineStyle.msoLineThinThin
                    Case 2
                        Return MsoLineStyle.msoLineThickThin
                    Case 3
                        Return MsoLineStyle.msoLineThinThick
                    Case 4
                        Return MsoLineStyle.msoLineThickBetweenThin
                End Select
            Catch ex As Exception
                Log.Error(ex, "Error assigning the line style")
                Exit Function
            End Try
        End Function
    End Class

    Partial Public Class VELBENO_Formatting

    End Class

    ''' <summary>
    ''' Returns the next free number for generated names in the active workbook. It returns 1 when
    ''' no matching name exists.
    ''' </summary>
    Public Shared Function GenerateName(ByVal prefix As String)

        Dim z As Integer
        Dim iMax As Integer
        Dim xlApp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim xDoc As Workbook = Nothing
        Dim MyNames As Names = Nothing
        Dim MyName As Name = Nothing
        Dim namePosition1 As Integer
        Dim namePosition2 As Integer
        Dim actualNumber As Integer
        Dim currentNumber As Integer = 1

        Try
            xDoc = xlApp.ActiveWorkbook
            MyNames = xDoc.Names
            iMax = MyNames.Count

            For z = 1 To iMax

                MyName = MyNames.Item(z)

                ' Only names starting with VELBENO_Language.Prefix are counted; other workbook names
                ' are skipped.
                If Left(MyName.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then

                    namePosition1 = InStr(1, MyName.Name, "_")
                    namePosition2 = InStr(namePosition1 + 1, MyName.Name, "_")
                    ' The number is the text between the first and second underscore. For a name
                    ' like "Pfx_7_Sales" the underscores are at 4 and 6, Mid takes "7", and the
                    ' result becomes 8.
                    If namePosition2 > 0 AndAlso Integer.TryParse(Mid(MyName.Name, namePosition1 + 1, namePosition2 - namePosition1 - 1), actualNumber) Then

                        ' This keeps one more than the highest number seen, whatever order the names
                        ' come in, so the returned number is not used by any matching name.
                        If actualNumber >= currentNumber Then
                            currentNumber = actualNumber + 1
                        End If
                    End If
                End If

                ' Each Item call hands back a new COM reference, so it is released on every pass.
                VELBENO_COM.Release(MyName)
                MyName = Nothing
            Next

        Catch ex As Exception
            Log.Error(ex, "Error during Named Range number creation.")
        Finally
            VELBENO_COM.Release(MyName)
            VELBENO_COM.Release(MyNames)
            VELBENO_COM.Release(xDoc)
        End Try

        Return currentNumber
    End Function

    ''' <summary>
    ''' Turns a 1-based column number into letters. 1 gives "A", 26 gives "Z", 28 gives "AB". Zero
    ''' or a negative number gives an empty string.
    ''' </summary>
    Public Shared Function GetExcelColumnName(ByVal columnNumber As Integer) As String
        Dim dividend As Integer = columnNumber
        Dim columnName As String = String.Empty
        Dim modulo As Integer
        Try
            While dividend > 0
                ' Subtracting 1 first makes the letters run 1 to 26 with no zero digit. For 28,
                ' (28 - 1) Mod 26 = 1 gives "B".
                modulo = (dividend - 1) Mod 26
                columnName = Convert.ToChar(65 + modulo).ToString() & columnName
                ' dividend - modulo is always 26k + 1, so the division gives k plus 1/26 and CInt
                ' rounds down to k. For 28 this gives 27 / 26 and then 1, which adds "A".
                dividend = CInt((dividend - modulo) / 26)
            End While
        Catch ex As Exception
            Log.Error(ex, "Error during getting column name from number.")
        End Try
        Return columnName
    End Function

End Class
