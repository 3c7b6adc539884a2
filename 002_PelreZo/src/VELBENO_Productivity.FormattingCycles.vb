Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Productivity

#Region "Formatting helpers"

    ''' <summary>
    ''' Runs a formatting command on the selected range with the screen frozen; a selection that
    ''' is not a range (a chart, a shape) changes nothing. Errors are logged.
    ''' </summary>
    Private Shared Sub OnSelection(action As Action(Of Excel.Range), what As String)
        Dim app As Excel._Application = Nothing
        Try
            app = XlApp()
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            app.ScreenUpdating = False
            action(rng)
        Catch ex As Exception
            Log.Error(ex, "Error while running " & what)
        Finally
            Try
                If app IsNot Nothing Then app.ScreenUpdating = True
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The colour after the first cell's colour in a list of Excel colours.
    ''' </summary>
    Private Shared Function NextColor(colors As List(Of Integer), current As Object) As Integer
        Dim index As Integer = 0
        If current IsNot Nothing AndAlso IsNumeric(current) Then index = colors.IndexOf(CInt(CDbl(current))) + 1
        Return colors(NextStep(index, colors.Count) - 1)
    End Function

    Private Shared Function ColorsOf(colors As System.Drawing.Color(), counter As Object) As List(Of Integer)
        Return Active(colors, counter).Select(Function(c) XlColor(c)).ToList()
    End Function

    ''' <summary>
    ''' The line style and weight of the border types of the settings (the IDs the table and
    ''' productivity settings share): 1 hairline, 2 to 6 thin, 7 to 11 medium, 12 and 13 thick;
    ''' 2/7 dotted, 3/8 dash-dot-dot or slanted, 4/9 dash-dot, 5/10 dashed, 13 double.
    ''' </summary>
    Private Shared Function BorderLook(typeId As Integer) As Integer()
        Dim style As Integer
        Select Case typeId
            Case 2 : style = CInt(Excel.XlLineStyle.xlDot)
            Case 3, 7 : style = CInt(Excel.XlLineStyle.xlDashDotDot)
            Case 4, 9 : style = CInt(Excel.XlLineStyle.xlDashDot)
            Case 5, 10 : style = CInt(Excel.XlLineStyle.xlDash)
            Case 8 : style = CInt(Excel.XlLineStyle.xlSlantDashDot)
            Case 13 : style = CInt(Excel.XlLineStyle.xlDouble)
            Case Else : style = CInt(Excel.XlLineStyle.xlContinuous)
        End Select
        Dim weight As Integer
        Select Case typeId
            Case 1 : weight = CInt(Excel.XlBorderWeight.xlHairline)
            Case 7, 8, 9, 10, 11 : weight = CInt(Excel.XlBorderWeight.xlMedium)
            Case 12, 13 : weight = CInt(Excel.XlBorderWeight.xlThick)
            Case Else : weight = CInt(Excel.XlBorderWeight.xlThin)
        End Select
        Return {style, weight}
    End Function

    Private Shared Function HAlignOf(name As String) As Integer
        Select Case Trim(LCase(name))
            Case "left" : Return -4131
            Case "center" : Return -4108
            Case "right" : Return -4152
            Case "justify" : Return -4130
            Case "center across selection" : Return 7
            Case "distributed" : Return -4117
            Case "fill" : Return 5
            Case Else : Return 1 ' General
        End Select
    End Function

    Private Shared Function VAlignOf(name As String) As Integer
        Select Case Trim(LCase(name))
            Case "center" : Return -4108
            Case "top" : Return -4160
            Case "justify" : Return -4130
            Case "distributed" : Return -4117
            Case Else : Return -4107 ' Bottom
        End Select
    End Function

    ''' <summary>
    ''' Sets the next alignment of a list of Excel alignment numbers, after the first cell's one.
    ''' </summary>
    Private Shared Sub AlignmentCycle(rng As Excel.Range, values As List(Of Integer), horizontal As Boolean)
        Dim first As Object = FirstCell(rng)
        Dim current As Object = If(horizontal, first.HorizontalAlignment, first.VerticalAlignment)
        Dim index As Integer = 0
        If current IsNot Nothing AndAlso IsNumeric(current) Then index = values.IndexOf(CInt(current)) + 1
        Dim value As Integer = values(NextStep(index, values.Count) - 1)
        Dim target As Object = rng
        If horizontal Then
            target.HorizontalAlignment = value
        Else
            target.VerticalAlignment = value
        End If
    End Sub

#End Region

#Region "FONT_FILL_CYCLES"
    ''' <summary>
    ''' Fill and font colour cycles, alternate fills and font styles of the Formatting group.
    ''' </summary>
    Public Class FONT_FILL_CYCLES

        ''' <summary>
        ''' Fills the selection with the fill colour after the first cell's one.
        ''' </summary>
        Public Shared Sub Fill_Color_Cycle()
            OnSelection(Sub(rng)
                            Dim colors As List(Of Integer) = ColorsOf({My.Settings.ToolsFill1, My.Settings.ToolsFill2, My.Settings.ToolsFill3, My.Settings.ToolsFill4, My.Settings.ToolsFill5, My.Settings.ToolsFill6, My.Settings.ToolsFill7, My.Settings.ToolsFill8, My.Settings.ToolsFill9}, My.Settings.ToolsFillColorCounter)
                            Dim first As Object = FirstCell(rng)
                            ' A cell without fill matches no colour, so the cycle starts at its first colour.
                            Dim current As Object = first.Interior.Color
                            If CInt(first.Interior.ColorIndex) = xlNone Then current = Nothing
                            Dim target As Object = rng
                            target.Interior.Color = NextColor(colors, current)
                        End Sub, "fill color cycle")
        End Sub

        Public Shared Sub Fill_None()
            OnSelection(Sub(rng)
                            Dim target As Object = rng
                            target.Interior.ColorIndex = xlNone
                        End Sub, "fill none")
        End Sub

        ''' <summary>
        ''' Bands the selection: its 1st, 3rd, 5th ... columns (rows) get the alternate fill colour
        ''' of the settings, the others lose their fill.
        ''' </summary>
        Private Shared Sub FillAlternate(rng As Excel.Range, columns As Boolean, color As System.Drawing.Color)
            Dim ws As Excel.Worksheet = rng.Worksheet
            For Each area As Excel.Range In AreasOf(rng)
                Dim rows As Integer = area.Rows.Count
                Dim cols As Integer = area.Columns.Count
                Dim count As Integer = If(columns, cols, rows)
                For i As Integer = 1 To count
                    Dim band As Object
                    If columns Then
                        band = ws.Range(area.Cells.Item(1, i), area.Cells.Item(rows, i))
                    Else
                        band = ws.Range(area.Cells.Item(i, 1), area.Cells.Item(i, cols))
                    End If
                    If i Mod 2 = 1 Then
                        band.Interior.Color = XlColor(color)
                    Else
                        band.Interior.ColorIndex = xlNone
                    End If
                Next
            Next
        End Sub

        Public Shared Sub Fill_Alternate_Columns()
            OnSelection(Sub(rng) FillAlternate(rng, True, My.Settings.ToolsFillAltCol), "fill alternate columns")
        End Sub

        Public Shared Sub Fill_Alternate_Rows()
            OnSelection(Sub(rng) FillAlternate(rng, False, My.Settings.ToolsFillAltRow), "fill alternate rows")
        End Sub

        Public Shared Sub Font_Color_Cycle()
            OnSelection(Sub(rng)
                            Dim colors As List(Of Integer) = ColorsOf({My.Settings.ToolsFontColor1, My.Settings.ToolsFontColor2, My.Settings.ToolsFontColor3, My.Settings.ToolsFontColor4, My.Settings.ToolsFontColor5, My.Settings.ToolsFontColor6, My.Settings.ToolsFontColor7, My.Settings.ToolsFontColor8, My.Settings.ToolsFontColor9}, My.Settings.ToolsFontColorCounter)
                            Dim first As Object = FirstCell(rng)
                            Dim target As Object = rng
                            target.Font.Color = NextColor(colors, first.Font.Color)
                        End Sub, "font color cycle")
        End Sub

        Public Shared Sub Font_Color_Default()
            OnSelection(Sub(rng)
                            Dim target As Object = rng
                            target.Font.Color = XlColor(My.Settings.ToolsFontColorDef)
                        End Sub, "font color default")
        End Sub

        ''' <summary>
        ''' Gives the selection the font style (name, size, bold, italic, underline, strikethrough)
        ''' after the one the first cell matches.
        ''' </summary>
        Public Shared Sub Font_Style_Cycle()
            OnSelection(Sub(rng)
                            Dim styles As List(Of System.Drawing.Font) = Active({My.Settings.ToolsFontStyle1, My.Settings.ToolsFontStyle2, My.Settings.ToolsFontStyle3, My.Settings.ToolsFontStyle4, My.Settings.ToolsFontStyle5}, My.Settings.ToolsFontStyleCounter)
                            Dim first As Object = FirstCell(rng)
                            Dim font As Object = first.Font
                            Dim index As Integer = 0
                            For i As Integer = 0 To styles.Count - 1
                                Dim s As System.Drawing.Font = styles(i)
                                If CStr(font.Name) = s.Name AndAlso Math.Abs(CDbl(font.Size) - s.SizeInPoints) < 0.01 AndAlso CBool(font.Bold) = s.Bold AndAlso CBool(font.Italic) = s.Italic Then
                                    index = i + 1
                                    Exit For
                                End If
                            Next
                            Dim style As System.Drawing.Font = styles(NextStep(index, styles.Count) - 1)
                            Dim target As Object = rng
                            With target.Font
                                .Name = style.Name
                                .Size = style.SizeInPoints
                                .Bold = style.Bold
                                .Italic = style.Italic
                                .Underline = If(style.Underline, 2, xlNone)
                                .Strikethrough = style.Strikeout
                            End With
                        End Sub, "font style cycle")
        End Sub

    End Class
#End Region

#Region "SIZE"
    ''' <summary>
    ''' Font size cycle and steps.
    ''' </summary>
    Public Class SIZE

        ''' <summary>
        ''' The sizes of Excel's font size list, the steps of increase and decrease.
        ''' </summary>
        Private Shared ReadOnly StandardSizes As Double() = {8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72}

        Public Shared Sub Font_Size_Cycle()
            OnSelection(Sub(rng)
                            Dim sizes As List(Of Double) = Active({My.Settings.ToolsFontSize1, My.Settings.ToolsFontSize2, My.Settings.ToolsFontSize3, My.Settings.ToolsFontSize4, My.Settings.ToolsFontSize5}, My.Settings.ToolsFontSizeCounter).Select(Function(s) CDbl(s)).ToList()
                            Dim first As Object = FirstCell(rng)
                            Dim target As Object = rng
                            target.Font.Size = sizes(NextStep(IndexOfNumber(sizes, first.Font.Size), sizes.Count) - 1)
                        End Sub, "font size cycle")
        End Sub

        ''' <summary>
        ''' The next size of the list above (up) or below (down) the first cell's size; past the
        ''' ends of the list the size moves by ten points up, or one point down to 1.
        ''' </summary>
        Private Shared Sub StepSize(rng As Excel.Range, up As Boolean)
            Dim first As Object = FirstCell(rng)
            Dim current As Double = CDbl(first.Font.Size)
            Dim size As Double
            If up Then
                size = StandardSizes.Where(Function(s) s > current + 0.01).DefaultIfEmpty(Math.Min(409, current + 10)).First()
            Else
                size = StandardSizes.Where(Function(s) s < current - 0.01).DefaultIfEmpty(Math.Max(1, current - 1)).Last()
            End If
            Dim target As Object = rng
            target.Font.Size = size
        End Sub

        Public Shared Sub Font_Size_Increase()
            OnSelection(Sub(rng) StepSize(rng, True), "font size increase")
        End Sub

        Public Shared Sub Font_Size_Decrease()
            OnSelection(Sub(rng) StepSize(rng, False), "font size decrease")
        End Sub

    End Class
#End Region

#Region "MISC_FORMATTING"
    ''' <summary>
    ''' Underline and case cycles and text wrapping.
    ''' </summary>
    Public Class MISC_FORMATTING

        ''' <summary>
        ''' Excel's underline styles in cycle order: none, single, double, single accounting,
        ''' double accounting.
        ''' </summary>
        Private Shared ReadOnly Underlines As New List(Of Integer) From {xlNone, 2, -4119, 4, 5}

        Public Shared Sub Underline_Cycle()
            OnSelection(Sub(rng)
                            Dim first As Object = FirstCell(rng)
                            Dim current As Object = first.Font.Underline
                            Dim index As Integer = 1
                            If current IsNot Nothing AndAlso IsNumeric(current) Then index = Underlines.IndexOf(CInt(current)) + 1
                            Dim target As Object = rng
                            target.Font.Underline = Underlines(NextStep(index, Underlines.Count) - 1)
                        End Sub, "underline cycle")
        End Sub

        ''' <summary>
        ''' Changes the case of the text constants of the selection: UPPER, then lower, then
        ''' Proper, then UPPER again, the step chosen from the first text found. Numbers and
        ''' formulas stay as they are.
        ''' </summary>
        Public Shared Sub Case_Style_Cycle()
            OnSelection(Sub(rng)
                            Dim texts As List(Of Excel.Range) = CellsOf(rng).Where(Function(c) Not IsFormulaCell(c) AndAlso TypeOf c.Value Is String AndAlso CStr(c.Value) <> "").ToList()
                            If texts.Count = 0 Then Exit Sub
                            Dim sample As String = CStr(texts(0).Value)
                            Dim mode As VbStrConv
                            If sample = UCase(sample) Then
                                mode = VbStrConv.Lowercase
                            ElseIf sample = LCase(sample) Then
                                mode = VbStrConv.ProperCase
                            Else
                                mode = VbStrConv.Uppercase
                            End If
                            For Each cell As Excel.Range In texts
                                cell.Value = StrConv(CStr(cell.Value), mode)
                            Next
                        End Sub, "case style cycle")
        End Sub

        ''' <summary>
        ''' Turns text wrapping of the selection on, or off when the first cell wraps.
        ''' </summary>
        Public Shared Sub Wrap_Text()
            OnSelection(Sub(rng)
                            Dim first As Object = FirstCell(rng)
                            Dim wrapped As Object = first.WrapText
                            Dim target As Object = rng
                            target.WrapText = Not (wrapped IsNot Nothing AndAlso CBool(wrapped))
                        End Sub, "wrap text")
        End Sub

    End Class
