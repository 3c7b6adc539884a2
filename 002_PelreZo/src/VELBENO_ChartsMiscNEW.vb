' Supports chart work in an Excel add-in: numbering workbook names, column letters,
' separator-aware number formats, mapping integer IDs to Office enums, and colouring chart points
' or series. Both chart paths start from the selected chart area or plot area and parse the
' chart's first shape name into a chart type and a base name for defined names. FormatPoint reads
' pipe-delimited records with GetRecordsFromRange, changes them through ApplyHighlighting or
' ApplyFormatting, and writes them back with WriteRecordsToRange. ChangeFormatting writes style
' settings into twelve parallel named ranges, one cell per point, then paints the point from those
' cells. COM objects taken on the way are passed to VELBENO_COM.Release.
#Region "Imports"

Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelRange = Microsoft.Office.Interop.Excel.Range
#End Region ' Imports

''' <summary>
''' Holds only shared members and nested classes; its one piece of shared state is the logger below,
''' which the nested classes also write to because they can reach the outer class's private shared
''' members.
''' </summary>
Public Class VELBENO_ChartsMiscNEW

#Region "My Log"

    ''' <summary>
    ''' One NLog logger created for the outer class; errors from GenerateName, GetExcelColumnName
    ''' and every nested class go through it, so all their log entries carry this class's name.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#End Region ' My Log

#Region "Generate name"

    ''' <summary>
    ''' Searching for undefined Name of series
    ''' </summary>
    ''' <param name="prefix">String, prefix</param>
    ''' <returns>Integer number appropriate for next Input/Calculation/Output </returns>
    Shared Function GenerateName(ByVal [prefix] As String)

        ' Returns the next free number for workbook names that carry VELBENO_Language.Prefix. The
        ' function has no As clause, so the Integer comes back as Object. With no active workbook
        ' the Names access throws, and 1 is returned.
        Dim oXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' Workbook and Names are declared before the Try so the Finally block can release whatever
        ' was obtained, even when the loop throws part way.
        Dim oWB As Excel.Workbook = Nothing
        Dim oNames As Excel.Names = Nothing
        Dim M1, M2, NUM As Integer
        ' Starts at 1, so a workbook with no matching names, or only names whose number part is 0
        ' or unreadable, yields 1; otherwise the result is the highest number found plus one.
        Dim VALUE_ As Integer = 1

        Try
            oWB = oXL.ActiveWorkbook
            oNames = oWB.Names

            ' Names is a 1-based COM collection, hence 1 To Count; each Item(i) is a new reference
            ' that is released at the end of its pass.
            For i = 1 To oNames.Count

                Dim oName As Excel.Name = oNames.Item(i)

                ' Matching uses VELBENO_Language.Prefix.
                If Left(oName.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then

                    ' InStr is 1-based and searches the whole name, not only the part after the
                    ' prefix. For ABC_12_Out, M1 = 4 and M2 = 7, so Mid(name, 5, 2) gives 12. When
                    ' there is no "_" at all, both are 0 and the name counts as 0.
                    M1 = InStr(1, oName.Name, "_")
                    M2 = InStr(M1 + 1, oName.Name, "_")
                    ' NUM is the text between the first and second "_". A name without a second
                    ' "_", or with non-numeric text there, counts as 0 and is passed over, so the
                    ' loop goes on with the remaining names.
                    If M2 <= M1 OrElse Not Integer.TryParse(Mid(oName.Name, M1 + 1, M2 - M1 - 1), NUM) Then NUM = 0

                    ' Keeps a running maximum: names numbered 3, 12 and 7 leave VALUE_ at 13;
                    ' duplicate numbers change nothing.
                    If NUM >= VALUE_ Then
                        VALUE_ = NUM + 1
                    End If

                End If

                ' Released inside the loop, so only one Name reference is held at a time.
                VELBENO_COM.Release(oName)

            Next i

        Catch ex As Exception
            ' A failure part way through is logged, and the number found so far is still returned
            ' because VALUE_ is returned after the Try block.
            Log.Error(ex, "Error during Named Range number creation.")
        Finally
            ' Runs on every path out of the Try; the Application object from AddinModule is not
            ' released here.
            VELBENO_COM.Release(oNames)
            VELBENO_COM.Release(oWB)
        End Try

        Return VALUE_

    End Function

    ''' <summary>
    ''' Converts a 1-based column number to its letters in bijective base 26, where 1 is A, 26 is Z
    ''' and 27 is AA. Zero or a negative number skips the loop and returns an empty string. Example:
    ''' 28 gives modulo 1 (B), then dividend 1 gives A, so AB.
    ''' </summary>
    Public Shared Function GetExcelColumnName(ByVal columnNumber As Integer) As String

        Dim dividend As Integer = columnNumber
        Dim columnName As String = [String].Empty
        Dim modulo As Integer
        Try
            While dividend > 0
                ' Subtracting 1 first maps 1..26 onto 0..25, so a multiple of 26 ends in Z instead
                ' of producing a zero digit: 52 gives 51 Mod 26 = 25, which is Z.
                modulo = (dividend - 1) Mod 26
                ' Letters come out least significant first, so each new one is put in front; 65 is
                ' the character code of A.
                columnName = Convert.ToChar(65 + modulo).ToString() + columnName
                ' dividend - modulo is always 26q + 1, so the division gives q plus 1/26 and CInt
                ' rounds that down to q. For 52: (52 - 25) / 26 = 1.04, CInt gives 1, the next
                ' pass adds A, and the result is AZ.
                dividend = CInt((dividend - modulo) / 26)
            End While
        Catch ex As Exception
            Log.Error(ex, "Error during getting column name from number.")
        End Try

        Return columnName

    End Function

#End Region ' Generate name

