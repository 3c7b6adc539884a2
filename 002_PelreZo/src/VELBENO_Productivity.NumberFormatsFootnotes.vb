Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Productivity

#Region "Number format helpers"

    ''' <summary>
    ''' Splits a number format into its sections, at the semicolons that are format code (not in
    ''' quotes, brackets or after an escape).
    ''' </summary>
    Private Shared Function FormatSections(fmt As String) As List(Of String)
        Dim result As New List(Of String)
        Dim mask As Boolean() = CodeMask(fmt)
        Dim start As Integer = 0
        For i As Integer = 0 To fmt.Length - 1
            If mask(i) AndAlso fmt(i) = ";"c Then
                result.Add(fmt.Substring(start, i - start))
                start = i + 1
            End If
        Next
        result.Add(fmt.Substring(start))
        Return result
    End Function

    ''' <summary>
    ''' For each character of a number format, True when it is format code: False inside quoted
    ''' text and [colour/condition] brackets, and for a character taken literally after \, _ or *.
    ''' </summary>
    Private Shared Function CodeMask(fmt As String) As Boolean()
        Dim mask(fmt.Length - 1) As Boolean
        Dim i As Integer = 0
        While i < fmt.Length
            Dim ch As Char = fmt(i)
            If ch = """"c OrElse ch = "["c Then
                Dim close As Integer = fmt.IndexOf(If(ch = """"c, """"c, "]"c), i + 1)
                If close < 0 Then close = fmt.Length - 1
                i = close + 1
            ElseIf ch = "\"c OrElse ch = "_"c OrElse ch = "*"c Then
                i += 2
            Else
                mask(i) = True
                i += 1
            End If
        End While
        Return mask
    End Function

    ''' <summary>
    ''' The digit placeholders (0 # ?) of the number part of a section, before any exponent, and
    ''' the position of its decimal point (-1 when none).
    ''' </summary>
    Private Shared Function Placeholders(section As String, ByRef dot As Integer) As List(Of Integer)
        Dim mask As Boolean() = CodeMask(section)
        Dim result As New List(Of Integer)
        dot = -1
        For i As Integer = 0 To section.Length - 1
            If Not mask(i) Then Continue For
            Dim ch As Char = section(i)
            If (ch = "E"c OrElse ch = "e"c) AndAlso i + 1 < section.Length AndAlso (section(i + 1) = "+"c OrElse section(i + 1) = "-"c) Then Exit For
            If ch = "0"c OrElse ch = "#"c OrElse ch = "?"c Then result.Add(i)
            If ch = "."c AndAlso dot < 0 Then dot = i
        Next
        Return result
    End Function

    ''' <summary>
    ''' Applies a change to every section of a number format and joins them again.
    ''' </summary>
    Private Shared Function MapSections(fmt As String, change As Func(Of String, String)) As String
        Return String.Join(";", FormatSections(fmt).Select(change))
    End Function

    ''' <summary>
    ''' One decimal place more: a 0 after the last decimal, or ".0" after the last digit.
    ''' </summary>
    Private Shared Function AddDecimal(section As String) As String
        Dim dot As Integer
        Dim digits As List(Of Integer) = Placeholders(section, dot)
        If digits.Count = 0 Then Return section
        If dot >= 0 Then
            Dim decimals As List(Of Integer) = digits.Where(Function(p) p > dot).ToList()
            Return section.Insert(If(decimals.Count > 0, decimals.Last() + 1, dot + 1), "0")
        End If
        Return section.Insert(digits.Last() + 1, ".0")
    End Function

    ''' <summary>
    ''' One decimal place less; the decimal point goes with the last decimal.
    ''' </summary>
    Private Shared Function RemoveDecimal(section As String) As String
        Dim dot As Integer
        Dim digits As List(Of Integer) = Placeholders(section, dot)
        If dot < 0 Then Return section
        Dim decimals As List(Of Integer) = digits.Where(Function(p) p > dot).ToList()
        If decimals.Count > 1 Then Return section.Remove(decimals.Last(), 1)
        If decimals.Count = 1 Then section = section.Remove(decimals(0), 1)
        Return section.Remove(dot, 1)
    End Function

    ''' <summary>
    ''' A thousands-scaling comma after the last digit: the shown number moves three places to the
    ''' left (1,500,000 shows as 1,500).
    ''' </summary>
    Private Shared Function AddScaling(section As String) As String
        Dim dot As Integer
        Dim digits As List(Of Integer) = Placeholders(section, dot)
        If digits.Count = 0 Then Return section
        Return section.Insert(digits.Last() + 1, ",")
    End Function

    ''' <summary>
    ''' Removes one scaling comma after the last digit: the shown number moves three places right.
    ''' </summary>
    Private Shared Function RemoveScaling(section As String) As String
        Dim dot As Integer
        Dim digits As List(Of Integer) = Placeholders(section, dot)
        If digits.Count = 0 Then Return section
        Dim p As Integer = digits.Last() + 1
        If p < section.Length AndAlso section(p) = ","c Then Return section.Remove(p, 1)
        Return section
    End Function

    ''' <summary>
    ''' The number of decimals the General format shows for a value.
    ''' </summary>
    Private Shared Function GeneralDecimals(value As Object) As Integer
        If value Is Nothing OrElse TypeOf value Is String OrElse Not IsNumeric(value) Then Return 0
        Dim text As String = CDbl(value).ToString("0.##########", Globalization.CultureInfo.InvariantCulture)
        Dim dot As Integer = text.IndexOf("."c)
        Return If(dot < 0, 0, text.Length - dot - 1)
    End Function

    ''' <summary>
    ''' A cell's number format, General for a cell that has none of its own.
    ''' </summary>
    Private Shared Function NumberFormatOf(cell As Excel.Range) As String
        Dim fmt As Object = cell.NumberFormat
        If fmt Is Nothing OrElse CStr(fmt) = "" Then Return "General"
        Return CStr(fmt)
    End Function

    Private Shared Function IsGeneral(fmt As String) As Boolean
        Return fmt Is Nothing OrElse fmt = "" OrElse String.Equals(fmt, "General", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Gives the selection the format change makes of the first cell's number format; General
    ''' first becomes the plain number format it shows (0, 0.0 ...).
    ''' </summary>
    Private Shared Sub ChangeFormat(rng As Excel.Range, change As Func(Of String, String), fromGeneral As Func(Of Integer, String))
        Dim first As Excel.Range = FirstCell(rng)
        Dim fmt As String = NumberFormatOf(first)
        Dim result As String
        If IsGeneral(fmt) Then
            result = fromGeneral(GeneralDecimals(first.Value))
        Else
            result = MapSections(fmt, change)
        End If
        If result <> fmt Then rng.NumberFormat = result
    End Sub

    ''' <summary>
    ''' The plain number format with the decimals given.
    ''' </summary>
    Private Shared Function PlainFormat(decimals As Integer) As String
        If decimals <= 0 Then Return "0"
        Return "0." & New String("0"c, decimals)
    End Function

    ''' <summary>
    ''' Gives the selection the number format after the first cell's one in a cycle of the
    ''' settings; counter holds the position reached (VELBENO_Language.NumberFormat*Ctr), so a
    ''' format listed twice still steps on.
    ''' </summary>
    Private Shared Sub FormatCycle(formats As List(Of String), ByRef counter As Integer, what As String)
        Dim rng As Excel.Range = SelectedRange()
        If rng Is Nothing Then Exit Sub
        Dim current As String = NumberFormatOf(FirstCell(rng))
        Dim index As Integer
        If counter >= 1 AndAlso counter <= formats.Count AndAlso formats(counter - 1) = current Then
            index = counter
        Else
            index = formats.IndexOf(current) + 1
        End If
        counter = NextStep(index, formats.Count)
        Try
            rng.NumberFormat = formats(counter - 1)
        Catch ex As Exception
            Log.Error(ex, "Excel refused the " & what & " number format " & formats(counter - 1))
        End Try
    End Sub

#End Region

#Region "DECIMALS"
    ''' <summary>
    ''' Decimal places and thousands scaling of the selection's number format.
    ''' </summary>
    Public Class DECIMALS

        Public Shared Sub Add()
            OnSelection(Sub(rng) ChangeFormat(rng, AddressOf AddDecimal, Function(d) PlainFormat(d + 1)), "decimals add")
        End Sub

        Public Shared Sub Remove()
            OnSelection(Sub(rng) ChangeFormat(rng, AddressOf RemoveDecimal, Function(d) PlainFormat(d - 1)), "decimals remove")
        End Sub

        ''' <summary>
        ''' Shows the numbers in thousands of the present unit (one scaling comma more).
        ''' </summary>
        Public Shared Sub Shift_Left()
            OnSelection(Sub(rng) ChangeFormat(rng, AddressOf AddScaling, Function(d) PlainFormat(d) & ","), "decimals shift left")
        End Sub

        ''' <summary>
        ''' Undoes one shift to the left (one scaling comma less).
        ''' </summary>
        Public Shared Sub Shift_Right()
            OnSelection(Sub(rng) ChangeFormat(rng, AddressOf RemoveScaling, Function(d) "General"), "decimals shift right")
        End Sub

    End Class
#End Region

#Region "NUMBER_FORMATS"
    ''' <summary>
    ''' The seven number format cycles. Each steps through the formats of its settings (as many as
    ''' its settings counter says) and keeps its position in VELBENO_Language.
    ''' </summary>
    Public Class NUMBER_FORMATS

        Private Shared Sub Run(formats As String(), count As Object, ByRef counter As Integer, what As String)
            Dim app As Excel._Application = Nothing
            Try
                app = XlApp()
                app.ScreenUpdating = False
                FormatCycle(Active(formats, count), counter, what)
            Catch ex As Exception
                Log.Error(ex, "Error while running the " & what & " number format cycle")
            Finally
                Try
                    If app IsNot Nothing Then app.ScreenUpdating = True
                Catch
                End Try
            End Try
        End Sub

        Public Shared Sub General_Cycle()
            Run({My.Settings.ToolsNumberFormatGeneral1, My.Settings.ToolsNumberFormatGeneral2, My.Settings.ToolsNumberFormatGeneral3, My.Settings.ToolsNumberFormatGeneral4, My.Settings.ToolsNumberFormatGeneral5}, My.Settings.ToolsNumberFormatGeneralCounter, VELBENO_Language.NumberFormatGeneralCtr, "general")
        End Sub

        Public Shared Sub Currency_Cycle()
            Run({My.Settings.ToolsNumberFormatCurrency1, My.Settings.ToolsNumberFormatCurrency2, My.Settings.ToolsNumberFormatCurrency3, My.Settings.ToolsNumberFormatCurrency4, My.Settings.ToolsNumberFormatCurrency5}, My.Settings.ToolsNumberFormatCurrencyCounter, VELBENO_Language.NumberFormatCurrencyCtr, "currency")
        End Sub

        Public Shared Sub Percent_Cycle()
            Run({My.Settings.ToolsNumberFormatPercent1, My.Settings.ToolsNumberFormatPercent2, My.Settings.ToolsNumberFormatPercent3, My.Settings.ToolsNumberFormatPercent4, My.Settings.ToolsNumberFormatPercent5}, My.Settings.ToolsNumberFormatPercentCounter, VELBENO_Language.NumberFormatPercentCtr, "percent")
        End Sub

        Public Shared Sub Multiple_Cycle()
            Run({My.Settings.ToolsNumberFormatMultiple1, My.Settings.ToolsNumberFormatMultiple2, My.Settings.ToolsNumberFormatMultiple3, My.Settings.ToolsNumberFormatMultiple4, My.Settings.ToolsNumberFormatMultiple5}, My.Settings.ToolsNumberFormatMultipleCounter, VELBENO_Language.NumberFormatMultipleCtr, "multiple")
        End Sub

        Public Shared Sub Date_Cycle()
            Run({My.Settings.ToolsNumberFormatDate1, My.Settings.ToolsNumberFormatDate2, My.Settings.ToolsNumberFormatDate3, My.Settings.ToolsNumberFormatDate4, My.Settings.ToolsNumberFormatDate5}, My.Settings.ToolsNumberFormatDateCounter, VELBENO_Language.NumberFormatDateCtr, "date")
        End Sub

        Public Shared Sub Ratio_Cycle()
            Run({My.Settings.ToolsNumberFormatRatio1, My.Settings.ToolsNumberFormatRatio2, My.Settings.ToolsNumberFormatRatio3, My.Settings.ToolsNumberFormatRatio4, My.Settings.ToolsNumberFormatRatio5}, My.Settings.ToolsNumberFormatRatioCounter, VELBENO_Language.NumberFormatRatioCtr, "ratio")
        End Sub

        Public Shared Sub Custom_Cycle()
            Run({My.Settings.ToolsNumberFormatCustom1, My.Settings.ToolsNumberFormatCustom2, My.Settings.ToolsNumberFormatCustom3, My.Settings.ToolsNumberFormatCustom4, My.Settings.ToolsNumberFormatCustom5}, My.Settings.ToolsNumberFormatCustomCounter, VELBENO_Language.NumberFormatCustomCtr, "custom")
        End Sub

    End Class
#End Region

#Region "FOOTNOTES"
    ''' <summary>
    ''' Footnote markers: a superscript number at the end of a cell's text (text cells) or at the
    ''' end of each section of its number format (numbers and formulas, whose value thus stays as it
    ''' is). A hidden marker keeps its number in invisible Unicode tag digits, so Show brings back
    ''' the same number.
    ''' </summary>
    Public Class FOOTNOTES

        Private Shared ReadOnly Superscripts As String = ChrW(&H2070) & ChrW(&HB9) & ChrW(&HB2) & ChrW(&HB3) & ChrW(&H2074) & ChrW(&H2075) & ChrW(&H2076) & ChrW(&H2077) & ChrW(&H2078) & ChrW(&H2079)

        ''' <summary>
        ''' The marker of footnote number n, shown or hidden.
        ''' </summary>
        Private Shared Function Marker(n As Integer, visible As Boolean) As String
            Dim sb As New System.Text.StringBuilder
            For Each d As Char In n.ToString(Globalization.CultureInfo.InvariantCulture)
                Dim digit As Integer = AscW(d) - AscW("0"c)
                sb.Append(If(visible, Superscripts(digit).ToString(), Char.ConvertFromUtf32(&HE0030 + digit)))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Splits the marker off the end of a text: the text before it, its number (0 when there
        ''' is none) and whether it is shown.
        ''' </summary>
        Private Shared Function SplitMarker(text As String, ByRef number As Integer, ByRef visible As Boolean) As String
            Dim digits As String = ""
            Dim i As Integer = text.Length
            visible = True
            While i > 0 AndAlso Superscripts.IndexOf(text(i - 1)) >= 0
                digits = Superscripts.IndexOf(text(i - 1)).ToString() & digits
                i -= 1
            End While
            If digits = "" Then
                While i > 1 AndAlso Char.IsSurrogatePair(text(i - 2), text(i - 1))
                    Dim cp As Integer = Char.ConvertToUtf32(text(i - 2), text(i - 1))
                    If cp < &HE0030 OrElse cp > &HE0039 Then Exit While
                    digits = (cp - &HE0030).ToString() & digits
                    i -= 2
                End While
                visible = False
            End If
            number = If(digits = "", 0, CInt(digits))
            Return text.Substring(0, i)
        End Function

        ''' <summary>
        ''' The same split for a number format section, whose marker is a quoted literal at its end.
        ''' </summary>
        Private Shared Function SplitSection(section As String, ByRef number As Integer, ByRef visible As Boolean) As String
            number = 0
            visible = True
            If section.Length < 3 OrElse Not section.EndsWith("""") Then Return section
            Dim open As Integer = section.LastIndexOf(""""c, section.Length - 2)
            If open < 0 Then Return section
            Dim literal As String = section.Substring(open + 1, section.Length - open - 2)
            Dim n As Integer
            Dim v As Boolean
            If literal = "" OrElse SplitMarker(literal, n, v) <> "" OrElse n = 0 Then Return section
            number = n
            visible = v
            Return section.Substring(0, open)
        End Function

        ''' <summary>
        ''' The footnote of a cell: what carries it (its text or its number format) split from it.
        ''' Returns False for an empty cell, which takes no footnote.
        ''' </summary>
        Private Shared Function Read(cell As Excel.Range, ByRef number As Integer, ByRef visible As Boolean) As Boolean
            If IsEmptyCell(cell) Then Return False
            If Not IsFormulaCell(cell) AndAlso TypeOf cell.Value Is String Then
                SplitMarker(CStr(cell.Value), number, visible)
            Else
                SplitSection(FormatSections(NumberFormatOf(cell))(0), number, visible)
            End If
            Return True
        End Function

        ''' <summary>
        ''' Writes a cell's footnote: number 0 removes it.
        ''' </summary>
        Private Shared Sub Write(cell As Excel.Range, number As Integer, visible As Boolean)
            Dim n As Integer
            Dim v As Boolean
            If Not IsFormulaCell(cell) AndAlso TypeOf cell.Value Is String Then
                Dim body As String = SplitMarker(CStr(cell.Value), n, v)
                cell.Value = body & If(number > 0, Marker(number, visible), "")
            Else
                cell.NumberFormat = MapSections(NumberFormatOf(cell),
                    Function(section)
                        Dim body As String = SplitSection(section, n, v)
                        If body = "" OrElse number = 0 Then Return body
                        Return body & """" & Marker(number, visible) & """"
                    End Function)
            End If
        End Sub

        ''' <summary>
        ''' Gives the footnoted (or, for Insert, all non-empty) cells of the selection their new
        ''' footnote: change gets a cell's number and visibility and sets them.
        ''' </summary>
        Private Shared Sub ChangeFootnotes(apply As Func(Of Integer, Boolean, Tuple(Of Integer, Boolean)), what As String)
            OnSelection(Sub(rng)
                            For Each cell As Excel.Range In CellsOf(rng)
                                Dim number As Integer
                                Dim visible As Boolean
                                If Not Read(cell, number, visible) Then Continue For
                                Dim result As Tuple(Of Integer, Boolean) = apply(number, visible)
                                If result.Item1 <> number OrElse result.Item2 <> visible Then Write(cell, result.Item1, result.Item2)
                            Next
                        End Sub, what)
        End Sub

        ''' <summary>
        ''' Puts footnote 1 on the selected cells, or, where the first footnoted cell has one, the
        ''' next number (after 9 the cycle starts at 1 again). All cells get the same number.
        ''' </summary>
        Public Shared Sub Insert_Cycle()
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim current As Integer = 0
            Try
                For Each cell As Excel.Range In CellsOf(rng)
                    Dim number As Integer
                    Dim visible As Boolean
                    If Read(cell, number, visible) AndAlso number > 0 Then
                        current = number
                        Exit For
                    End If
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while reading the footnotes")
            End Try
            Dim nextNumber As Integer = If(current >= 9, 1, current + 1)
            ChangeFootnotes(Function(n, v) Tuple.Create(nextNumber, True), "footnotes insert cycle")
        End Sub

        Public Shared Sub Delete()
            ChangeFootnotes(Function(n, v) Tuple.Create(0, True), "footnotes delete")
        End Sub

        Public Shared Sub Show()
            ChangeFootnotes(Function(n, v) Tuple.Create(n, If(n > 0, True, v)), "footnotes show")
        End Sub

        Public Shared Sub Hide()
            ChangeFootnotes(Function(n, v) Tuple.Create(n, If(n > 0, False, v)), "footnotes hide")
        End Sub

    End Class
#End Region

End Class