#End Region

#Region "BORDERS"
    ''' <summary>
    ''' Border cycles per edge, clearing and border colours.
    ''' </summary>
    Public Class BORDERS

        Private Shared ReadOnly AllEdges As Integer() = {xlEdgeLeft, xlEdgeTop, xlEdgeBottom, xlEdgeRight, xlInsideVertical, xlInsideHorizontal}

        Private Shared Function TypeIds() As List(Of Integer)
            Return Active({My.Settings.ToolsBorderType1, My.Settings.ToolsBorderType2, My.Settings.ToolsBorderType3, My.Settings.ToolsBorderType4, My.Settings.ToolsBorderType5}, My.Settings.ToolsBorderTypeCounter)
        End Function

        Private Shared Function Border(rng As Excel.Range, edge As Integer) As Object
            Dim target As Object = rng
            Return target.Borders.Item(edge)
        End Function

        Private Shared Function HasLine(border As Object) As Boolean
            Dim style As Object = border.LineStyle
            Return style IsNot Nothing AndAlso IsNumeric(style) AndAlso CInt(style) <> xlNone
        End Function

        ''' <summary>
        ''' Steps the edges given through no line, then the border types of the settings in turn,
        ''' then no line again; the step follows the look of the first edge.
        ''' </summary>
        Private Shared Sub EdgeCycle(rng As Excel.Range, edges As Integer())
            Dim ids As List(Of Integer) = TypeIds()
            Dim current As Object = Border(rng, edges(0))
            Dim index As Integer = 0
            If HasLine(current) Then
                index = -1
                For i As Integer = 0 To ids.Count - 1
                    Dim look As Integer() = BorderLook(ids(i))
                    If CInt(current.LineStyle) = look(0) AndAlso CInt(current.Weight) = look(1) Then
                        index = i + 1
                        Exit For
                    End If
                Next
            End If
            For Each edge As Integer In edges
                Dim b As Object = Border(rng, edge)
                If index = ids.Count Then
                    ' Past the last type the edge is cleared.
                    b.LineStyle = xlNone
                Else
                    Dim look As Integer() = BorderLook(ids(Math.Max(index, 0)))
                    b.LineStyle = look(0)
                    b.Weight = look(1)
                End If
            Next
        End Sub

        Public Shared Sub Top_Cycle()
            OnSelection(Sub(rng) EdgeCycle(rng, {xlEdgeTop}), "border top cycle")
        End Sub

        Public Shared Sub Bot_Cycle()
            OnSelection(Sub(rng) EdgeCycle(rng, {xlEdgeBottom}), "border bottom cycle")
        End Sub

        Public Shared Sub Left_Cycle()
            OnSelection(Sub(rng) EdgeCycle(rng, {xlEdgeLeft}), "border left cycle")
        End Sub

        Public Shared Sub Right_Cycle()
            OnSelection(Sub(rng) EdgeCycle(rng, {xlEdgeRight}), "border right cycle")
        End Sub

        Public Shared Sub Around_Cycle()
            OnSelection(Sub(rng) EdgeCycle(rng, {xlEdgeTop, xlEdgeBottom, xlEdgeLeft, xlEdgeRight}), "border around cycle")
        End Sub

        ''' <summary>
        ''' Removes every border of the selection: edges, inside lines and diagonals.
        ''' </summary>
        Public Shared Sub Clear_Borders()
            OnSelection(Sub(rng)
                            For Each edge As Integer In AllEdges.Concat({xlDiagonalDown, xlDiagonalUp})
                                Border(rng, edge).LineStyle = xlNone
                            Next
                        End Sub, "clear borders")
        End Sub

        ''' <summary>
        ''' Colours the borders the selection has with the colour given; edges without a line
        ''' stay without one.
        ''' </summary>
        Private Shared Sub ColorBorders(rng As Excel.Range, color As Integer)
            For Each edge As Integer In AllEdges
                Dim b As Object = Border(rng, edge)
                If HasLine(b) Then b.Color = color
            Next
        End Sub

        ''' <summary>
        ''' Gives the selection's borders the border colour after the one of its first border.
        ''' </summary>
        Public Shared Sub Color_Cycle()
            OnSelection(Sub(rng)
                            Dim colors As List(Of Integer) = ColorsOf({My.Settings.ToolsBorderColor1, My.Settings.ToolsBorderColor2, My.Settings.ToolsBorderColor3, My.Settings.ToolsBorderColor4, My.Settings.ToolsBorderColor5, My.Settings.ToolsBorderColor6, My.Settings.ToolsBorderColor7, My.Settings.ToolsBorderColor8, My.Settings.ToolsBorderColor9}, My.Settings.ToolsBorderColorCounter)
                            Dim current As Object = Nothing
                            For Each edge As Integer In AllEdges
                                Dim b As Object = Border(rng, edge)
                                If HasLine(b) Then
                                    current = b.Color
                                    Exit For
                                End If
                            Next
                            If current Is Nothing Then
                                Log.Info("The selection has no borders to colour")
                                Exit Sub
                            End If
                            ColorBorders(rng, NextColor(colors, current))
                        End Sub, "border color cycle")
        End Sub

        Public Shared Sub Color_Default()
            OnSelection(Sub(rng) ColorBorders(rng, XlColor(My.Settings.ToolsBorderColorDef)), "border color default")
        End Sub

    End Class
#End Region

#Region "ALIGNMENT"
    ''' <summary>
    ''' Alignment cycles through the alignments the settings list.
    ''' </summary>
    Public Class ALIGNMENT

        Public Shared Sub Horizontal_Cycle()
            OnSelection(Sub(rng)
                            Dim names As List(Of String) = Active({My.Settings.ToolsAlignHor1, My.Settings.ToolsAlignHor2, My.Settings.ToolsAlignHor3, My.Settings.ToolsAlignHor4, My.Settings.ToolsAlignHor5, My.Settings.ToolsAlignHor6, My.Settings.ToolsAlignHor7, My.Settings.ToolsAlignHor8}, My.Settings.ToolsAlignHorCounter)
                            AlignmentCycle(rng, names.Select(Function(n) HAlignOf(n)).ToList(), True)
                        End Sub, "horizontal alignment cycle")
        End Sub

        Public Shared Sub Verical_Cycle()
            OnSelection(Sub(rng)
                            Dim names As List(Of String) = Active({My.Settings.ToolsAlignVer1, My.Settings.ToolsAlignVer2, My.Settings.ToolsAlignVer3, My.Settings.ToolsAlignVer4, My.Settings.ToolsAlignVer5}, My.Settings.ToolsAlignVerCounter)
                            AlignmentCycle(rng, names.Select(Function(n) VAlignOf(n)).ToList(), False)
                        End Sub, "vertical alignment cycle")
        End Sub

        ''' <summary>
        ''' Cycles the horizontal centring types of the settings (general, center, center across
        ''' selection).
        ''' </summary>
        Public Shared Sub Center_Cycle()
            OnSelection(Sub(rng)
                            Dim names As List(Of String) = Active({My.Settings.ToolsAlignCenter1, My.Settings.ToolsAlignCenter2, My.Settings.ToolsAlignCenter3}, My.Settings.ToolsAlignCenterCounter)
                            AlignmentCycle(rng, names.Select(Function(n) HAlignOf(n)).ToList(), True)
                        End Sub, "center alignment cycle")
        End Sub

    End Class
#End Region

#Region "INDENTATION"
    ''' <summary>
    ''' Indents from the left or the right. Each click indents one level more, up to the number of
    ''' levels of the settings, then the indent goes back to none.
    ''' </summary>
    Public Class INDENTATION

        Private Shared Sub Indent(rng As Excel.Range, alignment As Integer, levels As Integer)
            Dim first As Object = FirstCell(rng)
            Dim current As Object = first.HorizontalAlignment
            Dim level As Integer = 0
            If current IsNot Nothing AndAlso IsNumeric(current) AndAlso CInt(current) = alignment Then level = CInt(first.IndentLevel)
            Dim target As Object = rng
            target.HorizontalAlignment = alignment
            target.IndentLevel = If(level >= Math.Max(1, levels), 0, level + 1)
        End Sub

        Public Shared Sub Left()
            OnSelection(Sub(rng) Indent(rng, -4131, My.Settings.ToolsAlignIndentLeftCounter), "indent left")
        End Sub

        Public Shared Sub Right()
            OnSelection(Sub(rng) Indent(rng, -4152, My.Settings.ToolsAlignIndentRightCounter), "indent right")
        End Sub

    End Class
#End Region

End Class