#Region "Excel Format Localizer"
    ''' <summary>
    ''' Localizes format strings based on the current Excel culture.
    ''' </summary>
    Public Class ExcelFormatLocalizer
        ''' <summary>
        ''' Localizes the given format string based on the current Excel culture.
        ''' </summary>
        ''' <param name="englishFormatString">The .NET built-in format string in English culture.</param>
        ''' <returns>The localized format string.</returns>
        Public Shared Function LocalizeFormatString(ByVal englishFormatString As String) As String
            ' Rewrites an English-style format string for the separators Excel is using: the
            ' string is cut into ';' sections outside quotes and brackets, each section has its
            ' ',' and '.' replaced where they sit between digit placeholders, and the sections are
            ' joined again. With Excel using '.' for thousands and ',' for decimals, #,##0.00
            ' becomes #.##0,00. The separators are read from the Excel application on each call,
            ' not from the .NET thread culture.
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim currentThousandsSeparator As String = app.ThousandsSeparator
            Dim currentDecimalSeparator As String = app.DecimalSeparator

            ' Split into sections and localize each
            Dim sections As New List(Of String)()
            ' Each section is processed on its own, so a format such as #,##0.00;-#,##0.00 has
            ' both halves converted with the same separators.
            For Each section In SplitFormatIntoSections(englishFormatString)
                sections.Add(ProcessSection(section, ",", currentThousandsSeparator, ".", currentDecimalSeparator))
            Next

            ' Joining with ';' puts back the separators the split removed; empty sections are
            ' kept, so the number of sections does not change.
            Return String.Join(";", sections)
        End Function

        ''' <summary>
        ''' Cuts a format string at each ';' that is outside double quotes and outside square
        ''' brackets; the quote and bracket characters stay in the section text. An empty string
        ''' gives one empty section, and a trailing ';' gives a trailing empty section, so 0;-0;
        ''' yields 0, -0 and an empty string.
        ''' </summary>
        Private Shared Function SplitFormatIntoSections(ByVal formatString As String) As String()
            Dim sections As New List(Of String)()
            Dim current As New System.Text.StringBuilder()
            ' inQuotes flips on every double quote; inBrackets is a plain flag, so the first ']'
            ' ends bracket mode even after several '[' characters.
            Dim inQuotes As Boolean = False
            Dim inBrackets As Boolean = False

            For i As Integer = 0 To formatString.Length - 1
                Dim c As Char = formatString(i)
                ' Only the ';' branch skips the Append, so every other character, including the
                ' quote and bracket characters that change state, is copied into the current
                ' section.
                If c = """"c Then
                    inQuotes = Not inQuotes
                ElseIf c = "["c Then
                    inBrackets = True
                ElseIf c = "]"c Then
                    inBrackets = False
                ElseIf c = ";"c AndAlso Not inQuotes AndAlso Not inBrackets Then
                    sections.Add(current.ToString())
                    current.Clear()
                    Continue For
                End If
                current.Append(c)
            Next

            ' The last section is added after the loop, so there is always at least one section,
            ' even for an empty input.
            sections.Add(current.ToString())
            Return sections.ToArray()
        End Function

        ''' <summary>
        ''' Copies one section and swaps a '.' or ',' for Excel's separator only when it follows a
        ''' digit placeholder (0, # or ?) and is followed by a digit, #, ? or, for the decimal point
        ''' only, %. Escaped characters and text inside double quotes are copied as they are.
        ''' Example: 0.0% becomes 0,0% with a ',' decimal separator, while a comma at the very end
        ''' of the section is left unchanged. Square brackets get no special handling here.
        ''' </summary>
        Private Shared Function ProcessSection(ByVal section As String, ByVal englishThousands As String, ByVal currentThousands As String, ByVal englishDecimal As String, ByVal currentDecimal As String) As String
            Dim result As New System.Text.StringBuilder()
            Dim inQuotes As Boolean = False
            ' escaped covers exactly one character after a backslash and is cleared as soon as
            ' that character is copied.
            Dim escaped As Boolean = False
            ' True right after 0, # or ?, and kept through the digits 1 to 9; any separator or
            ' other non-digit clears it. It decides whether the next separator counts as part of a
            ' number pattern.
            Dim lastCharWasFormat As Boolean = False

            For i As Integer = 0 To section.Length - 1
                Dim c As Char = section(i)

                ' Handle escaped characters
                If escaped Then
                    ' The escaped character is copied even when it is a quote, backslash or
                    ' separator, so \, stays a literal comma.
                    result.Append(c)
                    escaped = False
                    Continue For
                End If

                ' Handle quotes
                If c = """"c Then
                    ' Tested after the escape branch, so \" is copied as a literal quote and does
                    ' not open or close quoted text.
                    inQuotes = Not inQuotes
                    result.Append(c)
                    Continue For
                End If

                ' Handle escape character
                If c = "\"c Then
                    ' The backslash itself is copied, so the escape survives in the localized
                    ' string.
                    escaped = True
                    result.Append(c)
                    Continue For
                End If

                ' Inside quotes, append directly
                If inQuotes Then
                    ' Quoted text such as "kg" or "1.5" is copied without any separator
                    ' replacement.
                    result.Append(c)
                    Continue For
                End If

                ' Process separators and format characters
                Select Case c
                    ' The Case values are the first characters of the English separator strings
                    ' passed in, here '.' and ','. Example: in #,##0.00 the '.' follows 0 and
                    ' precedes 0, so it becomes currentDecimal; in 0.x it stays '.'.
                    Case englishDecimal(0)
                        If lastCharWasFormat AndAlso i + 1 < section.Length AndAlso (Char.IsDigit(section(i + 1)) OrElse section(i + 1) = "#"c OrElse section(i + 1) = "?"c OrElse section(i + 1) = "%"c) Then
                            result.Append(currentDecimal)
                        Else
                            result.Append(c)
                        End If
                        ' Cleared after every separator, so two separators in a row never both
                        ' qualify: in 0,.0 the ',' is followed by '.', stays as written, and
                        ' leaves the '.' with no placeholder before it.
                        lastCharWasFormat = False

                    ' Same rule for the thousands separator, without the % case. In #,##0 the ','
                    ' sits between # and # and is replaced; in 0, at the end of a section it stays
                    ' ','.
                    Case englishThousands(0)
                        If lastCharWasFormat AndAlso i + 1 < section.Length AndAlso (Char.IsDigit(section(i + 1)) OrElse section(i + 1) = "#"c OrElse section(i + 1) = "?"c) Then
                            result.Append(currentThousands)
                        Else
                            result.Append(c)
                        End If
                        lastCharWasFormat = False

                    ' Digit placeholders are copied and arm lastCharWasFormat for the next
                    ' separator.
                    Case "0"c, "#"c, "?"c
                        result.Append(c)
                        lastCharWasFormat = True
                        Continue For

                    Case Else
                        result.Append(c)
                        ' Digits 1 to 9 do not clear the flag, so in 05.0 the '.' is still
                        ' replaced; a leading 1 to 9 never sets it, so in 1.5 the '.' stays.
                        If Not Char.IsDigit(c) Then
                            lastCharWasFormat = False
                        End If
                End Select
            Next

            Return result.ToString()
        End Function
    End Class
#End Region ' Excel Format Localizer

    ''' <summary>
    ''' Maps the integer IDs stored in cells and settings to Office enums for fill patterns, dash
    ''' styles and compound line styles. Unlisted IDs give each enum's default value.
    ''' </summary>
    Public Class VELBENO_ChartFormats

#Region "Pattern Translator for Columns"

        ''' <summary>
        ''' Maps 2..49 to pattern fills in the order of the Case list. ApplyFormatting, which calls
        ''' this class, treats fill pattern 0 as solid and 1 as solid white and only calls Patterned
        ''' for other IDs, so the value returned for 0 and 1 is not applied there.
        ''' </summary>
        Public Shared Function PatternTranslatorColumns(ByVal PatternID As Integer) As MsoPatternType

            ' Initialized to Nothing, which for an enum is its zero value; IDs 0, 1, negatives and
            ' anything above 49 return it unchanged.
            Dim Pattern As MsoPatternType = Nothing

            Try
                Select Case PatternID
                    Case 2
                        Pattern = MsoPatternType.msoPatternDarkDownwardDiagonal
                    Case 3
                        Pattern = MsoPatternType.msoPatternDarkHorizontal
                    Case 4
                        Pattern = MsoPatternType.msoPatternDarkUpwardDiagonal
                    Case 5
                        Pattern = MsoPatternType.msoPatternDarkVertical
                    Case 6
                        Pattern = MsoPatternType.msoPatternDashedDownwardDiagonal
                    Case 7
                        Pattern = MsoPatternType.msoPatternDashedHorizontal
                    Case 8
                        Pattern = MsoPatternType.msoPatternDashedUpwardDiagonal
                    Case 9
                        Pattern = MsoPatternType.msoPatternDashedVertical
                    Case 10
                        Pattern = MsoPatternType.msoPatternDiagonalBrick
                    Case 11
                        Pattern = MsoPatternType.msoPatternDivot
                    Case 12
                        Pattern = MsoPatternType.msoPatternDottedDiamond
                    Case 13
                        Pattern = MsoPatternType.msoPatternDottedGrid
                    Case 14
                        Pattern = MsoPatternType.msoPatternHorizontal
                    Case 15
                        Pattern = MsoPatternType.msoPatternHorizontalBrick
                    Case 16
                        Pattern = MsoPatternType.msoPatternLargeCheckerBoard
                    Case 17
                        Pattern = MsoPatternType.msoPatternLargeConfetti
                    Case 18
                        Pattern = MsoPatternType.msoPatternLargeGrid
                    Case 19
                        Pattern = MsoPatternType.msoPatternLightDownwardDiagonal
                    Case 20
                        Pattern = MsoPatternType.msoPatternLightUpwardDiagonal
                    Case 21
                        Pattern = MsoPatternType.msoPatternNarrowHorizontal
                    Case 22
                        Pattern = MsoPatternType.msoPatternNarrowVertical
                    Case 23
                        Pattern = MsoPatternType.msoPatternOutlinedDiamond
                    Case 24
                        Pattern = MsoPatternType.msoPattern5Percent
                    Case 25
                        Pattern = MsoPatternType.msoPattern10Percent
                    Case 26
                        Pattern = MsoPatternType.msoPattern20Percent
                    Case 27
                        Pattern = MsoPatternType.msoPattern25Percent
                    Case 28
                        Pattern = MsoPatternType.msoPattern30Percent
                    Case 29
                        Pattern = MsoPatternType.msoPattern40Percent
                    Case 30
                        Pattern = MsoPatternType.msoPattern50Percent
                    Case 31
                        Pattern = MsoPatternType.msoPattern60Percent
                    Case 32
                        Pattern = MsoPatternType.msoPattern70Percent
                    Case 33
                        Pattern = MsoPatternType.msoPattern75Percent
                    Case 34
                        Pattern = MsoPatternType.msoPattern80Percent
                    Case 35
                        Pattern = MsoPatternType.msoPattern90Percent
                    Case 36
                        Pattern = MsoPatternType.msoPatternPlaid
                    Case 37
                        Pattern = MsoPatternType.msoPatternShingle
                    Case 38
                        Pattern = MsoPatternType.msoPatternSmallCheckerBoard
                    Case 39
                        Pattern = MsoPatternType.msoPatternSmallConfetti
                    Case 40
                        Pattern = MsoPatternType.msoPatternSmallGrid
                    Case 41
                        Pattern = MsoPatternType.msoPatternSolidDiamond
                    Case 42
                        Pattern = MsoPatternType.msoPatternSphere
                    Case 43
                        Pattern = MsoPatternType.msoPatternTrellis
                    Case 44
                        Pattern = MsoPatternType.msoPatternVertical
                    Case 45
                        Pattern = MsoPatternType.msoPatternWave
                    Case 46
                        Pattern = MsoPatternType.msoPatternWeave
                    Case 47
                        Pattern = MsoPatternType.msoPatternWideDownwardDiagonal
                    Case 48
                        Pattern = MsoPatternType.msoPatternWideUpwardDiagonal
                    Case 49
                        Pattern = MsoPatternType.msoPatternZigZag
                    ' IDs 0 and 1 match a Case but assign nothing, so they return the same default
                    ' as an unlisted ID.
                    Case 0
                    Case 1
                End Select

            Catch ex As Exception
                Log.Error(ex, "Error in chart PatternTranslator function")
            End Try

            ' Assigning to the function name sets the return value, which is returned at End
            ' Function.
            PatternTranslatorColumns = Pattern

        End Function

#End Region ' Pattern Translator for Columns

#Region "LinePatternTranslator"

        ''' <summary>
        ''' Maps 0..4 to the five MsoLineDashStyle members in the Case list, with 0 as the solid
        ''' line; any other ID leaves the enum's default value.
        ''' </summary>
        Public Shared Function LinePatternTranslator(ByVal ID As Integer) As MsoLineDashStyle

            Dim LinePattern As MsoLineDashStyle

            Try
                Select Case ID
                    Case 0
                        LinePattern = MsoLineDashStyle.msoLineSolid
                    Case 1
                        LinePattern = MsoLineDashStyle.msoLineSysDot
                    Case 2
                        LinePattern = MsoLineDashStyle.msoLineDash
                    Case 3
                        LinePattern = MsoLineDashStyle.msoLineDashDot
                    Case 4
                        LinePattern = MsoLineDashStyle.msoLineDashDotDot
                End Select
            Catch ex As Exception
                Log.Error(ex, "Error assigning the line pattern")
            End Try

            LinePatternTranslator = LinePattern

        End Function

#End Region ' LinePatternTranslator

#Region "LineStyleTranslator"

        ''' <summary>
        ''' Maps 0..4 to single, thin-thin, thick-thin, thin-thick and thick-between-thin compound
        ''' lines; other IDs leave the enum's default value.
        ''' </summary>
        Public Shared Function LineStyleTranslator(ByVal ID As Integer) As MsoLineStyle

            Dim LineStyle As MsoLineStyle

            Try
                Select Case ID
                    Case 0
                        LineStyle = MsoLineStyle.msoLineSingle
                    Case 1
                        LineStyle = MsoLineStyle.msoLineThinThin
                    Case 2
                        LineStyle = MsoLineStyle.msoLineThickThin
                    Case 3
                        LineStyle = MsoLineStyle.msoLineThinThick
                    Case 4
                        LineStyle = MsoLineStyle.msoLineThickBetweenThin
                End Select
            Catch ex As Exception
                Log.Error(ex, "Error assigning the line style")
            End Try

            LineStyleTranslator = LineStyle

        End Function

#End Region ' LineStyleTranslator

    End Class

    ''' <summary>
    ''' Reads, edits and writes back per-point format records and paints chart points. A record is a
    ''' 14-field pipe-delimited string kept in one worksheet cell per chart point, in the same order
    ''' as the points; FormatPoint uses that round trip, while ChangeFormatting keeps its state in
    ''' separate named ranges instead.
    ''' </summary>
    Public Class VELBENO_Formatting

        ''' <summary>
        ''' Turns every cell of the range into one FormatClass, row by row. A Nothing range, or one
        ''' whose Value2 is Nothing, returns an empty list.
        ''' </summary>
        Public Shared Function GetRecordsFromRange(ByVal targetRange As Excel.Range) As List(Of FormatClass)

            Dim records As New List(Of FormatClass)

            If targetRange Is Nothing Then Return records

            ' Value2 reads raw cell values without currency or date conversion; for one cell it is
            ' a scalar, for several cells a 2-D Object array.
            Dim rawValue As Object = targetRange.Value2
            ' An empty single cell gives Nothing from Value2 and therefore an empty list.
            If rawValue Is Nothing Then Return records

            If TypeOf rawValue Is Object(,) Then
                Dim values As Object(,) = CType(rawValue, Object(,))
                ' The array Excel returns is 1-based in both dimensions, so the loops run from 1
                ' to GetLength, which gives the count in that dimension.
                For r As Integer = 1 To values.GetLength(0)
                    For col As Integer = 1 To values.GetLength(1)
                        Dim cellValue As Object = values(r, col)
                        ' Blank cells give an empty record, so a record's list index always
                        ' matches its cell position. Records are read row by row, left to right.
                        If cellValue IsNot Nothing Then
                            records.Add(New FormatClass(cellValue.ToString()))
                        Else
                            records.Add(New FormatClass(String.Empty))
                        End If
                    Next
                Next
            Else
                ' A single-cell range gives exactly one record.
                records.Add(New FormatClass(rawValue.ToString()))
            End If

            Return records

        End Function

        ''' <summary>
        ''' Writes records back in row-major order; the range shape decides how many are written.
        ''' Example: a 2 x 3 range with 4 records gets records 0 to 2 in the first row and record 3
        ''' in the first cell of the second row, and the last two cells are cleared.
        ''' </summary>
        Public Shared Sub WriteRecordsToRange(ByVal records As List(Of FormatClass), ByVal targetRange As Excel.Range)

            ' Nothing or an empty list leaves the range untouched rather than clearing it.
            If records Is Nothing OrElse records.Count = 0 OrElse targetRange Is Nothing Then Exit Sub

            Dim rowCount As Integer = targetRange.Rows.Count
            Dim colCount As Integer = targetRange.Columns.Count
            ' The bounds given are upper bounds, so this is a rowCount x colCount array indexed
            ' from 0; Excel accepts a 0-based array for Value2.
            Dim values(rowCount - 1, colCount - 1) As Object
            Dim index As Integer = 0

            For r As Integer = 0 To rowCount - 1
                For col As Integer = 0 To colCount - 1
                    ' Records are written back in the same row-major order as they were read.
                    ' Spare cells are cleared, and records beyond the cell count are dropped.
                    ' A record read from a blank cell and left untouched stays blank.
                    If index < records.Count Then
                        ' ToString rebuilds the 14-field string, so changes made to the record by
                        ' ApplyHighlighting or ApplyFormatting reach the cell.
                        values(r, col) = If(records(index).SwitchHighlight Is Nothing, String.Empty, records(index).ToString())
                        index += 1
                    Else
                        values(r, col) = String.Empty
                    End If
                Next
            Next

            ' All cells are written in a single assignment instead of one call per cell.
            targetRange.Value2 = values

        End Sub

        ''' <summary>
        ''' Highlights or formats the selected chart's series or one of its points and keeps the
        ''' state in record cells. isHighlight picks ApplyHighlighting, otherwise ApplyFormatting
        ''' with Scenario and boolDefault. ID 0 means the whole series, ID 1 and up the 1-based
        ''' point. Series 0 works on up to four front series, Series 1 on one back series. Only
        ''' SMARTCOLUMN, BAR, FOOTHOR, FOOTVER and TORNADO charts are handled, and FOOTHOR and
        ''' FOOTVER get no front series here.
        ''' </summary>
        Public Shared Sub FormatPoint(ByVal isHighlight As Boolean, ByVal ID As Integer, ByVal Series As Integer, Optional ByVal SeriesNameFromCbx As String = "", Optional ByVal HighlightType As String = "POINT", Optional ByVal Scenario As Integer = 1, Optional ByVal boolDefault As Boolean = False, Optional ByVal Reverse As Integer = 3, Optional ByVal ScenVar As Boolean = True, Optional ByVal paramChart As Excel.Chart = Nothing, Optional ByVal isBulkEdit As Boolean = False)

            ' Decided once per call and then used for every series handled, so front series 1 to 4
            ' are switched on or off together.
            Dim newHighlightState As Boolean
            Dim oXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oWB As Excel.Workbook = Nothing
            Dim oActiveSheet As Excel.Worksheet = Nothing
            Dim oSelection As Object = Nothing
            Dim oCalcSheet As Excel.Worksheet = Nothing
            Dim oPoint As Excel.Point = Nothing
            Dim oSeries As Excel.Series = Nothing
            Dim oSeriesCollection As Excel.SeriesCollection = Nothing
            Dim oPoints As Excel.Points = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oNames As Excel.Names = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim oNameFront1 As Excel.Name = Nothing
            Dim oNameFront2 As Excel.Name = Nothing
            Dim oNameFront3 As Excel.Name = Nothing
            Dim oNameFront4 As Excel.Name = Nothing
            Dim oNameBack1 As Excel.Name = Nothing
            Dim oRangeFront1 As Excel.Range = Nothing
            Dim oRangeFront2 As Excel.Range = Nothing
            Dim oRangeFront3 As Excel.Range = Nothing
            Dim oRangeFront4 As Excel.Range = Nothing
            Dim oRangeBack1 As Excel.Range = Nothing
            ' Declared outside the Try so the Catch can put the chart type into its log message;
            ' it stays empty when the failure happens before parsing.
            Dim ChartType As String = ""

            Try
                oWB = oXL.ActiveWorkbook
                oNames = oWB.Names
                oActiveSheet = oXL.ActiveSheet
                ' The selection decides which chart is used; any selection other than a chart area
                ' or plot area makes the method do nothing.
                oSelection = oXL.Selection

                Try
                    ' Worksheets(name) throws when no sheet has that name; the Catch logs it and
                    ' leaves oCalcSheet as Nothing.
                    oCalcSheet = oWB.Worksheets(VELBENO_Language.CalcSheetName)
                Catch ex As Exception
                    Log.Error(ex, "Error during highlighting a point on chart. There is no chart data worksheet.")
                End Try

                ' This Exit Sub is inside the outer Try, so the Finally block still runs and
                ' releases what was taken.
                If oCalcSheet Is Nothing Then Exit Sub

                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then

                    If TypeName(oSelection) = "ChartArea" Then
                        oChartArea = oSelection
                        ' Both ChartArea and PlotArea have the Chart as Parent, so either
                        ' selection leads to the same chart.
                        oChart = oChartArea.Parent
                    Else
                        oPlotArea = oSelection
                        oChart = oPlotArea.Parent
                    End If

                    oShapes = oChart.Shapes
                    ' The chart's first shape is the one whose name is parsed below for chart type
                    ' and base name.
                    If oShapes.Item(1) IsNot Nothing Then
                        oShape = oShapes.Item(1)
                    Else
                        Exit Sub
                    End If

                    ' The highlight colour comes from user settings; its alpha is dropped when it
                    ' is packed with RGB below.
                    Dim highlightColor As Drawing.Color = My.Settings.StyleActiveHighlightColor

                    ' Charts whose first shape name lacks PrefixCht at the start are left alone.
                    If Left(oShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                        ' M1 is the 0-based index of the second '_', M2 of the first '#'. For
                        ' A_3_BAR#2, M1 = 3, M2 = 7 and LEN_STR = 3; Mid is 1-based, so M1 + 2 = 5
                        ' is the character after the second '_' and ChartType is BAR.
                        Dim M1 As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        Dim M2 As Integer = oShape.Name.IndexOf("#")
                        Dim LEN_STR As Integer = M2 - M1 - 1
                        ChartType = Mid(oShape.Name, M1 + 2, LEN_STR)
                        ' The name up to but not including '#', with PrefixCht swapped for Prefix;
                        ' Replace swaps every occurrence in that part. This base plus a suffix
                        ' such as _DATA_FRONT1 names both the record ranges and the series.
                        Dim baseName As String = Replace(Left(oShape.Name, M2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        Dim highlights As New List(Of HighlightClass)

                        If ChartType = "SMARTCOLUMN" Or ChartType = "BAR" Or ChartType = "FOOTHOR" Or ChartType = "FOOTVER" Or ChartType = "TORNADO" Then

                            ' Series 0 collects up to four front series and Series 1 the single
                            ' back series; any other value leaves highlights empty and the loop
                            ' below does nothing.
                            Select Case Series
                                Case 0
                                    If Not (ChartType = "FOOTHOR" Or ChartType = "FOOTVER") Then
                                        Try
                                            ' Each front name is optional: when the name is
                                            ' missing, Item throws and the empty Catch skips that
                                            ' series, so charts with fewer front series still
                                            ' work.
                                            oNameFront1 = oNames.Item(baseName & "_DATA_FRONT1_HIGHLIGHT_BASE")
                                            oRangeFront1 = oNameFront1.RefersToRange
                                            Dim seriesName As String = baseName & "_DATA_FRONT1"
                                            highlights.Add(New HighlightClass With {.SeriesName = seriesName, .DataRange = oRangeFront1})
                                        Catch ex As Exception
                                        End Try

                                        Try
                                            oNameFront2 = oNames.Item(baseName & "_DATA_FRONT2_HIGHLIGHT_BASE")
                                            oRangeFront2 = oNameFront2.RefersToRange
                                            Dim seriesName As String = baseName & "_DATA_FRONT2"
                                            highlights.Add(New HighlightClass With {.SeriesName = seriesName, .DataRange = oRangeFront2})
                                        Catch ex As Exception
                                        End Try

                                        Try
                                            oNameFront3 = oNames.Item(baseName & "_DATA_FRONT3_HIGHLIGHT_BASE")
                                            oRangeFront3 = oNameFront3.RefersToRange
                                            Dim seriesName As String = baseName & "_DATA_FRONT3"
                                            highlights.Add(New HighlightClass With {.SeriesName = seriesName, .DataRange = oRangeFront3})
                                        Catch ex As Exception
                                        End Try

                                        Try
                                            oNameFront4 = oNames.Item(baseName & "_DATA_FRONT4_HIGHLIGHT_BASE")
                                            oRangeFront4 = oNameFront4.RefersToRange
                                            Dim seriesName As String = baseName & "_DATA_FRONT4"
                                            highlights.Add(New HighlightClass With {.SeriesName = seriesName, .DataRange = oRangeFront4})
                                        Catch ex As Exception
                                        End Try
                                    End If
                                ' The single back series is looked up for every chart type in the
                                ' list, FOOTHOR and FOOTVER included.
                                Case 1
                                    Try
                                        oNameBack1 = oNames.Item(baseName & "_DATA_BACK1_HIGHLIGHT_BASE")
                                        oRangeBack1 = oNameBack1.RefersToRange
                                        Dim seriesName As String = baseName & "_DATA_BACK1"
                                        highlights.Add(New HighlightClass With {.SeriesName = seriesName, .DataRange = oRangeBack1})
                                    Catch ex As Exception
                                    End Try
                            End Select

                            ' Set when the first record is read, so the toggle is decided by that
                            ' record alone.
                            Dim isHighlightStateSet As Boolean = False
                            ' RGB packs red + green * 256 + blue * 65536; a setting of (255, 192,
                            ' 0) gives 49407.
                            Dim highlightColorRGB As Long = RGB(highlightColor.R, highlightColor.G, highlightColor.B)

                            oSeriesCollection = oChart.SeriesCollection

                            ' Each entry names one series; an entry whose series is not found in
                            ' the chart is skipped.
                            For Each highlight As HighlightClass In highlights

                                ' The whole record range is read once per series and written back
                                ' once after the changes.
                                Dim records As List(Of FormatClass) = GetRecordsFromRange(highlight.DataRange)
                                Dim seriesName As String = highlight.SeriesName

                                ' Searches from the last series to the first, so when several
                                ' series formulas contain the name, the last one wins. oSeries is
                                ' reset on each miss, so Nothing after the loop means no series
                                ' matched.
                                For k As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(k)
                                    ' A series is identified by its defined name appearing in its
                                    ' SERIES formula text; Contains is a plain substring test.
                                    If oSeries.Formula.Contains(seriesName) Then
                                        oPoints = oSeries.Points
                                        Exit For
                                    End If
                                    oSeries = Nothing
                                Next

                                ' When no series matches, the records are read but not written
                                ' back.
                                If oSeries IsNot Nothing Then

                                    Dim points As New List(Of Excel.Point)
                                    Dim recordIndex As Integer = 0
                                    Dim isSeriesFormat As Boolean = False

                                    ' isSeriesFormat tells the Apply routines to paint the series
                                    ' object instead of a point.
                                    If ID = 0 Then

                                        recordIndex = 0
                                        isSeriesFormat = True

                                        ' The first record stands for the whole series; an empty
                                        ' record list makes this index throw, and the outer Catch
                                        ' logs it and ends the call.
                                        Dim firstRecord As FormatClass = records(recordIndex)

                                        If isHighlight Then
                                            If Not isHighlightStateSet Then
                                                ' Toggle: a record marked 1 is switched off, and any
                                                ' other value, including Nothing from a blank cell,
                                                ' is switched on.
                                                newHighlightState = Not String.Equals(firstRecord.SwitchHighlight, "1", StringComparison.OrdinalIgnoreCase)
                                                isHighlightStateSet = True
                                            End If
                                            ' oPoint is still Nothing here; the gate in
                                            ' ApplyHighlighting accepts that because
                                            ' isSeriesFormat is True.
                                            ApplyHighlighting(isSeriesFormat, oSeries, oPoint, firstRecord, newHighlightState, highlightColorRGB)
                                        Else
                                            ApplyFormatting(isSeriesFormat, oSeries, oPoint, firstRecord, Scenario, boolDefault)
                                        End If

                                        ' Series formatting applies to every record of the series
                                        For Each rec As FormatClass In records
                                            ' The copy runs after the Apply call has already
                                            ' updated firstRecord, so every record in the range
                                            ' ends up with the new switch and colour values.
                                            rec.SwitchHighlight = firstRecord.SwitchHighlight
                                            rec.SwitchCustom = firstRecord.SwitchCustom
                                            rec.DefaultFillColor = firstRecord.DefaultFillColor
                                            rec.DefaultFillPattern = firstRecord.DefaultFillPattern
                                            rec.DefaultBorderColor = firstRecord.DefaultBorderColor
                                            rec.DefaultBorderPattern = firstRecord.DefaultBorderPattern
                                            rec.DefaultBorderStyle = firstRecord.DefaultBorderStyle
                                            rec.DefaultBorderWeight = firstRecord.DefaultBorderWeight
                                            rec.CustomFillColor = firstRecord.CustomFillColor
                                            rec.CustomFillPattern = firstRecord.CustomFillPattern
                                            rec.CustomBorderColor = firstRecord.CustomBorderColor
                                            rec.CustomBorderPattern = firstRecord.CustomBorderPattern
                                            rec.CustomBorderStyle = firstRecord.CustomBorderStyle
                                            rec.CustomBorderWeight = firstRecord.CustomBorderWeight
                                        Next

                                    Else

                                        ' An ID beyond the series' point count adds no point, so
                                        ' nothing is painted, yet the unchanged records are still
                                        ' written back.
                                        If ID >= 1 AndAlso ID <= oPoints.Count Then
                                            points.Add(oPoints.Item(ID))
                                            ' Point IDs are 1-based and records 0-based: point 3
                                            ' uses records(2).
                                            recordIndex = ID - 1
                                        End If

                                        ' For Each reuses the outer oPoint variable; the list
                                        ' holds at most one point.
                                        For Each oPoint In points
                                            Dim rec As FormatClass = records(recordIndex)
                                            If isHighlight Then
                                                If Not isHighlightStateSet Then
                                                    newHighlightState = Not String.Equals(rec.SwitchHighlight, "1", StringComparison.OrdinalIgnoreCase)
                                                    isHighlightStateSet = True
                                                End If
                                                ApplyHighlighting(isSeriesFormat, oSeries, oPoint, rec, newHighlightState, highlightColorRGB)
                                            Else
                                                ApplyFormatting(isSeriesFormat, oSeries, oPoint, rec, Scenario, boolDefault)
                                            End If
                                            ' Each point reference is released right after it is
                                            ' painted.
                                            VELBENO_COM.Release(oPoint)
                                        Next

                                    End If

                                    ' Written back after painting, so the cells hold the switched
                                    ' state that the next call reads for its toggle.
                                    WriteRecordsToRange(records, highlight.DataRange)
                                    VELBENO_COM.Release(oSeries)
                                    ' The data range is released here once its records have been
                                    ' written.
                                    VELBENO_COM.Release(highlight.DataRange)

                                End If

                            Next

                        End If

                    End If

                End If

            Catch ex As Exception
                ' Any COM failure during the work lands here and is logged with the chart type;
                ' the Finally block still runs.
                Log.Error(ex, "Error during highlighting a point on chart: " & ChartType)
            Finally
                ' Release order runs from the innermost objects out to the workbook; variables
                ' that are still Nothing are also passed to Release.
                VELBENO_COM.Release(oRangeBack1)
                VELBENO_COM.Release(oRangeFront4)
                VELBENO_COM.Release(oRangeFront3)
                VELBENO_COM.Release(oRangeFront2)
                VELBENO_COM.Release(oRangeFront1)
                VELBENO_COM.Release(oNameBack1)
                VELBENO_COM.Release(oNameFront4)
                VELBENO_COM.Release(oNameFront3)
                VELBENO_COM.Release(oNameFront2)
                VELBENO_COM.Release(oNameFront1)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(oPlotArea)
                VELBENO_COM.Release(oNames)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(oPoints)
                VELBENO_COM.Release(oSeries)
                VELBENO_COM.Release(oSeriesCollection)
                VELBENO_COM.Release(oPoint)
                VELBENO_COM.Release(oCalcSheet)
                VELBENO_COM.Release(oSelection)
                VELBENO_COM.Release(oActiveSheet)
                VELBENO_COM.Release(oWB)
            End Try

        End Sub

        ''' <summary>
        ''' Applies the style set chosen by Scenario to one point (ID 1 and up) or every point (ID
        ''' 0) of the front (Series 0) or back (Series 1) series, storing the values in twelve
        ''' parallel named ranges before painting. Unlike FormatPoint it also handles COLUMN charts,
        ''' the DIFF series of FOOTHOR and FOOTVER, and single points of absolute variance charts,
        ''' and it accepts a DrawingObjects selection by using paramChart.
        ''' </summary>
        Public Shared Sub ChangeFormatting(ByVal ID As Integer, ByVal Series As Integer, ByVal Scenario As Integer, Optional ByVal Def As Boolean = False, Optional ByVal Reverse As Integer = 3, Optional ByVal ScenVar As Boolean = True, Optional ByVal SeriesNameFromCbx As String = "", Optional ByVal paramChart As Excel.Chart = Nothing, Optional ByVal isBulkEdit As Boolean = False)

            Dim oXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oWB As Excel.Workbook = Nothing
            Dim oActiveSheet As Excel.Worksheet = Nothing
            Dim oSelection As Object = Nothing
            Dim oCalcSheet As Excel.Worksheet = Nothing
            Dim oPoint As Excel.Point = Nothing
            Dim oSeries As Excel.Series = Nothing
            Dim oSeriesCollection As Excel.SeriesCollection = Nothing
            Dim oPoints As Excel.Points = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim oNames As Excel.Names = Nothing
            Dim oNameC As Excel.Name = Nothing
            Dim oNameFillA As Excel.Name = Nothing
            Dim oNameFillR As Excel.Name = Nothing
            Dim oNameFillG As Excel.Name = Nothing
            Dim oNameFillB As Excel.Name = Nothing
            Dim oNameFillPattern As Excel.Name = Nothing
            Dim oRangeC As Excel.Range = Nothing
            Dim oRangeFillA As Excel.Range = Nothing
            Dim oRangeFillR As Excel.Range = Nothing
            Dim oRangeFillG As Excel.Range = Nothing
            Dim oRangeFillB As Excel.Range = Nothing
            Dim oRangeFillPattern As Excel.Range = Nothing
            Dim oCellC As Excel.Range = Nothing
            Dim oCellFillA As Excel.Range = Nothing
            Dim oCellFillR As Excel.Range = Nothing
            Dim oCellFillG As Excel.Range = Nothing
            Dim oCellFillB As Excel.Range = Nothing
            Dim oCellFillPattern As Excel.Range = Nothing
            Dim oNameLineA As Excel.Name = Nothing
            Dim oNameLineR As Excel.Name = Nothing
            Dim oNameLineG As Excel.Name = Nothing
            Dim oNameLineB As Excel.Name = Nothing
            Dim oNameLinePattern As Excel.Name = Nothing
            Dim oNameLineStyle As Excel.Name = Nothing
            Dim oRangeLineA As Excel.Range = Nothing
            Dim oRangeLineR As Excel.Range = Nothing
            Dim oRangeLineG As Excel.Range = Nothing
            Dim oRangeLineB As Excel.Range = Nothing
            Dim oRangeLinePattern As Excel.Range = Nothing
            Dim oRangeLineStyle As Excel.Range = Nothing
            Dim oCellLineA As Excel.Range = Nothing
            Dim oCellLineR As Excel.Range = Nothing
            Dim oCellLineG As Excel.Range = Nothing
            Dim oCellLineB As Excel.Range = Nothing
            Dim oCellLinePattern As Excel.Range = Nothing
            Dim oCellLineStyle As Excel.Range = Nothing
            Dim ChartType As String = ""

            Try
                oWB = oXL.ActiveWorkbook
                oNames = oWB.Names
                oActiveSheet = oXL.ActiveSheet
                oSelection = oXL.Selection

                Try
                    oCalcSheet = oWB.Worksheets(VELBENO_Language.CalcSheetName)
                Catch ex As Exception
                    Log.Error(ex, "Error during highlighting a point on chart. There is no chart data worksheet.")
                End Try

                If oCalcSheet Is Nothing Then Exit Sub

                ' A DrawingObjects selection has no chart to walk up to, so the chart passed in as
                ' paramChart is used instead.
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Or TypeName(oSelection) = "DrawingObjects" Then

                    If TypeName(oSelection) = "ChartArea" Then
                        oChartArea = oSelection
                        oChart = oChartArea.Parent
                    ElseIf TypeName(oSelection) = "PlotArea" Then
                        oPlotArea = oSelection
                        oChart = oPlotArea.Parent
                    ElseIf TypeName(oSelection) = "DrawingObjects" Then
                        oChart = paramChart
                    End If

                    oShapes = oChart.Shapes
                    If oShapes.Item(1) IsNot Nothing Then
                        oShape = oShapes.Item(1)
                    Else
                        Exit Sub
                    End If

                    If Left(oShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                        Dim M1 As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        Dim M2 As Integer = oShape.Name.IndexOf("#")
                        Dim LEN_STR As Integer = M2 - M1 - 1
                        ChartType = Mid(oShape.Name, M1 + 2, LEN_STR)
                        Dim baseName As String = Replace(Left(oShape.Name, M2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' Absolute variance charts are only handled for a single point; with ID 0
                        ' the condition fails and nothing is done.
                        If ChartType = "SMARTCOLUMN" Or ChartType = "COLUMN" Or ChartType = "BAR" Or ChartType = "FOOTHOR" Or ChartType = "FOOTVER" Or ChartType = "TORNADO" Or ((ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS") And ID > 0) Then

                            Dim lineWeight As Double
                            Dim seriesName As String
                            ' An absolute variance point is drawn by the Positive series where its
                            ' _DATA_POSITIVE cell holds a number, else by the Negative one. Only
                            ' a single point is formatted there (ID 0 is not accepted above).
                            Dim varSide As String = ""
                            If ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS" Then
                                oRangeC = oNames.Item(baseName & "_DATA_POSITIVE").RefersToRange
                                ' oRangeC is only borrowed for this test; it is released here and
                                ' set again from oNameC further down.
                                varSide = If(IsNumeric(oRangeC.Item(ID).Value), "_DATA_POSITIVE", "_DATA_NEGATIVE")
                                VELBENO_COM.Release(oRangeC)
                            End If

                            ' -2 is a marker value that sends variance charts to their own Case;
                            ' all other charts branch on Series.
                            Select Case If(varSide = "", Series, -2)
                                Case 0
                                    ' For FOOTHOR and FOOTVER this branch loads no names.
                                    If Not (ChartType = "FOOTHOR" Or ChartType = "FOOTVER") Then
                                        ' Each of the twelve names points at a range with one cell
                                        ' per chart point: C, fill A, R, G, B and pattern P, then
                                        ' border A, R, G, B, line pattern LP and line style LS.
                                        oNameC = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_C")
                                        oNameFillA = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_A")
                                        oNameFillR = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_R")
                                        oNameFillG = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_G")
                                        oNameFillB = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_B")
                                        oNameFillPattern = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_P")
                                        oNameLineA = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_A")
                                        oNameLineR = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_R")
                                        oNameLineG = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_G")
                                        oNameLineB = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_B")
                                        oNameLinePattern = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_LP")
                                        oNameLineStyle = oNames.Item(baseName & "_DATA_FRONT_HIGHLIGHT_BF_LS")
                                    End If
                                Case 1
                                    oNameC = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_C")
                                    oNameFillA = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_A")
                                    oNameFillR = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_R")
                                    oNameFillG = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_G")
                                    oNameFillB = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_B")
                                    oNameFillPattern = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_P")
                                    oNameLineA = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_A")
                                    oNameLineR = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_R")
                                    oNameLineG = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_G")
                                    oNameLineB = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_B")
                                    oNameLinePattern = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_LP")
                                    oNameLineStyle = oNames.Item(baseName & "_DATA_BACK_HIGHLIGHT_BB_LS")
                                Case -2
                                    ' The variance builder's names: fill C..P, outline BF (positive) or BB (negative).
                                    Dim lineTag As String = If(varSide = "_DATA_POSITIVE", "_HIGHLIGHT_BF_", "_HIGHLIGHT_BB_")
                                    oNameC = oNames.Item(baseName & varSide & "_HIGHLIGHT_C")
                                    oNameFillA = oNames.Item(baseName & varSide & "_HIGHLIGHT_A")
                                    oNameFillR = oNames.Item(baseName & varSide & "_HIGHLIGHT_R")
                                    oNameFillG = oNames.Item(baseName & varSide & "_HIGHLIGHT_G")
                                    oNameFillB = oNames.Item(baseName & varSide & "_HIGHLIGHT_B")
                                    oNameFillPattern = oNames.Item(baseName & varSide & "_HIGHLIGHT_P")
                                    oNameLineA = oNames.Item(baseName & varSide & lineTag & "A")
                                    oNameLineR = oNames.Item(baseName & varSide & lineTag & "R")
                                    oNameLineG = oNames.Item(baseName & varSide & lineTag & "G")
                                    oNameLineB = oNames.Item(baseName & varSide & lineTag & "B")
                                    oNameLinePattern = oNames.Item(baseName & varSide & lineTag & "LP")
                                    oNameLineStyle = oNames.Item(baseName & varSide & lineTag & "LS")
                            End Select

                            ' The twelve ranges are fetched once and then indexed per point with
                            ' Item.
                            oRangeC = oNameC.RefersToRange
                            oRangeFillA = oNameFillA.RefersToRange
                            oRangeFillR = oNameFillR.RefersToRange
                            oRangeFillG = oNameFillG.RefersToRange
                            oRangeFillB = oNameFillB.RefersToRange
                            oRangeFillPattern = oNameFillPattern.RefersToRange
                            oRangeLineA = oNameLineA.RefersToRange
                            oRangeLineR = oNameLineR.RefersToRange
                            oRangeLineG = oNameLineG.RefersToRange
                            oRangeLineB = oNameLineB.RefersToRange
                            oRangeLinePattern = oNameLinePattern.RefersToRange
                            oRangeLineStyle = oNameLineStyle.RefersToRange

                            ' The series to paint can differ from the names loaded: FOOTHOR and
                            ' FOOTVER paint the _DATA_DIFF series, variance charts the positive or
                            ' negative series, and the others _DATA_FRONT or _DATA_BACK.
                            seriesName = ""
                            If ChartType = "FOOTHOR" Or ChartType = "FOOTVER" Then
                                seriesName = baseName & "_DATA_DIFF"
                            ElseIf varSide <> "" Then
                                seriesName = baseName & varSide
                            Else
                                Select Case Series
                                    Case 0
                                        seriesName = baseName & "_DATA_FRONT"
                                    Case Else
                                        seriesName = baseName & "_DATA_BACK"
                                End Select
                            End If

                            ' ID 0 walks every point of the matched series and writes its cells
                            ' one by one.
                            If ID = 0 Then

                                oSeriesCollection = oChart.SeriesCollection
                                For k As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(k)
                                    If oSeries.Formula.Contains(seriesName) Then
                                        oPoints = oSeries.Points
                                        Exit For
                                    End If
                                    oSeries = Nothing
                                Next

                                ' Point p and cell p of each range are paired by position, so the
                                ' named ranges run parallel to the series' points.
                                For p As Integer = 1 To oPoints.Count

                                    oPoint = oPoints.Item(p)
                                    oCellC = oRangeC.Item(p)
                                    oCellFillA = oRangeFillA.Item(p)
                                    oCellFillR = oRangeFillR.Item(p)
                                    oCellFillG = oRangeFillG.Item(p)
                                    oCellFillB = oRangeFillB.Item(p)
                                    oCellFillPattern = oRangeFillPattern.Item(p)
                                    oCellLineA = oRangeLineA.Item(p)
                                    oCellLineR = oRangeLineR.Item(p)
                                    oCellLineG = oRangeLineG.Item(p)
                                    oCellLineB = oRangeLineB.Item(p)
                                    oCellLinePattern = oRangeLinePattern.Item(p)
                                    oCellLineStyle = oRangeLineStyle.Item(p)

                                    Dim patternType As MsoPatternType
                                    Dim dashStyle As MsoLineDashStyle
                                    Dim lineStyle As MsoLineStyle

                                    ' The chosen style set is written into the cells first; the
                                    ' painting below reads these cells back, so cells and chart
                                    ' end up with the same values. Scenario values other than 1 to
                                    ' 4 use set 1.
                                    Select Case Scenario
                                        Case 1
                                            oCellFillA.Value = My.Settings.StyleActiveColumnFillColor1.A
                                            oCellFillR.Value = My.Settings.StyleActiveColumnFillColor1.R
                                            oCellFillG.Value = My.Settings.StyleActiveColumnFillColor1.G
                                            oCellFillB.Value = My.Settings.StyleActiveColumnFillColor1.B
                                            oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern1
                                            oCellLineA.Value = My.Settings.StyleActiveColumnLineColor1.A
                                            oCellLineR.Value = My.Settings.StyleActiveColumnLineColor1.R
                                            oCellLineG.Value = My.Settings.StyleActiveColumnLineColor1.G
                                            oCellLineB.Value = My.Settings.StyleActiveColumnLineColor1.B
                                            oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern1
                                            oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle1
                                            lineWeight = My.Settings.StyleActiveColumnLineSize1
                                        Case 2
                                            oCellFillA.Value = My.Settings.StyleActiveColumnFillColor2.A
                                            oCellFillR.Value = My.Settings.StyleActiveColumnFillColor2.R
                                            oCellFillG.Value = My.Settings.StyleActiveColumnFillColor2.G
                                            oCellFillB.Value = My.Settings.StyleActiveColumnFillColor2.B
                                            oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern2
                                            oCellLineA.Value = My.Settings.StyleActiveColumnLineColor2.A
                                            oCellLineR.Value = My.Settings.StyleActiveColumnLineColor2.R
                                            oCellLineG.Value = My.Settings.StyleActiveColumnLineColor2.G
                                            oCellLineB.Value = My.Settings.StyleActiveColumnLineColor2.B
                                            oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern2
                                            oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle2
                                            lineWeight = My.Settings.StyleActiveColumnLineSize2
                                        Case 3
                                            oCellFillA.Value = My.Settings.StyleActiveColumnFillColor3.A
                                            oCellFillR.Value = My.Settings.StyleActiveColumnFillColor3.R
                                            oCellFillG.Value = My.Settings.StyleActiveColumnFillColor3.G
                                            oCellFillB.Value = My.Settings.StyleActiveColumnFillColor3.B
                                            oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern3
                                            oCellLineA.Value = My.Settings.StyleActiveColumnLineColor3.A
                                            oCellLineR.Value = My.Settings.StyleActiveColumnLineColor3.R
                                            oCellLineG.Value = My.Settings.StyleActiveColumnLineColor3.G
                                            oCellLineB.Value = My.Settings.StyleActiveColumnLineColor3.B
                                            oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern3
                                            oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle3
                                            lineWeight = My.Settings.StyleActiveColumnLineSize3
                                        Case 4
                                            oCellFillA.Value = My.Settings.StyleActiveColumnFillColor4.A
                                            oCellFillR.Value = My.Settings.StyleActiveColumnFillColor4.R
                                            oCellFillG.Value = My.Settings.StyleActiveColumnFillColor4.G
                                            oCellFillB.Value = My.Settings.StyleActiveColumnFillColor4.B
                                            oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern4
                                            oCellLineA.Value = My.Settings.StyleActiveColumnLineColor4.A
                                            oCellLineR.Value = My.Settings.StyleActiveColumnLineColor4.R
                                            oCellLineG.Value = My.Settings.StyleActiveColumnLineColor4.G
                                            oCellLineB.Value = My.Settings.StyleActiveColumnLineColor4.B
                                            oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern4
                                            oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle4
                                            lineWeight = My.Settings.StyleActiveColumnLineSize4
                                        Case Else
                                            oCellFillA.Value = My.Settings.StyleActiveColumnFillColor1.A
                                            oCellFillR.Value = My.Settings.StyleActiveColumnFillColor1.R
                                            oCellFillG.Value = My.Settings.StyleActiveColumnFillColor1.G
                                            oCellFillB.Value = My.Settings.StyleActiveColumnFillColor1.B
                                            oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern1
                                            oCellLineA.Value = My.Settings.StyleActiveColumnLineColor1.A
                                            oCellLineR.Value = My.Settings.StyleActiveColumnLineColor1.R
                                            oCellLineG.Value = My.Settings.StyleActiveColumnLineColor1.G
                                            oCellLineB.Value = My.Settings.StyleActiveColumnLineColor1.B
                                            oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern1
                                            oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle1
                                            lineWeight = My.Settings.StyleActiveColumnLineSize1
                                    End Select

                                    ' The translators read the pattern and style IDs back from the
                                    ' cells just written.
                                    patternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(oCellFillPattern.Value))
                                    dashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(CInt(oCellLinePattern.Value))
                                    lineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(CInt(oCellLineStyle.Value))

                                    If oPoint IsNot Nothing Then
                                        ' The C cell is set to 0 for every point painted here.
                                        oCellC.Value = 0
                                        ' Colours are rebuilt from the four cells; ToOle keeps
                                        ' only red, green and blue, so the value in the A cells
                                        ' does not reach the chart.
                                        Dim lineColor As Drawing.Color = Drawing.Color.FromArgb(CInt(oCellLineA.Value), CInt(oCellLineR.Value), CInt(oCellLineG.Value), CInt(oCellLineB.Value))
                                        Dim fillColor As Drawing.Color = Drawing.Color.FromArgb(CInt(oCellFillA.Value), CInt(oCellFillR.Value), CInt(oCellFillG.Value), CInt(oCellFillB.Value))
                                        oPoint.Format.Line.ForeColor.RGB = Drawing.ColorTranslator.ToOle(lineColor)
                                        oPoint.Format.Line.DashStyle = dashStyle
                                        oPoint.Format.Line.Style = lineStyle
                                        oPoint.Format.Line.Weight = lineWeight

                                        ' Fill pattern 0 is solid in the stored colour, 1 is solid
                                        ' white, and any other ID is a pattern drawn in the stored
                                        ' colour.
                                        If oCellFillPattern.Value = 0 Then
                                            oPoint.Format.Fill.Solid()
                                            oPoint.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(fillColor)
                                        ElseIf oCellFillPattern.Value = 1 Then
                                            oPoint.Format.Fill.Solid()
                                            oPoint.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                        Else
                                            oPoint.Format.Fill.Patterned(patternType)
                                            oPoint.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(fillColor)
                                        End If
                                    End If

                                    ' Each cell and the point are released and set to Nothing
                                    ' inside the loop, so only one point's set of references is
                                    ' held at a time.
                                    VELBENO_COM.Release(oPoint)
                                    VELBENO_COM.Release(oCellC)
                                    VELBENO_COM.Release(oCellFillA)
                                    VELBENO_COM.Release(oCellFillR)
                                    VELBENO_COM.Release(oCellFillG)
                                    VELBENO_COM.Release(oCellFillB)
                                    VELBENO_COM.Release(oCellFillPattern)
                                    VELBENO_COM.Release(oCellLineA)
                                    VELBENO_COM.Release(oCellLineR)
                                    VELBENO_COM.Release(oCellLineG)
                                    VELBENO_COM.Release(oCellLineB)
                                    VELBENO_COM.Release(oCellLinePattern)
                                    VELBENO_COM.Release(oCellLineStyle)
                                    oPoint = Nothing
                                    oCellC = Nothing
                                    oCellFillA = Nothing
                                    oCellFillR = Nothing
                                    oCellFillG = Nothing
                                    oCellFillB = Nothing
                                    oCellFillPattern = Nothing
                                    oCellLineA = Nothing
                                    oCellLineR = Nothing
                                    oCellLineG = Nothing
                                    oCellLineB = Nothing
                                    oCellLinePattern = Nothing
                                    oCellLineStyle = Nothing

                                Next

                            Else

                                ' A single point: the cell at position ID of each range, the same
                                ' position as point ID in the series.
                                oCellC = oRangeC.Item(ID)
                                oCellFillA = oRangeFillA.Item(ID)
                                oCellFillR = oRangeFillR.Item(ID)
                                oCellFillG = oRangeFillG.Item(ID)
                                oCellFillB = oRangeFillB.Item(ID)
                                oCellFillPattern = oRangeFillPattern.Item(ID)
                                oCellLineA = oRangeLineA.Item(ID)
                                oCellLineR = oRangeLineR.Item(ID)
                                oCellLineG = oRangeLineG.Item(ID)
                                oCellLineB = oRangeLineB.Item(ID)
                                oCellLinePattern = oRangeLinePattern.Item(ID)
                                oCellLineStyle = oRangeLineStyle.Item(ID)

                                Dim patternType As MsoPatternType
                                Dim dashStyle As MsoLineDashStyle
                                Dim lineStyle As MsoLineStyle
                                ' Captured before the Scenario block overwrites the fill cells, so
                                ' a variance point can keep its current fill colour; for other
                                ' charts it is Nothing and not read.
                                Dim keptColor As Drawing.Color = If(varSide = "", Nothing, Drawing.Color.FromArgb(CInt(oCellFillA.Value), CInt(oCellFillR.Value), CInt(oCellFillG.Value), CInt(oCellFillB.Value)))

                                Select Case Scenario
                                    Case 1
                                        oCellFillA.Value = My.Settings.StyleActiveColumnFillColor1.A
                                        oCellFillR.Value = My.Settings.StyleActiveColumnFillColor1.R
                                        oCellFillG.Value = My.Settings.StyleActiveColumnFillColor1.G
                                        oCellFillB.Value = My.Settings.StyleActiveColumnFillColor1.B
                                        oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern1
                                        oCellLineA.Value = My.Settings.StyleActiveColumnLineColor1.A
                                        oCellLineR.Value = My.Settings.StyleActiveColumnLineColor1.R
                                        oCellLineG.Value = My.Settings.StyleActiveColumnLineColor1.G
                                        oCellLineB.Value = My.Settings.StyleActiveColumnLineColor1.B
                                        oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern1
                                        oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle1
                                        lineWeight = My.Settings.StyleActiveColumnLineSize1
                                    Case 2
                                        oCellFillA.Value = My.Settings.StyleActiveColumnFillColor2.A
                                        oCellFillR.Value = My.Settings.StyleActiveColumnFillColor2.R
                                        oCellFillG.Value = My.Settings.StyleActiveColumnFillColor2.G
                                        oCellFillB.Value = My.Settings.StyleActiveColumnFillColor2.B
                                        oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern2
                                        oCellLineA.Value = My.Settings.StyleActiveColumnLineColor2.A
                                        oCellLineR.Value = My.Settings.StyleActiveColumnLineColor2.R
                                        oCellLineG.Value = My.Settings.StyleActiveColumnLineColor2.G
                                        oCellLineB.Value = My.Settings.StyleActiveColumnLineColor2.B
                                        oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern2
                                        oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle2
                                        lineWeight = My.Settings.StyleActiveColumnLineSize2
                                    Case 3
                                        oCellFillA.Value = My.Settings.StyleActiveColumnFillColor3.A
                                        oCellFillR.Value = My.Settings.StyleActiveColumnFillColor3.R
                                        oCellFillG.Value = My.Settings.StyleActiveColumnFillColor3.G
                                        oCellFillB.Value = My.Settings.StyleActiveColumnFillColor3.B
                                        oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern3
                                        oCellLineA.Value = My.Settings.StyleActiveColumnLineColor3.A
                                        oCellLineR.Value = My.Settings.StyleActiveColumnLineColor3.R
                                        oCellLineG.Value = My.Settings.StyleActiveColumnLineColor3.G
                                        oCellLineB.Value = My.Settings.StyleActiveColumnLineColor3.B
                                        oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern3
                                        oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle3
                                        lineWeight = My.Settings.StyleActiveColumnLineSize3
                                    Case 4
                                        oCellFillA.Value = My.Settings.StyleActiveColumnFillColor4.A
                                        oCellFillR.Value = My.Settings.StyleActiveColumnFillColor4.R
                                        oCellFillG.Value = My.Settings.StyleActiveColumnFillColor4.G
                                        oCellFillB.Value = My.Settings.StyleActiveColumnFillColor4.B
                                        oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern4
                                        oCellLineA.Value = My.Settings.StyleActiveColumnLineColor4.A
                                        oCellLineR.Value = My.Settings.StyleActiveColumnLineColor4.R
                                        oCellLineG.Value = My.Settings.StyleActiveColumnLineColor4.G
                                        oCellLineB.Value = My.Settings.StyleActiveColumnLineColor4.B
                                        oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern4
                                        oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle4
                                        lineWeight = My.Settings.StyleActiveColumnLineSize4
                                    Case Else
                                        oCellFillA.Value = My.Settings.StyleActiveColumnFillColor1.A
                                        oCellFillR.Value = My.Settings.StyleActiveColumnFillColor1.R
                                        oCellFillG.Value = My.Settings.StyleActiveColumnFillColor1.G
                                        oCellFillB.Value = My.Settings.StyleActiveColumnFillColor1.B
                                        oCellFillPattern.Value = My.Settings.StyleActiveColumnFillPattern1
                                        oCellLineA.Value = My.Settings.StyleActiveColumnLineColor1.A
                                        oCellLineR.Value = My.Settings.StyleActiveColumnLineColor1.R
                                        oCellLineG.Value = My.Settings.StyleActiveColumnLineColor1.G
                                        oCellLineB.Value = My.Settings.StyleActiveColumnLineColor1.B
                                        oCellLinePattern.Value = My.Settings.StyleActiveColumnLinePattern1
                                        oCellLineStyle.Value = My.Settings.StyleActiveColumnLineStyle1
                                        lineWeight = My.Settings.StyleActiveColumnLineSize1
                                End Select

                                ' Absolute variance: Reverse picks the style's good (1), bad (0) or
                                ' neutral (2) colour for fill and outline, any other value (4 from
                                ' the Var buttons) keeps the point's colour; Scenario 1 to 4 picks
                                ' the variance scheme's pattern, line style and weight, as the
                                ' variance builder writes them.
                                If varSide <> "" Then
                                    Dim varColor As Drawing.Color = If(Reverse = 1, My.Settings.StyleActiveVarAbsPos, If(Reverse = 0, My.Settings.StyleActiveVarAbsNeg, If(Reverse = 2, My.Settings.StyleActiveVarAbsNeutral, keptColor)))
                                    ' Scenario clamped into 1..4 so Choose always has a matching
                                    ' argument; Scenario 7 gives 1.
                                    Dim s As Integer = If(Scenario >= 1 And Scenario <= 4, Scenario, 1)
                                    oCellFillA.Value = CInt(varColor.A) : oCellFillR.Value = CInt(varColor.R) : oCellFillG.Value = CInt(varColor.G) : oCellFillB.Value = CInt(varColor.B)
                                    oCellLineA.Value = CInt(varColor.A) : oCellLineR.Value = CInt(varColor.R) : oCellLineG.Value = CInt(varColor.G) : oCellLineB.Value = CInt(varColor.B)
                                    oCellFillPattern.Value = Choose(s, My.Settings.StyleActiveVarAbsScenario1Pattern, My.Settings.StyleActiveVarAbsScenario2Pattern, My.Settings.StyleActiveVarAbsScenario3Pattern, My.Settings.StyleActiveVarAbsScenario4Pattern)
                                    oCellLinePattern.Value = 0
                                    oCellLineStyle.Value = Choose(s, My.Settings.StyleActiveVarAbsColumnScenario1LineStyle, My.Settings.StyleActiveVarAbsColumnScenario2LineStyle, My.Settings.StyleActiveVarAbsColumnScenario3LineStyle, My.Settings.StyleActiveVarAbsColumnScenario4LineStyle)
                                    lineWeight = Choose(s, My.Settings.StyleActiveVarAbsColumnScenario1Weight, My.Settings.StyleActiveVarAbsColumnScenario2Weight, My.Settings.StyleActiveVarAbsColumnScenario3Weight, My.Settings.StyleActiveVarAbsColumnScenario4Weight)
                                End If

                                patternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(oCellFillPattern.Value))
                                dashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(CInt(oCellLinePattern.Value))
                                lineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(CInt(oCellLineStyle.Value))

                                ' Unlike the ID 0 path, the series is looked up after the cells
                                ' are written, and Points.Item(ID) takes the point in the same
                                ' step, 1-based like the cell position.
                                oSeriesCollection = oChart.SeriesCollection
                                For k As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(k)
                                    If oSeries.Formula.Contains(seriesName) Then
                                        oPoints = oSeries.Points
                                        oPoint = oPoints.Item(ID)
                                        Exit For
                                    End If
                                    oSeries = Nothing
                                Next

                                ' oPoint stays Nothing when no series matches, and then only the
                                ' cells have been changed.
                                If oPoint IsNot Nothing Then
                                    oCellC.Value = 0
                                    Dim lineColor As Drawing.Color = Drawing.Color.FromArgb(CInt(oCellLineA.Value), CInt(oCellLineR.Value), CInt(oCellLineG.Value), CInt(oCellLineB.Value))
                                    Dim fillColor As Drawing.Color = Drawing.Color.FromArgb(CInt(oCellFillA.Value), CInt(oCellFillR.Value), CInt(oCellFillG.Value), CInt(oCellFillB.Value))
                                    oPoint.Format.Line.ForeColor.RGB = Drawing.ColorTranslator.ToOle(lineColor)
                                    oPoint.Format.Line.DashStyle = dashStyle
                                    oPoint.Format.Line.Style = lineStyle
                                    oPoint.Format.Line.Weight = lineWeight

                                    If oCellFillPattern.Value = 0 Then
                                        oPoint.Format.Fill.Solid()
                                        oPoint.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(fillColor)
                                    ElseIf oCellFillPattern.Value = 1 Then
                                        oPoint.Format.Fill.Solid()
                                        oPoint.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                    Else
                                        oPoint.Format.Fill.Patterned(patternType)
                                        oPoint.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(fillColor)
                                    End If
                                End If

                            End If

                        End If

                    End If

                End If

            Catch ex As Exception
                Log.Error(ex, "Error during formatting a point on chart: " & ChartType)
            Finally
                VELBENO_COM.Release(oNameLineA)
                VELBENO_COM.Release(oNameLineR)
                VELBENO_COM.Release(oNameLineG)
                VELBENO_COM.Release(oNameLineB)
                VELBENO_COM.Release(oNameLinePattern)
                VELBENO_COM.Release(oNameLineStyle)
                VELBENO_COM.Release(oRangeLineA)
                VELBENO_COM.Release(oRangeLineR)
                VELBENO_COM.Release(oRangeLineG)
                VELBENO_COM.Release(oRangeLineB)
                VELBENO_COM.Release(oRangeLinePattern)
                VELBENO_COM.Release(oRangeLineStyle)
                VELBENO_COM.Release(oCellLineA)
                VELBENO_COM.Release(oCellLineR)
                VELBENO_COM.Release(oCellLineG)
                VELBENO_COM.Release(oCellLineB)
                VELBENO_COM.Release(oCellLinePattern)
                VELBENO_COM.Release(oCellLineStyle)
                VELBENO_COM.Release(oCellFillPattern)
                VELBENO_COM.Release(oCellFillB)
                VELBENO_COM.Release(oCellFillG)
                VELBENO_COM.Release(oCellFillR)
                VELBENO_COM.Release(oCellFillA)
                VELBENO_COM.Release(oCellC)
                VELBENO_COM.Release(oRangeFillPattern)
                VELBENO_COM.Release(oRangeFillB)
                VELBENO_COM.Release(oRangeFillG)
                VELBENO_COM.Release(oRangeFillR)
                VELBENO_COM.Release(oRangeFillA)
                VELBENO_COM.Release(oRangeC)
                VELBENO_COM.Release(oNameFillPattern)
                VELBENO_COM.Release(oNameFillB)
                VELBENO_COM.Release(oNameFillG)
                VELBENO_COM.Release(oNameFillR)
                VELBENO_COM.Release(oNameFillA)
                VELBENO_COM.Release(oNameC)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(oPlotArea)
                VELBENO_COM.Release(oNames)
                VELBENO_COM.Release(oShape)
                ' With isBulkEdit the Shapes collection and the chart are skipped here, so a chart
                ' passed in as paramChart is not released by this call.
                If Not isBulkEdit Then
                    VELBENO_COM.Release(oShapes)
                End If
                If Not isBulkEdit Then
                    VELBENO_COM.Release(oChart)
                End If
                VELBENO_COM.Release(oPoints)
                VELBENO_COM.Release(oSeries)
                VELBENO_COM.Release(oSeriesCollection)
                VELBENO_COM.Release(oPoint)
                VELBENO_COM.Release(oCalcSheet)
                VELBENO_COM.Release(oSelection)
                VELBENO_COM.Release(oActiveSheet)
                VELBENO_COM.Release(oWB)
            End Try

        End Sub

        ''' <summary>
        ''' Switches highlighting on or off for a series (isSeriesFormat True) or one point and
        ''' stores the new state in the record. Only the line and fill ForeColor change; fill type,
        ''' pattern, dash and weight stay as they are, so switching off restores colours from the
        ''' record, not the whole format.
        ''' </summary>
        Private Shared Sub ApplyHighlighting(isSeriesFormat As Boolean, ByVal srs As Excel.Series, ByVal pt As Excel.Point, ByVal [record] As FormatClass, ByVal shouldHighlight As Boolean, ByVal highlightColorRGB As Long)

            ' Gate checks
            If Not isSeriesFormat And pt Is Nothing Then Exit Sub
            If isSeriesFormat And srs Is Nothing Then Exit Sub

            ' The record carries "1" or "0" back to its cell, where the next FormatPoint call
            ' reads it to decide the toggle.
            [record].SwitchHighlight = If(shouldHighlight, "1", "0")

            If isSeriesFormat Then
                srs.Format.Line.ForeColor.RGB = GetHighlightingLineColor([record], shouldHighlight, highlightColorRGB)
                srs.Format.Fill.ForeColor.RGB = GetHighlightingFillColor([record], shouldHighlight, highlightColorRGB)
            Else
                pt.Format.Line.ForeColor.RGB = GetHighlightingLineColor([record], shouldHighlight, highlightColorRGB)
                pt.Format.Fill.ForeColor.RGB = GetHighlightingFillColor([record], shouldHighlight, highlightColorRGB)
            End If

        End Sub

        ''' <summary>
        ''' While highlighted, the border takes the highlight colour; otherwise it returns to the
        ''' custom border colour when SwitchCustom is "1", else to the default one.
        ''' </summary>
        Private Shared Function GetHighlightingLineColor(ByVal record As FormatClass, ByVal shouldHighlight As Boolean, ByVal highlightColorRGB As Long) As Long
            If shouldHighlight Then
                Return highlightColorRGB
            Else
                Dim c As Drawing.Color

                If record.SwitchCustom = "1" Then
                    ' The stored colour is an ARGB integer kept as text, as ApplyFormatting writes
                    ' it with ToArgb; the String to Integer conversion happens implicitly.
                    c = Drawing.Color.FromArgb(record.CustomBorderColor)
                Else
                    c = Drawing.Color.FromArgb(record.DefaultBorderColor)
                End If

                ' ToOle drops alpha and packs red, green and blue from low to high byte: the
                ' opaque blue ARGB -16776961 becomes 16711680.
                Return Drawing.ColorTranslator.ToOle(c)
            End If
        End Function

        ''' <summary>
        ''' Fill pattern 1 always gives white, whether highlighted or not, matching the solid white
        ''' fill ApplyFormatting draws for pattern 1; otherwise a highlighted fill takes the
        ''' highlight colour and the rest return to the stored custom or default fill colour.
        ''' </summary>
        Private Shared Function GetHighlightingFillColor(ByVal record As FormatClass, ByVal shouldHighlight As Boolean, ByVal highlightColorRGB As Long) As Long
            Dim pattern As String = If(String.Equals(record.SwitchCustom, "1", StringComparison.OrdinalIgnoreCase),
                                                             record.CustomFillPattern,
                                                             record.DefaultFillPattern)

            If String.Equals(pattern, "1", StringComparison.OrdinalIgnoreCase) Then
                Return RGB(255, 255, 255)
            ElseIf shouldHighlight Then
                Return highlightColorRGB
            Else
                Dim c As Drawing.Color
                If record.SwitchCustom = "1" Then
                    c = Drawing.Color.FromArgb(record.CustomFillColor)
                Else
                    c = Drawing.Color.FromArgb(record.DefaultFillColor)
                End If
                Return Drawing.ColorTranslator.ToOle(c)
            End If
        End Function

        ''' <summary>
        ''' Paints a series or one point either from the record's stored default values (isDefault)
        ''' or from the style set chosen by Scenario, then updates the record: highlighting is
        ''' cleared, and the custom fields are either marked x or filled with the values just used.
        ''' </summary>
        Private Shared Sub ApplyFormatting(isSeriesFormat As Boolean, ByVal srs As Excel.Series, ByVal pt As Excel.Point, ByVal [record] As FormatClass, ByVal Scenario As Integer, ByVal isDefault As Boolean)

            ' Gate checks
            If Not isSeriesFormat And pt Is Nothing Then Exit Sub
            If isSeriesFormat And srs Is Nothing Then Exit Sub

            Dim FillColor As Drawing.Color
            Dim FillPattern As Integer
            Dim BorderColor As Drawing.Color
            Dim BorderPattern As Integer
            Dim BorderStyle As Integer
            Dim BorderWeight As Double

            ' Default mode takes every value from the record's Default fields, which hold the text
            ' parsed from the cell.
            If isDefault Then
                FillColor = Drawing.Color.FromArgb(record.DefaultFillColor)
                FillPattern = CInt(record.DefaultFillPattern)
                BorderColor = Drawing.Color.FromArgb(record.DefaultBorderColor)
                BorderPattern = CInt(record.DefaultBorderPattern)
                BorderStyle = CInt(record.DefaultBorderStyle)
                ' The stored weight may hold a fraction, which is kept. CDbl parses it with the
                ' current culture.
                BorderWeight = CDbl(record.DefaultBorderWeight)
            Else

                ' Scenario 1 to 4 picks a style set from user settings; any other value uses set
                ' 1.
                Select Case Scenario
                    Case 1
                        FillColor = My.Settings.StyleActiveColumnFillColor1
                        FillPattern = My.Settings.StyleActiveColumnFillPattern1
                        BorderColor = My.Settings.StyleActiveColumnLineColor1
                        BorderPattern = My.Settings.StyleActiveColumnLinePattern1
                        BorderStyle = My.Settings.StyleActiveColumnLineStyle1
                        BorderWeight = My.Settings.StyleActiveColumnLineSize1
                    Case 2
                        FillColor = My.Settings.StyleActiveColumnFillColor2
                        FillPattern = My.Settings.StyleActiveColumnFillPattern2
                        BorderColor = My.Settings.StyleActiveColumnLineColor2
                        BorderPattern = My.Settings.StyleActiveColumnLinePattern2
                        BorderStyle = My.Settings.StyleActiveColumnLineStyle2
                        BorderWeight = My.Settings.StyleActiveColumnLineSize2
                    Case 3
                        FillColor = My.Settings.StyleActiveColumnFillColor3
                        FillPattern = My.Settings.StyleActiveColumnFillPattern3
                        BorderColor = My.Settings.StyleActiveColumnLineColor3
                        BorderPattern = My.Settings.StyleActiveColumnLinePattern3
                        BorderStyle = My.Settings.StyleActiveColumnLineStyle3
                        BorderWeight = My.Settings.StyleActiveColumnLineSize3
                    Case 4
                        FillColor = My.Settings.StyleActiveColumnFillColor4
                        FillPattern = My.Settings.StyleActiveColumnFillPattern4
                        BorderColor = My.Settings.StyleActiveColumnLineColor4
                        BorderPattern = My.Settings.StyleActiveColumnLinePattern4
                        BorderStyle = My.Settings.StyleActiveColumnLineStyle4
                        BorderWeight = My.Settings.StyleActiveColumnLineSize4
                    Case Else
                        FillColor = My.Settings.StyleActiveColumnFillColor1
                        FillPattern = My.Settings.StyleActiveColumnFillPattern1
                        BorderColor = My.Settings.StyleActiveColumnLineColor1
                        BorderPattern = My.Settings.StyleActiveColumnLinePattern1
                        BorderStyle = My.Settings.StyleActiveColumnLineStyle1
                        BorderWeight = My.Settings.StyleActiveColumnLineSize1
                End Select

            End If

            ' Translated once for both branches; the fill pattern is only drawn for IDs other than
            ' 0 and 1.
            Dim FillPatternTranslated As MsoPatternType = VELBENO_ChartFormats.PatternTranslatorColumns(FillPattern)
            Dim BorderPatternTranslated As MsoLineDashStyle = VELBENO_ChartFormats.LinePatternTranslator(BorderPattern)
            Dim BorderStyleTranslated As MsoLineStyle = VELBENO_ChartFormats.LineStyleTranslator(BorderStyle)

            ' Apply formatting either to series or point
            If isSeriesFormat Then
                If srs IsNot Nothing Then
                    srs.Format.Line.ForeColor.RGB = Drawing.ColorTranslator.ToOle(BorderColor)
                    srs.Format.Line.DashStyle = BorderPatternTranslated
                    srs.Format.Line.Style = BorderStyleTranslated
                    srs.Format.Line.Weight = BorderWeight

                    ' The same fill rule as ChangeFormatting: 0 is solid in FillColor, 1 is solid
                    ' white, and anything else is a pattern in FillColor.
                    If FillPattern = 0 Then
                        srs.Format.Fill.Solid()
                        srs.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(FillColor)
                    ElseIf FillPattern = 1 Then
                        srs.Format.Fill.Solid()
                        srs.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Else
                        srs.Format.Fill.Patterned(FillPatternTranslated)
                        srs.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(FillColor)
                    End If
                End If
            Else
                If pt IsNot Nothing Then
                    pt.Format.Line.ForeColor.RGB = Drawing.ColorTranslator.ToOle(BorderColor)
                    pt.Format.Line.DashStyle = BorderPatternTranslated
                    pt.Format.Line.Style = BorderStyleTranslated
                    pt.Format.Line.Weight = BorderWeight

                    If FillPattern = 0 Then
                        pt.Format.Fill.Solid()
                        pt.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(FillColor)
                    ElseIf FillPattern = 1 Then
                        pt.Format.Fill.Solid()
                        pt.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Else
                        pt.Format.Fill.Patterned(FillPatternTranslated)
                        pt.Format.Fill.ForeColor.RGB = Drawing.ColorTranslator.ToOle(FillColor)
                    End If
                End If
            End If


            ' Configure highlighting of record
            [record].SwitchHighlight = "0"

            ' Configure formatting of record
            If isDefault Then
                ' Record values should be default values when default formatting is requested
                [record].SwitchCustom = "0"
                ' With SwitchCustom "0" the highlighting colour functions never read the custom
                ' fields, so x only marks them as unset.
                [record].CustomFillColor = "x"
                [record].CustomFillPattern = "x"
                [record].CustomBorderColor = "x"
                [record].CustomBorderPattern = "x"
                [record].CustomBorderStyle = "x"
                [record].CustomBorderWeight = "x"
            Else
                ' Record values should be custom values when non-default formatting is requested
                [record].SwitchCustom = "1"
                ' ToArgb gives a signed Integer, stored as its decimal text; the highlighting
                ' colour functions turn it back with Color.FromArgb, and the border colour below
                ' is stored the same way.
                [record].CustomFillColor = FillColor.ToArgb
                [record].CustomFillPattern = CStr(FillPattern)
                [record].CustomBorderColor = BorderColor.ToArgb
                [record].CustomBorderPattern = CStr(BorderPattern)
                [record].CustomBorderStyle = CStr(BorderStyle)
                ' CStr writes the weight in the current culture, so 1.5 may be stored as 1,5.
                [record].CustomBorderWeight = CStr(BorderWeight)
            End If

        End Sub

        ''' <summary>
        ''' One point's format state, parsed from and written back to a single cell as 14 fields
        ''' separated by '|': highlight switch, custom switch, six default values and six custom
        ''' values for fill colour, fill pattern, border colour, border pattern, border style and
        ''' border weight. All fields are text; colours are ARGB integers and this file writes the
        ''' switches as "1" or "0".
        ''' </summary>
        Public Class FormatClass

            Public Property SwitchHighlight As String
            Public Property SwitchCustom As String
            Public Property DefaultFillColor As String
            Public Property DefaultFillPattern As String
            Public Property DefaultBorderColor As String
            Public Property DefaultBorderPattern As String
            Public Property DefaultBorderStyle As String
            Public Property DefaultBorderWeight As String
            Public Property CustomFillColor As String
            Public Property CustomFillPattern As String
            Public Property CustomBorderColor As String
            Public Property CustomBorderPattern As String
            Public Property CustomBorderStyle As String
            Public Property CustomBorderWeight As String

            ''' <summary>
            ''' A blank or whitespace-only cell leaves every property Nothing; such a record is
            ''' written back as an empty cell while SwitchHighlight stays Nothing.
            ''' </summary>
            Public Sub New(ByVal rawCellValue As String)
                If Not String.IsNullOrWhiteSpace(rawCellValue) Then
                    ' Split keeps empty fields, so gaps such as a||b stay in place; fewer than 14
                    ' fields makes an index throw IndexOutOfRangeException, and fields after the
                    ' fourteenth are dropped.
                    Dim value As String() = rawCellValue.Split(New Char() {"|"c})

                    SwitchHighlight = value(0)
                    SwitchCustom = value(1)
                    DefaultFillColor = value(2)
                    DefaultFillPattern = value(3)
                    DefaultBorderColor = value(4)
                    DefaultBorderPattern = value(5)
                    DefaultBorderStyle = value(6)
                    DefaultBorderWeight = value(7)
                    CustomFillColor = value(8)
                    CustomFillPattern = value(9)
                    CustomBorderColor = value(10)
                    CustomBorderPattern = value(11)
                    CustomBorderStyle = value(12)
                    CustomBorderWeight = value(13)
                End If
            End Sub

            ''' <summary>
            ''' Joins the fields in the constructor's order, so a parsed 14-field string comes back
            ''' unchanged; String.Join writes a Nothing field as an empty one.
            ''' </summary>
            Public Overrides Function ToString() As String
                Return String.Join("|", {
                SwitchHighlight,
                SwitchCustom,
                DefaultFillColor,
                DefaultFillPattern,
                DefaultBorderColor,
                DefaultBorderPattern,
                DefaultBorderStyle,
                DefaultBorderWeight,
                CustomFillColor,
                CustomFillPattern,
                CustomBorderColor,
                CustomBorderPattern,
                CustomBorderStyle,
                CustomBorderWeight
            })
            End Function

        End Class

        ''' <summary>
        ''' Pairs a series name to search for in SERIES formulas with the record range that holds
        ''' its points' state; FormatPoint builds one per front or back series found and releases
        ''' DataRange after writing.
        ''' </summary>
        Public Class HighlightClass

            Public Property SeriesName As String
            Public Property DataRange As ExcelRange

        End Class

    End Class

End Class
