' Stand-in for Microsoft.Office.Interop.Excel's formatting objects: Font (of cells, kept in the ClosedXML
' styles, or of chart text, kept here), Interior, Borders/Border of cells, and the chart formats ChartFormat,
' FillFormat, LineFormat, ColorFormat, SoftEdgeFormat and TextFrame2.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Friend Module XlColors
        ''' <summary>Excel colours are &HBBGGRR.</summary>
        Public Function ColorToXL(rgb As Integer) As XLColor
            Return XLColor.FromArgb(rgb And &HFF, (rgb >> 8) And &HFF, (rgb >> 16) And &HFF)
        End Function

        ''' <summary>The format code Excel shows for a cell's number format: the text of a custom one, else the code of
        ''' the built-in format of that id (0 is "General", as Excel returns for a cell never formatted).</summary>
        Public Function FormatCode(nf As IXLNumberFormat) As String
            If Not String.IsNullOrEmpty(nf.Format) Then Return nf.Format
            Select Case nf.NumberFormatId
                Case 1 : Return "0"
                Case 2 : Return "0.00"
                Case 3 : Return "#,##0"
                Case 4 : Return "#,##0.00"
                Case 9 : Return "0%"
                Case 10 : Return "0.00%"
                Case 11 : Return "0.00E+00"
                Case 12 : Return "# ?/?"
                Case 13 : Return "# ??/??"
                Case 14 : Return "m/d/yyyy"
                Case 15 : Return "d-mmm-yy"
                Case 16 : Return "d-mmm"
                Case 17 : Return "mmm-yy"
                Case 18 : Return "h:mm AM/PM"
                Case 19 : Return "h:mm:ss AM/PM"
                Case 20 : Return "h:mm"
                Case 21 : Return "h:mm:ss"
                Case 22 : Return "m/d/yyyy h:mm"
                Case 37 : Return "#,##0 ;(#,##0)"
                Case 38 : Return "#,##0 ;[Red](#,##0)"
                Case 39 : Return "#,##0.00;(#,##0.00)"
                Case 40 : Return "#,##0.00;[Red](#,##0.00)"
                Case 45 : Return "mm:ss"
                Case 46 : Return "[h]:mm:ss"
                Case 47 : Return "mmss.0"
                Case 48 : Return "##0.0E+0"
                Case 49 : Return "@"
                ' Ids not listed above come back as "General" here, such as the currency ones 5 to
                ' 8, the accounting ones 41 to 44 and the locale date ones. Excel instead returns
                ' the code of that built-in format.
                Case Else : Return "General"
            End Select
        End Function

        Public Function ColorFromXL(c As XLColor) As Integer
            Try
                If c.ColorType = XLColorType.Color Then
                    Dim col = c.Color
                    Return col.R Or (CInt(col.G) << 8) Or (CInt(col.B) << 16)
                End If
            Catch ex As Exception
            End Try
            ' A theme or indexed colour, or one whose reading throws, gives 0 (black) here, where
            ' Excel reports the RGB the colour resolves to. Font.Color, Interior.Color and
            ' Border.Color all read through this.
            Return 0
        End Function
    End Module

    ''' <summary>A font: of a range (read from / written to its cells' styles) or of a chart element (held here).
    ''' A chart font made for a whole collection (DataLabels.Font) passes what is set on to its members' fonts.</summary>
    Public Class Font
        Private ReadOnly m_Range As Range
        Private ReadOnly m_Values As New Dictionary(Of String, Object)
        Friend m_FanOut As Func(Of IEnumerable(Of Font))

        Public Sub New()
        End Sub

        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Private Function GetChart(name As String, dflt As Object) As Object
            Dim v As Object = Nothing
            If m_Values.TryGetValue(name, v) Then Return v
            Return dflt
        End Function

        Private Sub SetChart(name As String, v As Object)
            m_Values(name) = v
            If m_FanOut IsNot Nothing Then
                For Each f In m_FanOut()
                    CallByName(f, name, CallType.Let, v)
                Next
            End If
        End Sub

        ''' <summary>Takes what was set on another chart font.</summary>
        Friend Sub CopySet(source As Font)
            For Each kv In source.m_Values
                m_Values(kv.Key) = kv.Value
            Next
        End Sub

        Private Function GetCells(getter As Func(Of IXLFont, Object)) As Object
            Dim first As Object = Nothing, seen = False
            For Each p In m_Range.CellPositions()
                Dim v = getter(m_Range.Cell(p.Item1, p.Item2).Style.Font)
                If Not seen Then
                    first = v : seen = True
                ElseIf Not Object.Equals(first, v) Then
                    ' Cells that differ give Nothing here, where Excel's Range.Font returns Null
                    ' (DBNull.Value through interop) for a mixed range. A caller that tests
                    ' IsDBNull therefore does not catch the mixed case with this stub.
                    Return Nothing
                End If
            Next
            Return first
        End Function

        Public Property Bold As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Bold", False)
                Return GetCells(Function(f) f.Bold)
            End Get
            Set(value As Object)
                If m_Range Is Nothing Then SetChart("Bold", CBool(value)) : Return
                Dim b = CBool(value)
                m_Range.ForEachStyle(Sub(s) s.Font.Bold = b)
            End Set
        End Property

        Public Property Italic As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Italic", False)
                Return GetCells(Function(f) f.Italic)
            End Get
            Set(value As Object)
                If m_Range Is Nothing Then SetChart("Italic", CBool(value)) : Return
                Dim b = CBool(value)
                m_Range.ForEachStyle(Sub(s) s.Font.Italic = b)
            End Set
        End Property

        Public Property Strikethrough As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Strikethrough", False)
                Return GetCells(Function(f) f.Strikethrough)
            End Get
            Set(value As Object)
                If m_Range Is Nothing Then SetChart("Strikethrough", CBool(value)) : Return
                Dim b = CBool(value)
                m_Range.ForEachStyle(Sub(s) s.Font.Strikethrough = b)
            End Set
        End Property

        ''' <summary>XlUnderlineStyle: xlUnderlineStyleNone -4142, Single 2, Double -4119, SingleAccounting 4, DoubleAccounting 5.</summary>
        Public Property Underline As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Underline", XlUnderlineStyle.xlUnderlineStyleNone)
                Return GetCells(Function(f) UnderlineToXl(f.Underline))
            End Get
            Set(value As Object)
                Dim n As Integer = If(TypeOf value Is Boolean, If(CBool(value), XlUnderlineStyle.xlUnderlineStyleSingle, XlUnderlineStyle.xlUnderlineStyleNone), CInt(value))
                If m_Range Is Nothing Then SetChart("Underline", n) : Return
                Dim u = If(n = XlUnderlineStyle.xlUnderlineStyleSingle, XLFontUnderlineValues.Single, If(n = XlUnderlineStyle.xlUnderlineStyleDouble, XLFontUnderlineValues.Double,
                        If(n = 4, XLFontUnderlineValues.SingleAccounting, If(n = 5, XLFontUnderlineValues.DoubleAccounting, XLFontUnderlineValues.None))))
                m_Range.ForEachStyle(Sub(s) s.Font.Underline = u)
            End Set
        End Property

        Private Shared Function UnderlineToXl(u As XLFontUnderlineValues) As Integer
            Select Case u
                Case XLFontUnderlineValues.Single : Return XlUnderlineStyle.xlUnderlineStyleSingle
                Case XLFontUnderlineValues.Double : Return XlUnderlineStyle.xlUnderlineStyleDouble
                Case XLFontUnderlineValues.SingleAccounting : Return 4
                Case XLFontUnderlineValues.DoubleAccounting : Return 5
                Case Else : Return XlUnderlineStyle.xlUnderlineStyleNone
            End Select
        End Function

        Public Property Name As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Name", "Calibri")
                Return GetCells(Function(f) f.FontName)
            End Get
            Set(value As Object)
                If m_Range Is Nothing Then SetChart("Name", CStr(value)) : Return
                Dim n = CStr(value)
                m_Range.ForEachStyle(Sub(s) s.Font.FontName = n)
            End Set
        End Property

        Public Property Size As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Size", 10.0)
                Return GetCells(Function(f) f.FontSize)
            End Get
            Set(value As Object)
                If m_Range Is Nothing Then SetChart("Size", CDbl(value)) : Return
                Dim n = CDbl(value)
                m_Range.ForEachStyle(Sub(s) s.Font.FontSize = n)
            End Set
        End Property

        Public Property Color As Object
            Get
                If m_Range Is Nothing Then Return GetChart("Color", 0)
                Return GetCells(Function(f) XlColors.ColorFromXL(f.FontColor))
            End Get
            Set(value As Object)
                ' .NET's COM interop passes a System.Drawing.Color in a VARIANT as its OLE colour.
                If TypeOf value Is System.Drawing.Color Then value = System.Drawing.ColorTranslator.ToOle(CType(value, System.Drawing.Color))
                If m_Range Is Nothing Then SetChart("Color", CInt(value)) : Return
                Dim c = XlColors.ColorToXL(CInt(value))
                m_Range.ForEachStyle(Sub(s) s.Font.FontColor = c)
            End Set
        End Property
    End Class

    ''' <summary>The fill of cells.</summary>
    Public Class Interior
        Private ReadOnly m_Range As Range

        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Public Property Color As Object
            Get
                ' Only the cell at the range's Row and Column is read, where Excel returns Null
                ' when the cells' fill colours differ.
                Dim s = m_Range.Cell(m_Range.Row, m_Range.Column).Style.Fill
                If s.PatternType = XLFillPatternValues.None Then Return &HFFFFFF
                Return XlColors.ColorFromXL(s.BackgroundColor)
            End Get
            Set(value As Object)
                Dim c = XlColors.ColorToXL(CInt(value))
                m_Range.ForEachStyle(Sub(s)
                                         s.Fill.PatternType = XLFillPatternValues.Solid
                                         s.Fill.BackgroundColor = c
                                     End Sub)
            End Set
        End Property

        ''' <summary>xlPatternSolid 1, xlPatternNone -4142 (other patterns are kept as solid/gray ones ClosedXML knows).</summary>
        Public Property Pattern As Object
            Get
                Select Case m_Range.Cell(m_Range.Row, m_Range.Column).Style.Fill.PatternType
                    Case XLFillPatternValues.None : Return XlPattern.xlPatternNone
                    Case XLFillPatternValues.Solid : Return XlPattern.xlPatternSolid
                    Case XLFillPatternValues.Gray125 : Return XlPattern.xlPatternGray8
                    Case XLFillPatternValues.Gray0625 : Return XlPattern.xlPatternGray16
                    Case XLFillPatternValues.LightGray : Return XlPattern.xlPatternGray25
                    Case XLFillPatternValues.MediumGray : Return XlPattern.xlPatternGray50
                    Case XLFillPatternValues.DarkGray : Return XlPattern.xlPatternGray75
                    ' A ClosedXML pattern not matched above reads back as xlPatternSolid, where
                    ' Excel would report that pattern's own constant. A striped fill loaded from a
                    ' file is one example.
                    Case Else : Return XlPattern.xlPatternSolid
                End Select
            End Get
            Set(value As Object)
                Dim p As XLFillPatternValues
                Select Case CInt(value)
                    Case XlPattern.xlPatternNone : p = XLFillPatternValues.None
                    Case XlPattern.xlPatternGray8 : p = XLFillPatternValues.Gray125
                    Case XlPattern.xlPatternGray16 : p = XLFillPatternValues.Gray0625
                    Case XlPattern.xlPatternGray25 : p = XLFillPatternValues.LightGray
                    Case XlPattern.xlPatternGray50 : p = XLFillPatternValues.MediumGray
                    Case XlPattern.xlPatternGray75 : p = XLFillPatternValues.DarkGray
                    Case Else : p = XLFillPatternValues.Solid
                End Select
                m_Range.ForEachStyle(Sub(s) s.Fill.PatternType = p)
            End Set
        End Property

        ''' <summary>Setting xlNone (-4142) clears the fill.</summary>
        Public Property ColorIndex As Object
            Get
                ' Any filled cell reads xlColorIndexAutomatic here, where Excel returns the
                ' palette index of the fill colour.
                If m_Range.Cell(m_Range.Row, m_Range.Column).Style.Fill.PatternType = XLFillPatternValues.None Then Return XlColorIndex.xlColorIndexNone
                Return XlColorIndex.xlColorIndexAutomatic
            End Get
            Set(value As Object)
                ' Only xlNone has an effect here. Excel fills the cells with the palette colour
                ' for an index from 1 to 56, but this stub ignores such a value.
                If CInt(value) = XlColorIndex.xlColorIndexNone Then m_Range.ForEachStyle(Sub(s) s.Fill.PatternType = XLFillPatternValues.None)
            End Set
        End Property
    End Class

    ''' <summary>The borders of cells: one edge or inside line (Borders(xlEdgeTop)), or all of them (Borders.LineStyle).</summary>
    Public Class Borders
        Implements IEnumerable
        Private ReadOnly m_Range As Range

        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Private Shared ReadOnly AllEdges As XlBordersIndex() = {XlBordersIndex.xlEdgeLeft, XlBordersIndex.xlEdgeTop, XlBordersIndex.xlEdgeBottom, XlBordersIndex.xlEdgeRight, XlBordersIndex.xlInsideVertical, XlBordersIndex.xlInsideHorizontal}

        Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
            Get
                Return New Border(m_Range, {Index})
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return AllEdges.Length
            End Get
        End Property

        Public Property LineStyle As Object
            Get
                Return New Border(m_Range, AllEdges).LineStyle
            End Get
            Set(value As Object)
                Dim b As New Border(m_Range, AllEdges) : b.LineStyle = value
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return New Border(m_Range, AllEdges).Weight
            End Get
            Set(value As Object)
                Dim b As New Border(m_Range, AllEdges) : b.Weight = value
            End Set
        End Property

        Public Property Color As Object
            Get
                Return New Border(m_Range, AllEdges).Color
            End Get
            Set(value As Object)
                Dim b As New Border(m_Range, AllEdges) : b.Color = value
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return AllEdges.Select(Function(e) New Border(m_Range, {e})).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Border
        Private ReadOnly m_Range As Range
        Private ReadOnly m_Edges As XlBordersIndex()

        Friend Sub New(r As Range, edges As XlBordersIndex())
            m_Range = r : m_Edges = edges
        End Sub

        ' the (cell, side) pairs that make up the given edges of every area
        Private Iterator Function Sides() As IEnumerable(Of Tuple(Of IXLCell, Integer))
            For Each a In m_Range.m_Areas
                For Each e In m_Edges
                    For r = a.R1 To a.R2
                        For c = a.C1 To a.C2
                            Dim cl As IXLCell = Nothing
                            Select Case e
                                Case XlBordersIndex.xlEdgeTop : If r = a.R1 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(e))
                                Case XlBordersIndex.xlEdgeBottom : If r = a.R2 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(e))
                                Case XlBordersIndex.xlEdgeLeft : If c = a.C1 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(e))
                                Case XlBordersIndex.xlEdgeRight : If c = a.C2 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(e))
                                Case XlBordersIndex.xlInsideHorizontal : If r < a.R2 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(XlBordersIndex.xlEdgeBottom))
                                Case XlBordersIndex.xlInsideVertical : If c < a.C2 Then Yield Tuple.Create(m_Range.Cell(r, c), CInt(XlBordersIndex.xlEdgeRight))
                                Case XlBordersIndex.xlDiagonalDown, XlBordersIndex.xlDiagonalUp : Yield Tuple.Create(m_Range.Cell(r, c), CInt(e))
                            End Select
                        Next
                    Next
                Next
            Next
        End Function

        Private Shared Function GetStyle(cl As IXLCell, side As Integer) As XLBorderStyleValues
            Dim b = cl.Style.Border
            Select Case side
                Case XlBordersIndex.xlEdgeTop : Return b.TopBorder
                Case XlBordersIndex.xlEdgeBottom : Return b.BottomBorder
                Case XlBordersIndex.xlEdgeLeft : Return b.LeftBorder
                Case XlBordersIndex.xlEdgeRight : Return b.RightBorder
                ' Both diagonals read ClosedXML's single DiagonalBorder without checking the
                ' DiagonalUp or DiagonalDown flag. So Borders(xlDiagonalUp) reports the down
                ' diagonal's style even when only that one is drawn, where Excel gives
                ' xlLineStyleNone for the undrawn diagonal.
                Case Else : Return b.DiagonalBorder
            End Select
        End Function

        Private Shared Sub SetStyle(cl As IXLCell, side As Integer, v As XLBorderStyleValues)
            Dim b = cl.Style.Border
            Select Case side
                Case XlBordersIndex.xlEdgeTop : b.TopBorder = v
                Case XlBordersIndex.xlEdgeBottom : b.BottomBorder = v
                Case XlBordersIndex.xlEdgeLeft : b.LeftBorder = v
                Case XlBordersIndex.xlEdgeRight : b.RightBorder = v
                Case XlBordersIndex.xlDiagonalDown : b.DiagonalBorder = v : b.DiagonalDown = True
                Case XlBordersIndex.xlDiagonalUp : b.DiagonalBorder = v : b.DiagonalUp = True
            End Select
        End Sub

        Private Shared Sub SetColor(cl As IXLCell, side As Integer, c As XLColor)
            Dim b = cl.Style.Border
            Select Case side
                Case XlBordersIndex.xlEdgeTop : b.TopBorderColor = c
                Case XlBordersIndex.xlEdgeBottom : b.BottomBorderColor = c
                Case XlBordersIndex.xlEdgeLeft : b.LeftBorderColor = c
                Case XlBordersIndex.xlEdgeRight : b.RightBorderColor = c
                Case Else : b.DiagonalBorderColor = c
            End Select
        End Sub

        Private Shared Function GetColor(cl As IXLCell, side As Integer) As XLColor
            Dim b = cl.Style.Border
            Select Case side
                Case XlBordersIndex.xlEdgeTop : Return b.TopBorderColor
                Case XlBordersIndex.xlEdgeBottom : Return b.BottomBorderColor
                Case XlBordersIndex.xlEdgeLeft : Return b.LeftBorderColor
                Case XlBordersIndex.xlEdgeRight : Return b.RightBorderColor
                Case Else : Return b.DiagonalBorderColor
            End Select
        End Function

        Private Function FirstStyle() As XLBorderStyleValues
            For Each s In Sides()
                Return GetStyle(s.Item1, s.Item2)
            Next
            Return XLBorderStyleValues.None
        End Function

        ''' <summary>XlLineStyle: xlContinuous, xlDash, xlDot, xlDouble, xlDashDot, xlDashDotDot, xlSlantDashDot, xlLineStyleNone.</summary>
        Public Property LineStyle As Object
            Get
                ' The first (cell, side) pair found decides the answer for the whole range, and
                ' Borders.LineStyle and Borders.Weight read the same way over all six edges. Excel
                ' returns Null when the cells' borders differ.
                Select Case FirstStyle()
                    Case XLBorderStyleValues.None : Return XlLineStyle.xlLineStyleNone
                    Case XLBorderStyleValues.Dashed, XLBorderStyleValues.MediumDashed : Return XlLineStyle.xlDash
                    Case XLBorderStyleValues.Dotted, XLBorderStyleValues.Hair : Return If(FirstStyle() = XLBorderStyleValues.Hair, XlLineStyle.xlContinuous, XlLineStyle.xlDot)
                    Case XLBorderStyleValues.Double : Return XlLineStyle.xlDouble
                    Case XLBorderStyleValues.DashDot, XLBorderStyleValues.MediumDashDot : Return XlLineStyle.xlDashDot
                    Case XLBorderStyleValues.DashDotDot, XLBorderStyleValues.MediumDashDotDot : Return XlLineStyle.xlDashDotDot
                    Case XLBorderStyleValues.SlantDashDot : Return XlLineStyle.xlSlantDashDot
                    Case Else : Return XlLineStyle.xlContinuous
                End Select
            End Get
            Set(value As Object)
                Dim w = CurrentWeight()
                Apply(CInt(value), w)
            End Set
        End Property

        Private Function CurrentWeight() As Integer
            Select Case FirstStyle()
                Case XLBorderStyleValues.Hair : Return XlBorderWeight.xlHairline
                Case XLBorderStyleValues.Medium, XLBorderStyleValues.MediumDashed, XLBorderStyleValues.MediumDashDot, XLBorderStyleValues.MediumDashDotDot : Return XlBorderWeight.xlMedium
                Case XLBorderStyleValues.Thick, XLBorderStyleValues.Double : Return XlBorderWeight.xlThick ' as Excel reports a double line
                Case Else : Return XlBorderWeight.xlThin
            End Select
        End Function

        Public Property Weight As Object
            Get
                Return CurrentWeight()
            End Get
            Set(value As Object)
                Dim ls = CInt(LineStyle)
                If ls = XlLineStyle.xlLineStyleNone Then ls = XlLineStyle.xlContinuous
                Apply(ls, CInt(value))
            End Set
        End Property

        Private Sub Apply(lineStyle As Integer, weight As Integer)
            Dim st As XLBorderStyleValues
            Select Case lineStyle
                Case XlLineStyle.xlLineStyleNone : st = XLBorderStyleValues.None
                Case XlLineStyle.xlDash : st = If(weight = XlBorderWeight.xlMedium OrElse weight = XlBorderWeight.xlThick, XLBorderStyleValues.MediumDashed, XLBorderStyleValues.Dashed)
                Case XlLineStyle.xlDot : st = XLBorderStyleValues.Dotted
                Case XlLineStyle.xlDouble : st = XLBorderStyleValues.Double
                Case XlLineStyle.xlDashDot : st = If(weight = XlBorderWeight.xlMedium, XLBorderStyleValues.MediumDashDot, XLBorderStyleValues.DashDot)
                Case XlLineStyle.xlDashDotDot : st = If(weight = XlBorderWeight.xlMedium, XLBorderStyleValues.MediumDashDotDot, XLBorderStyleValues.DashDotDot)
                Case XlLineStyle.xlSlantDashDot : st = XLBorderStyleValues.SlantDashDot
                Case Else
                    Select Case weight
                        Case XlBorderWeight.xlHairline : st = XLBorderStyleValues.Hair
                        Case XlBorderWeight.xlMedium : st = XLBorderStyleValues.Medium
                        Case XlBorderWeight.xlThick : st = XLBorderStyleValues.Thick
                        Case Else : st = XLBorderStyleValues.Thin
                    End Select
            End Select
            For Each s In Sides().ToList()
                SetStyle(s.Item1, s.Item2, st)
            Next
            m_Range.m_Sheet.Workbook.Saved = False
        End Sub

        Public Property Color As Object
            Get
                For Each s In Sides()
                    Return XlColors.ColorFromXL(GetColor(s.Item1, s.Item2))
                Next
                Return 0
            End Get
            Set(value As Object)
                Dim c = XlColors.ColorToXL(CInt(value))
                For Each s In Sides().ToList()
                    SetColor(s.Item1, s.Item2, c)
                Next
            End Set
        End Property
    End Class

    ' ---------------------------------------------------------------- chart / shape formats (held here)

    Public Class ChartFormat
        Private m_Fill As FillFormat
        Private m_Line As LineFormat
        Private m_SoftEdge As SoftEdgeFormat
        Private m_TextFrame2 As TextFrame2

        Public ReadOnly Property Fill As FillFormat
            Get
                If m_Fill Is Nothing Then m_Fill = New FillFormat()
                Return m_Fill
            End Get
        End Property

        Public ReadOnly Property Line As LineFormat
            Get
                If m_Line Is Nothing Then m_Line = New LineFormat()
                Return m_Line
            End Get
        End Property

        Public ReadOnly Property SoftEdge As SoftEdgeFormat
            Get
                If m_SoftEdge Is Nothing Then m_SoftEdge = New SoftEdgeFormat()
                Return m_SoftEdge
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2
            Get
                If m_TextFrame2 Is Nothing Then m_TextFrame2 = New TextFrame2()
                Return m_TextFrame2
            End Get
        End Property
    End Class

    Public Class FillFormat
        Private m_ForeColor As ColorFormat
        Private m_BackColor As ColorFormat

        Public ReadOnly Property ForeColor As ColorFormat
            Get
                If m_ForeColor Is Nothing Then m_ForeColor = New ColorFormat()
                Return m_ForeColor
            End Get
        End Property

        Public ReadOnly Property BackColor As ColorFormat
            Get
                If m_BackColor Is Nothing Then m_BackColor = New ColorFormat() With {.RGB = &HFFFFFF}
                Return m_BackColor
            End Get
        End Property

        Public Property Visible As Global.Microsoft.Office.Core.MsoTriState = Global.Microsoft.Office.Core.MsoTriState.msoTrue
        Public Property Transparency As Single

        ''' <summary>Solid or the pattern last set (Patterned).</summary>
        Public Property Pattern As Global.Microsoft.Office.Core.MsoPatternType
        ''' <summary>
        ''' IsSolid is not a member of Excel's FillFormat, which tells solid from patterned fills
        ''' through its Type property (msoFillSolid, msoFillPatterned). This stub has no Type
        ''' property.
        ''' </summary>
        Public Property IsSolid As Boolean = True

        Public Sub Solid()
            IsSolid = True
            Visible = Global.Microsoft.Office.Core.MsoTriState.msoTrue
        End Sub

        Public Sub Patterned(Pattern As Global.Microsoft.Office.Core.MsoPatternType)
            Me.Pattern = Pattern
            IsSolid = False
            Visible = Global.Microsoft.Office.Core.MsoTriState.msoTrue
        End Sub
    End Class

    Public Class LineFormat
        Private m_ForeColor As ColorFormat

        Public ReadOnly Property ForeColor As ColorFormat
            Get
                If m_ForeColor Is Nothing Then m_ForeColor = New ColorFormat()
                Return m_ForeColor
            End Get
        End Property

        Public Property DashStyle As Global.Microsoft.Office.Core.MsoLineDashStyle = Global.Microsoft.Office.Core.MsoLineDashStyle.msoLineSolid
        Public Property Style As Global.Microsoft.Office.Core.MsoLineStyle = Global.Microsoft.Office.Core.MsoLineStyle.msoLineSingle
        Public Property Visible As Global.Microsoft.Office.Core.MsoTriState = Global.Microsoft.Office.Core.MsoTriState.msoTrue
        Public Property Weight As Single = 0.75F
        Public Property Transparency As Single
        Public Property EndArrowheadLength As Global.Microsoft.Office.Core.MsoArrowheadLength
        Public Property EndArrowheadStyle As Global.Microsoft.Office.Core.MsoArrowheadStyle
        Public Property EndArrowheadWidth As Global.Microsoft.Office.Core.MsoArrowheadWidth
    End Class

    Public Class ColorFormat
        ''' <summary>
        ''' Only the RGB value is held. Excel's ColorFormat also has ObjectThemeColor, SchemeColor,
        ''' TintAndShade and Brightness, none of which exist here, so a theme colour cannot be set
        ''' or read.
        ''' </summary>
        Public Property RGB As Integer
    End Class

    Public Class SoftEdgeFormat
        ''' <summary>
        ''' Excel's SoftEdgeFormat also has a Type property (MsoSoftEdgeType); only Radius is kept
        ''' here.
        ''' </summary>
        Public Property Radius As Single
    End Class

    Public Class TextFrame2
        Private m_TextRange As Global.Microsoft.Office.Core.TextRange2

        Public Property AutoSize As Global.Microsoft.Office.Core.MsoAutoSize
        Public Property Orientation As Global.Microsoft.Office.Core.MsoTextOrientation = Global.Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal
        Public Property WordWrap As Global.Microsoft.Office.Core.MsoTriState = Global.Microsoft.Office.Core.MsoTriState.msoTrue

        Public ReadOnly Property TextRange As Global.Microsoft.Office.Core.TextRange2
            Get
                If m_TextRange Is Nothing Then m_TextRange = New Global.Microsoft.Office.Core.TextRange2()
                Return m_TextRange
            End Get
        End Property
    End Class

End Namespace
