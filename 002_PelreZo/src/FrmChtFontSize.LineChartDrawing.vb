Imports System.Drawing.Drawing2D

Partial Public Class FrmChtFontSize
    Inherits System.Windows.Forms.Form

#Region "Chart"

    ''' <summary>
    ''' Draws the line-chart preview onto g with every coordinate taken relative to Pos, the left
    ''' end of the horizontal axis. The drawing reaches 220 px to the right of Pos and up to 135 px
    ''' above it, where the top of the "110" label sits. The month labels hang below Pos.Y by 5 px
    ''' plus the font height. LinePattern is read as 0–4, LineStyle as 0–4, MarkerStyle as 0–3 and
    ''' MarkerPattern as 0–49.
    ''' </summary>
    Private Sub DrawChart_Line(ByVal g As Graphics, ByVal Pos As Point, ByVal LineColor As Color, ByVal LinePattern As Integer, ByVal LineStyle As Integer, ByVal MarkerColor As Color, ByVal MarkerPattern As Integer, ByVal MarkerStyle As Integer, ByVal DLFontColor As Color, ByVal DLFontName As String, ByVal DLFontBold As Boolean, ByVal DLFontItalic As Boolean, ByVal DLFontUnderline As Boolean, ByVal DLFontStrike As Boolean, ByVal CATFontColor As Color, ByVal CATFontName As String, ByVal CATFontBold As Boolean, ByVal CATFontItalic As Boolean, ByVal CATFontUnderline As Boolean, ByVal CATFontStrike As Boolean)
        ' Each GDI+ object the method creates starts as Nothing before the Try. The Finally block
        ' can then test each variable and dispose only the objects that were actually created
        ' before a failure. A variable still holding Nothing is skipped.
        Dim penHorizonShadow As Pen = Nothing
        ' strfmtLabel is a default StringFormat with no alignment set. Every DrawString below
        ' therefore treats its (x, y) as the top-left corner of the text, and all label offsets
        ' further down are measured on that basis.
        Dim strfmtLabel As StringFormat = Nothing
        ' myfontdl holds the data-label typeface. It is built from the DL parameters only and is
        ' used by the five DLTemp strings alone.
        Dim myfontdl As System.Drawing.Font = Nothing
        ' myfont1 and myfont2 are declared as Brush, not Font. They carry the two label colours,
        ' while myfontdl and myfontcat carry the typefaces.
        Dim myfont1 As Brush = Nothing
        ' myfontcat is built only from the CAT parameters and is used only for the five month
        ' labels under the axis.
        Dim myfontcat As System.Drawing.Font = Nothing
        Dim myfont2 As Brush = Nothing
        ' penLine (3 px) and penMarker (1.5 px) are both built from LineColor, so every series
        ' line shares the chosen line colour. MarkerColor reaches only penMarkerBorder and the
        ' marker fill brush.
        Dim penLine As Pen = Nothing
        ' penMarker draws the thin series lines of LineStyle 1 to 4 and never a marker outline.
        ' Every marker outline is drawn with penMarkerBorder instead, so LinePattern never dashes
        ' a marker.
        Dim penMarker As Pen = Nothing
        ' penMarkerBorder is a 1 px pen in MarkerColor. It outlines every square, circle, triangle
        ' and diamond, whatever the line colour is.
        Dim penMarkerBorder As Pen = Nothing
        ' brushMarkerPattern is created once per call and shared by all five markers of whichever
        ' shape is chosen. All markers in one preview therefore always carry the same fill.
        Dim brushMarkerPattern As Brush = Nothing
        ' All drawing is inside one Try whose Finally releases the resources, so a failure anywhere in
        ' the preview is reported only through the log.
        Try
            ' The whole surface is wiped each call, so no part of an earlier preview survives.
            ' White here is also the hatch background and the fill for marker pattern 1.
            g.Clear(Color.White)
            ' Antialiasing is set before any drawing so the slanted segments and marker edges are
            ' smoothed. It also makes 1.5 px pens render as partly covered pixels, not rounded to
            ' whole ones.
            g.SmoothingMode = SmoothingMode.AntiAlias

            '绘制横坐标阴影线数据标记
            ' The axis pen is always black, 2 px wide and solid, whatever line colour or pattern
            ' is chosen.
            penHorizonShadow = New Pen(Color.Black, 2)
            ' Solid is set explicitly on the axis pen. The dash Select further down changes only
            ' penLine and penMarker, so no LinePattern value ever dashes the axis.
            penHorizonShadow.DashStyle = DashStyle.Solid
            ' The axis runs 220 px to the right of Pos. The data points lie between x + 20 and x +
            ' 200, so the axis extends 20 px past them at both ends.
            Dim penHorizonBorderPoint As New Point(Pos.X + 220, Pos.Y)
            ' The axis is drawn before the series, so a line or marker that reaches the axis is
            ' painted over it.
            g.DrawLine(penHorizonShadow, Pos, penHorizonBorderPoint)

            '数据标记
            Dim DLTemp1 As String = "50"
            ' These texts are only labels. The plotted heights are set separately in each
            ' LineStyle branch, with the same numbers used as pixels.
            Dim DLTemp2 As String = "70"
            ' The heights 50, 70, 60, 80, 110 rise except at this third point, so the preview line
            ' dips once before climbing. That lets the dash patterns and markers be seen on both
            ' rising and falling segments.
            Dim DLTemp3 As String = "60"
            ' "80" belongs to the fourth point at Pos.X + 155. Its label starts 10 px left of that
            ' point.
            Dim DLTemp4 As String = "80"
            ' "110" is the highest point. Its label top lands at Pos.Y - 135, so any Pos.Y below
            ' 135 puts the top of this label above the image edge.
            Dim DLTemp5 As String = "110"

            '分类间隔
            Dim CATTemp1 As String = "Jan"
            ' The month texts are literal strings and are drawn as given, whatever language
            ' VELBENO_Language supplies for the form's messages.
            Dim CATTemp2 As String = "Feb"
            Dim CATTemp3 As String = "Mar"
            Dim CATTemp4 As String = "Apr"
            ' Five month labels pair with the five data points. Adding a sixth label would also
            ' need a sixth point and offset in every LineStyle branch.
            Dim CATTemp5 As String = "May"

            '字体
            strfmtLabel = New StringFormat
            '数据标签字体
            Dim fontstyleDL As FontStyle
            ' Each of the four flags adds its own FontStyle bit. The nesting covers all 16
            ' combinations, and Regular is used only when every flag is False.
            If DLFontBold Then
                ' Inside the Bold branch the tree splits on Italic, then Underline, then Strike.
                ' Each of its eight leaves is one combination that includes Bold. Using the
                ' FontStyle bit values Regular 0, Bold 1, Italic 2, Underline 4 and Strikeout 8,
                ' every leaf equals the sum of the bits whose flags are True.
                If DLFontItalic Then
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            ' All four DL flags True gives 1 + 2 + 4 + 8 = 15, the largest value
                            ' this tree produces.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            ' Bold, Italic and Underline without Strike gives 1 + 2 + 4 = 7.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            ' Bold, Italic and Strike without Underline gives 1 + 2 + 8 = 11.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            ' Bold and Italic only gives 3. This is the leaf reached when both
                            ' underline and strike boxes are cleared.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            ' Bold with Underline and Strike but no Italic gives 1 + 4 + 8 = 13.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            ' Example: Bold = True, Italic = False, Underline = True, Strike =
                            ' False reaches this leaf and gives 1 + 4 = 5.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            ' Bold and Strike only gives 9.
                            fontstyleDL = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            ' Bold alone gives 1. This is the leaf for the common case of a plain
                            ' bold data label.
                            fontstyleDL = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                ' The non-Bold half repeats the same Italic, Underline, Strike nesting. Its eight
                ' leaves produce the even values 0 to 14.
                If DLFontItalic Then
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            ' Italic, Underline and Strike without Bold gives 2 + 4 + 8 = 14.
                            fontstyleDL = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            ' Italic and Underline gives 6.
                            fontstyleDL = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            ' Italic and Strike gives 10.
                            fontstyleDL = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            ' Italic alone gives 2.
                            fontstyleDL = FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            ' Underline and Strike without Bold or Italic gives 12.
                            fontstyleDL = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            ' Underline alone gives 4.
                            fontstyleDL = FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            ' Only the Strike box checked gives 8.
                            fontstyleDL = FontStyle.Strikeout
                        Else
                            ' This leaf yields the value 0. It is the one leaf in which no style
                            ' bit is set.
                            fontstyleDL = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            '2021年1月2日 设置字号
            myfontdl = VELBENO_DPI.DPI_SetFont(New Font(DLFontName, 10, fontstyleDL), DPI)
            ' Data labels are painted in DLFontColor, which is independent of the line and marker
            ' colours.
            myfont1 = New SolidBrush(DLFontColor)
            '分类间隔标签字体
            Dim fontstyleCAT As FontStyle
            ' Month labels follow the same flag-to-style rule as the data labels, but use their
            ' own flags, name and colour.
            If CATFontBold Then
                ' The CAT tree has the same shape and leaf values as the DL tree above. A change
                ' to any leaf in one tree has to be copied to the other, or the two label kinds
                ' would react differently to the same check boxes.
                If CATFontItalic Then
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            ' All four CAT flags True gives 15, matching the DL tree's top leaf.
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            ' Bold and Italic month labels give 3, as in the DL tree.
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            ' CAT Bold alone gives 1.
                            fontstyleCAT = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If CATFontItalic Then
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            fontstyleCAT = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            ' CAT Italic alone gives 2.
                            fontstyleCAT = FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            ' CAT Underline alone gives 4.
                            fontstyleCAT = FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            fontstyleCAT = FontStyle.Strikeout
                        Else
                            ' Every CAT flag False gives 0 here as well.
                            fontstyleCAT = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            '2021年1月2日 设置字号
            myfontcat = VELBENO_DPI.DPI_SetFont(New Font(CATFontName, 10, fontstyleCAT), DPI)
            ' Month labels are painted in CATFontColor.
            myfont2 = New SolidBrush(CATFontColor)

            '数据点标记
            '数据线
            penLine = New Pen(LineColor, 3)
            '标记边框线
            penMarker = New Pen(LineColor, 1.5)
            '标记边框
            '标记图案
            '标记图案
            '2020年12月1日 将HatchBrush输出参数由enumerator改成HatchStyle，解决在不同地区系统下，出现UI与Excel中不一致的颜色样式
            Dim markerHatchStyle As HatchStyle
            ' The code is only read from here on. The brush choice below tests MarkerPattern
            ' directly, so both must keep the same meaning.
            Dim MarkerPatternValue As Integer = MarkerPattern
            ' Codes 2–49 are positional and select one HatchStyle each. Renumbering a case changes
            ' which hatch appears for a value the caller already passes.
            Select Case MarkerPatternValue
                ' Codes 2 to 49 follow the alphabetical order of the HatchStyle names, except
                ' Cross, which sits at 18 between LargeConfetti and LightDownwardDiagonal. Sorting
                ' the names would therefore not reproduce these codes.
                Case 2
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DarkDownwardDiagonal
                ' Code 3, DarkHorizontal, is the second hatch. The four Dark styles take codes 2
                ' to 5 and the four Dashed styles take 6 to 9.
                Case 3
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DarkHorizontal
                Case 4
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DarkUpwardDiagonal
                Case 5
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DarkVertical
                Case 6
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DashedDownwardDiagonal
                Case 7
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DashedHorizontal
                Case 8
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DashedUpwardDiagonal
                Case 9
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DashedVertical
                ' Codes 10 to 13 are the brick, divot and dotted hatches, in the order given here.
                Case 10
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DiagonalBrick
                Case 11
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Divot
                Case 12
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DottedDiamond
                Case 13
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.DottedGrid
                ' Codes 14 and 15 are Horizontal and HorizontalBrick. Horizontal here is a
                ' separate style from DarkHorizontal at code 3 and NarrowHorizontal at code 21.
                Case 14
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Horizontal
                Case 15
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.HorizontalBrick
                Case 16
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.LargeCheckerBoard
                Case 17
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.LargeConfetti
                Case 18
                    ' Cross is the one entry placed out of alphabetical order. It is reached only
                    ' by code 18.
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Cross
                Case 19
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.LightDownwardDiagonal
                Case 20
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.LightUpwardDiagonal
                Case 21
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.NarrowHorizontal
                Case 22
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.NarrowVertical
                Case 23
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.OutlinedDiamond
                Case 24
                    ' Percent05 to Percent90 fill codes 24 to 35, twelve codes in rising density.
                    ' Percent05 gives the sparsest MarkerColor dots on white and Percent90 the
                    ' densest.
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent05
                Case 25
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent10
                Case 26
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent20
                Case 27
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent25
                Case 28
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent30
                Case 29
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent40
                Case 30
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent50
                Case 31
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent60
                Case 32
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent70
                Case 33
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent75
                Case 34
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent80
                Case 35
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Percent90
                Case 36
                    ' Codes 36 to 45 continue alphabetically from Plaid to Wave.
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Plaid
                Case 37
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Shingle
                Case 38
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.SmallCheckerBoard
                Case 39
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.SmallConfetti
                Case 40
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.SmallGrid
                Case 41
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.SolidDiamond
                Case 42
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Sphere
                Case 43
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Trellis
                Case 44
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Vertical
                Case 45
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Wave
                Case 46
                    ' Codes 46 to 49 are Weave, the two Wide diagonals and ZigZag, the last code
                    ' that picks a hatch.
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.Weave
                Case 47
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.WideDownwardDiagonal
                Case 48
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.WideUpwardDiagonal
                Case 49
                    markerHatchStyle = Drawing.Drawing2D.HatchStyle.ZigZag
                ' Codes 0 and 1 need no hatch because they get plain solid brushes below.
                ' markerHatchStyle is left unset for them, and it is never read in those cases.
                Case 0
                Case 1
            End Select
            '标记边框
            penMarkerBorder = New Pen(MarkerColor, 1)
            '标记图案
            If MarkerPattern = 0 Then
                ' Code 0 fills the marker solidly in the marker colour.
                brushMarkerPattern = New SolidBrush(MarkerColor)
            ElseIf MarkerPattern = 1 Then
                ' Code 1 fills the marker white, the same as the canvas, so only the outline in
                ' MarkerColor stands out.
                brushMarkerPattern = New SolidBrush(Color.White)
            Else
                ' The hatch uses MarkerColor on a white background, which matches the white canvas
                ' from g.Clear. Any code outside 0–49 also reaches this branch, with
                ' markerHatchStyle still holding its zero default.
                brushMarkerPattern = New HatchBrush(markerHatchStyle, MarkerColor, Color.White)
            End If
            '数据线--实点
            Select Case LinePattern
                ' LinePattern sets the dash on both line pens together, so a double or triple line
                ' keeps one pattern throughout. Any value outside 0–4 leaves both pens at their
                ' default Solid style. The marker outline pen is never dashed.
                Case 0
                    ' Code 0 sets Solid explicitly, which is also each new pen's starting style.
                    ' Code 0 and any unhandled code therefore render the same.
                    penLine.DashStyle = DashStyle.Solid
                    penMarker.DashStyle = DashStyle.Solid
                Case 1
                    ' GDI+ measures each dash and gap in multiples of the pen width. Dots on the 3
                    ' px penLine therefore come out twice as long as those on the 1.5 px
                    ' penMarker.
                    penLine.DashStyle = DashStyle.Dot
                    penMarker.DashStyle = DashStyle.Dot
                Case 2
                    ' Code 2 gives plain dashes on both line pens.
                    penLine.DashStyle = DashStyle.Dash
                    penMarker.DashStyle = DashStyle.Dash
                Case 3
                    ' Code 3 alternates dash and dot on both line pens.
                    penLine.DashStyle = DashStyle.DashDot
                    penMarker.DashStyle = DashStyle.DashDot
                Case 4
                    ' Code 4 is the last dash code. Values above it fall through to Solid.
                    penLine.DashStyle = DashStyle.DashDotDot
                    penMarker.DashStyle = DashStyle.DashDotDot
            End Select
            '标记边框，标记图案
            Select Case LineStyle
                ' LineStyle 0 is the single thick line. Only penLine is used, so the dash style
                ' given to penMarker has no visible effect in this branch.
                Case 0
                    ' Each point's height above the axis in pixels equals its data-label value:
                    ' 50, 70, 60, 80 and 110 px. The points are spaced 45 px apart, from x + 20 to
                    ' x + 200. Example: with Pos = (30, 150) the points run from (50, 100) to
                    ' (230, 40). If a DLTemp value changes without a matching change here, the
                    ' label and the point disagree.
                    Dim Point_Data1_1 As New Point(Pos.X + 20, Pos.Y - 50)
                    Dim Point_Data1_2 As New Point(Pos.X + 65, Pos.Y - 70)
                    Dim Point_Data1_3 As New Point(Pos.X + 110, Pos.Y - 60)
                    Dim Point_Data1_4 As New Point(Pos.X + 155, Pos.Y - 80)
                    Dim Point_Data1_5 As New Point(Pos.X + 200, Pos.Y - 110)
                    ' Each segment is a separate DrawLine call. With a dashed pattern the dash
                    ' sequence restarts at every data point, and the thick line gets no join at
                    ' the corners.
                    g.DrawLine(penLine, Point_Data1_1, Point_Data1_2)
                    g.DrawLine(penLine, Point_Data1_2, Point_Data1_3)
                    g.DrawLine(penLine, Point_Data1_3, Point_Data1_4)
                    g.DrawLine(penLine, Point_Data1_4, Point_Data1_5)
                    ' For any MarkerStyle outside 0–3, no marker is drawn, and the line stays
                    ' visible on its own.
                    Select Case MarkerStyle
                        Case 0
                            ' Squares and circles use a 12 × 12 box whose top-left corner is 6 px
                            ' up and left of the point, so the point is its centre.
                            Dim Rec1_1 As New Rectangle(Point_Data1_1.X - 6, Point_Data1_1.Y - 6, 12, 12)
                            Dim Rec1_2 As New Rectangle(Point_Data1_2.X - 6, Point_Data1_2.Y - 6, 12, 12)
                            Dim Rec1_3 As New Rectangle(Point_Data1_3.X - 6, Point_Data1_3.Y - 6, 12, 12)
                            Dim Rec1_4 As New Rectangle(Point_Data1_4.X - 6, Point_Data1_4.Y - 6, 12, 12)
                            Dim Rec1_5 As New Rectangle(Point_Data1_5.X - 6, Point_Data1_5.Y - 6, 12, 12)
                            ' The 1 px outline is centred on the rectangle's edges, so half of it
                            ' lies outside the 12 × 12 area that FillRectangle paints afterwards.
                            ' That outer half is why the outline stays visible around the fill.
                            g.DrawRectangle(penMarkerBorder, Rec1_1)
                            g.DrawRectangle(penMarkerBorder, Rec1_2)
                            g.DrawRectangle(penMarkerBorder, Rec1_3)
                            g.DrawRectangle(penMarkerBorder, Rec1_4)
                            g.DrawRectangle(penMarkerBorder, Rec1_5)
                            ' The fill is painted after the outline, so wherever the two overlap
                            ' the fill pattern is what shows.
                            g.FillRectangle(brushMarkerPattern, Rec1_1)
                            g.FillRectangle(brushMarkerPattern, Rec1_2)
                            g.FillRectangle(brushMarkerPattern, Rec1_3)
                            g.FillRectangle(brushMarkerPattern, Rec1_4)
                            g.FillRectangle(brushMarkerPattern, Rec1_5)
                        ' Circles reuse the same 12 × 12 boxes as the squares. A circle is
                        ' therefore inscribed in the square that MarkerStyle 0 would draw at the
                        ' same point.
                        Case 1
                            Dim Rec1_1 As New Rectangle(Point_Data1_1.X - 6, Point_Data1_1.Y - 6, 12, 12)
                            Dim Rec1_2 As New Rectangle(Point_Data1_2.X - 6, Point_Data1_2.Y - 6, 12, 12)
                            Dim Rec1_3 As New Rectangle(Point_Data1_3.X - 6, Point_Data1_3.Y - 6, 12, 12)
                            Dim Rec1_4 As New Rectangle(Point_Data1_4.X - 6, Point_Data1_4.Y - 6, 12, 12)
                            Dim Rec1_5 As New Rectangle(Point_Data1_5.X - 6, Point_Data1_5.Y - 6, 12, 12)
                            ' Because SmoothingMode was set to AntiAlias, the ellipse outline is
                            ' drawn with partly covered edge pixels rather than a stepped edge.
                            g.DrawEllipse(penMarkerBorder, Rec1_1)
                            g.DrawEllipse(penMarkerBorder, Rec1_2)
                            g.DrawEllipse(penMarkerBorder, Rec1_3)
                            g.DrawEllipse(penMarkerBorder, Rec1_4)
                            g.DrawEllipse(penMarkerBorder, Rec1_5)
                            ' As with the squares, the fill follows the outline. Only the
                            ' outline's outer half remains outside the filled ellipse.
                            g.FillEllipse(brushMarkerPattern, Rec1_1)
                            g.FillEllipse(brushMarkerPattern, Rec1_2)
                            g.FillEllipse(brushMarkerPattern, Rec1_3)
                            g.FillEllipse(brushMarkerPattern, Rec1_4)
                            g.FillEllipse(brushMarkerPattern, Rec1_5)
                        Case 2
                            ' The triangle's base is 7 px below the point and its apex 7 px above,
                            ' with the base 14 px wide. The data point is therefore the centre of
                            ' its bounding box, not its centroid.
                            Dim Point_Line_Triangle1 As New Point(Point_Data1_1.X - 7, Point_Data1_1.Y + 7)
                            Dim Point_Line_Triangle2 As New Point(Point_Data1_1.X + 7, Point_Data1_1.Y + 7)
                            Dim Point_Line_Triangle3 As New Point(Point_Data1_1.X, Point_Data1_1.Y - 7)
                            Dim Point_Line_Triangle4 As New Point(Point_Data1_2.X - 7, Point_Data1_2.Y + 7)
                            Dim Point_Line_Triangle5 As New Point(Point_Data1_2.X + 7, Point_Data1_2.Y + 7)
                            Dim Point_Line_Triangle6 As New Point(Point_Data1_2.X, Point_Data1_2.Y - 7)
                            Dim Point_Line_Triangle7 As New Point(Point_Data1_3.X - 7, Point_Data1_3.Y + 7)
                            Dim Point_Line_Triangle8 As New Point(Point_Data1_3.X + 7, Point_Data1_3.Y + 7)
                            Dim Point_Line_Triangle9 As New Point(Point_Data1_3.X, Point_Data1_3.Y - 7)
                            Dim Point_Line_Triangle10 As New Point(Point_Data1_4.X - 7, Point_Data1_4.Y + 7)
                            Dim Point_Line_Triangle11 As New Point(Point_Data1_4.X + 7, Point_Data1_4.Y + 7)
                            Dim Point_Line_Triangle12 As New Point(Point_Data1_4.X, Point_Data1_4.Y - 7)
                            Dim Point_Line_Triangle13 As New Point(Point_Data1_5.X - 7, Point_Data1_5.Y + 7)
                            Dim Point_Line_Triangle14 As New Point(Point_Data1_5.X + 7, Point_Data1_5.Y + 7)
                            Dim Point_Line_Triangle15 As New Point(Point_Data1_5.X, Point_Data1_5.Y - 7)
                            ' Each array lists base-left, base-right, apex. Any order of three
                            ' distinct points forms the same simple triangle, so the order only
                            ' sets winding, which changes neither DrawPolygon nor FillPolygon
                            ' here.
                            Dim Poly1_1() As Point = {Point_Line_Triangle1, Point_Line_Triangle2, Point_Line_Triangle3}
                            Dim Poly1_2() As Point = {Point_Line_Triangle4, Point_Line_Triangle5, Point_Line_Triangle6}
                            Dim Poly1_3() As Point = {Point_Line_Triangle7, Point_Line_Triangle8, Point_Line_Triangle9}
                            Dim Poly1_4() As Point = {Point_Line_Triangle10, Point_Line_Triangle11, Point_Line_Triangle12}
                            Dim Poly1_5() As Point = {Point_Line_Triangle13, Point_Line_Triangle14, Point_Line_Triangle15}
                            ' Triangles reach 7 px from the point in each direction, one pixel
                            ' more than the squares and circles. They therefore look slightly
                            ' larger at the same data point.
                            g.DrawPolygon(penMarkerBorder, Poly1_1)
                            g.DrawPolygon(penMarkerBorder, Poly1_2)
                            g.DrawPolygon(penMarkerBorder, Poly1_3)
                            g.DrawPolygon(penMarkerBorder, Poly1_4)
                            g.DrawPolygon(penMarkerBorder, Poly1_5)
                            ' The five triangles are filled after all five are outlined. None of
                            ' them overlap, since the points are 45 px apart.
                            g.FillPolygon(brushMarkerPattern, Poly1_1)
                            g.FillPolygon(brushMarkerPattern, Poly1_2)
                            g.FillPolygon(brushMarkerPattern, Poly1_3)
                            g.FillPolygon(brushMarkerPattern, Poly1_4)
                            g.FillPolygon(brushMarkerPattern, Poly1_5)
                        Case 3
                            ' The diamond's four tips lie 7 px left, right, above and below the
                            ' data point.
                            Dim Point_Line_Diamond1 As New Point(Point_Data1_1.X - 7, Point_Data1_1.Y)
                            Dim Point_Line_Diamond2 As New Point(Point_Data1_1.X + 7, Point_Data1_1.Y)
                            Dim Point_Line_Diamond3 As New Point(Point_Data1_1.X, Point_Data1_1.Y - 7)
                            Dim Point_Line_Diamond4 As New Point(Point_Data1_1.X, Point_Data1_1.Y + 7)
                            Dim Point_Line_Diamond5 As New Point(Point_Data1_2.X - 7, Point_Data1_2.Y)
                            Dim Point_Line_Diamond6 As New Point(Point_Data1_2.X + 7, Point_Data1_2.Y)
                            Dim Point_Line_Diamond7 As New Point(Point_Data1_2.X, Point_Data1_2.Y - 7)
                            Dim Point_Line_Diamond8 As New Point(Point_Data1_2.X, Point_Data1_2.Y + 7)
                            Dim Point_Line_Diamond9 As New Point(Point_Data1_3.X - 7, Point_Data1_3.Y)
                            Dim Point_Line_Diamond10 As New Point(Point_Data1_3.X + 7, Point_Data1_3.Y)
                            Dim Point_Line_Diamond11 As New Point(Point_Data1_3.X, Point_Data1_3.Y - 7)
                            Dim Point_Line_Diamond12 As New Point(Point_Data1_3.X, Point_Data1_3.Y + 7)
                            Dim Point_Line_Diamond13 As New Point(Point_Data1_4.X - 7, Point_Data1_4.Y)
                            Dim Point_Line_Diamond14 As New Point(Point_Data1_4.X + 7, Point_Data1_4.Y)
                            Dim Point_Line_Diamond15 As New Point(Point_Data1_4.X, Point_Data1_4.Y - 7)
                            Dim Point_Line_Diamond16 As New Point(Point_Data1_4.X, Point_Data1_4.Y + 7)
                            Dim Point_Line_Diamond17 As New Point(Point_Data1_5.X - 7, Point_Data1_5.Y)
                            Dim Point_Line_Diamond18 As New Point(Point_Data1_5.X + 7, Point_Data1_5.Y)
                            Dim Point_Line_Diamond19 As New Point(Point_Data1_5.X, Point_Data1_5.Y - 7)
                            Dim Point_Line_Diamond20 As New Point(Point_Data1_5.X, Point_Data1_5.Y + 7)
                            ' The vertices are listed left, bottom, right, top, so the polygon
                            ' goes round the diamond in order. Any other order makes a crossed
                            ' shape.
                            Dim Poly1_6() As Point = {Point_Line_Diamond1, Point_Line_Diamond4, Point_Line_Diamond2, Point_Line_Diamond3}
                            Dim Poly1_7() As Point = {Point_Line_Diamond5, Point_Line_Diamond8, Point_Line_Diamond6, Point_Line_Diamond7}
                            Dim Poly1_8() As Point = {Point_Line_Diamond9, Point_Line_Diamond12, Point_Line_Diamond10, Point_Line_Diamond11}
                            Dim Poly1_9() As Point = {Point_Line_Diamond13, Point_Line_Diamond16, Point_Line_Diamond14, Point_Line_Diamond15}
                            Dim Poly1_10() As Point = {Point_Line_Diamond17, Point_Line_Diamond20, Point_Line_Diamond18, Point_Line_Diamond19}
                            ' Diamonds follow the same outline-then-fill order as the other
                            ' shapes, so the fill covers the inner half of each outline.
                            g.DrawPolygon(penMarkerBorder, Poly1_6)
                            g.DrawPolygon(penMarkerBorder, Poly1_7)
                            g.DrawPolygon(penMarkerBorder, Poly1_8)
                            g.DrawPolygon(penMarkerBorder, Poly1_9)
                            g.DrawPolygon(penMarkerBorder, Poly1_10)
                            g.FillPolygon(brushMarkerPattern, Poly1_6)
                            g.FillPolygon(brushMarkerPattern, Poly1_7)
                            g.FillPolygon(brushMarkerPattern, Poly1_8)
                            g.FillPolygon(brushMarkerPattern, Poly1_9)
                            g.FillPolygon(brushMarkerPattern, Poly1_10)
                    End Select
                Case 1
                    ' LineStyle 1 is two thin lines, one 3 px above and one 2 px below the data
                    ' points, both drawn with the 1.5 px penMarker. The offsets are not symmetric,
                    ' so the marker correction below uses +3, the upper offset.
                    Dim Point_Data2_1 As New Point(Pos.X + 20, Pos.Y - 50 - 3)
                    Dim Point_Data2_2 As New Point(Pos.X + 65, Pos.Y - 70 - 3)
                    Dim Point_Data2_3 As New Point(Pos.X + 110, Pos.Y - 60 - 3)
                    Dim Point_Data2_4 As New Point(Pos.X + 155, Pos.Y - 80 - 3)
                    Dim Point_Data2_5 As New Point(Pos.X + 200, Pos.Y - 110 - 3)
                    ' Point_Data2_6 to Point_Data2_10 form the lower line, 2 px below each data
                    ' point. No marker is built from them.
                    Dim Point_Data2_6 As New Point(Pos.X + 20, Pos.Y - 50 + 2)
                    Dim Point_Data2_7 As New Point(Pos.X + 65, Pos.Y - 70 + 2)
                    Dim Point_Data2_8 As New Point(Pos.X + 110, Pos.Y - 60 + 2)
                    Dim Point_Data2_9 As New Point(Pos.X + 155, Pos.Y - 80 + 2)
                    Dim Point_Data2_10 As New Point(Pos.X + 200, Pos.Y - 110 + 2)
                    '数据线--点线
                    g.DrawLine(penMarker, Point_Data2_1, Point_Data2_2)
                    g.DrawLine(penMarker, Point_Data2_2, Point_Data2_3)
                    g.DrawLine(penMarker, Point_Data2_3, Point_Data2_4)
                    g.DrawLine(penMarker, Point_Data2_4, Point_Data2_5)
                    g.DrawLine(penMarker, Point_Data2_6, Point_Data2_7)
                    g.DrawLine(penMarker, Point_Data2_7, Point_Data2_8)
                    g.DrawLine(penMarker, Point_Data2_8, Point_Data2_9)
                    g.DrawLine(penMarker, Point_Data2_9, Point_Data2_10)
                    '标记边框，标记图案
                    Select Case MarkerStyle
                        Case 0
                            ' Point_Data2_* lies 3 px above the data point because it is the upper
                            ' of the two lines, so the +3 moves each square back onto the true
                            ' point. Example: for Pos.Y = 150 and the first value 50,
                            ' Point_Data2_1.Y = 97 and the rectangle top = 97 - 6 + 3 = 94, which
                            ' centres the 12 px box on 100 = 150 - 50.
                            Dim Rec2_1 As New Rectangle(Point_Data2_1.X - 6, Point_Data2_1.Y - 6 + 3, 12, 12)
                            ' Every box in this branch carries the same +3, so a change to the -3
                            ' that builds Point_Data2_* has to be matched here and in the other
                            ' three marker cases.
                            Dim Rec2_2 As New Rectangle(Point_Data2_2.X - 6, Point_Data2_2.Y - 6 + 3, 12, 12)
                            Dim Rec2_3 As New Rectangle(Point_Data2_3.X - 6, Point_Data2_3.Y - 6 + 3, 12, 12)
                            Dim Rec2_4 As New Rectangle(Point_Data2_4.X - 6, Point_Data2_4.Y - 6 + 3, 12, 12)
                            Dim Rec2_5 As New Rectangle(Point_Data2_5.X - 6, Point_Data2_5.Y - 6 + 3, 12, 12)
                            g.DrawRectangle(penMarkerBorder, Rec2_1)
                            g.DrawRectangle(penMarkerBorder, Rec2_2)
                            g.DrawRectangle(penMarkerBorder, Rec2_3)
                            g.DrawRectangle(penMarkerBorder, Rec2_4)
                            g.DrawRectangle(penMarkerBorder, Rec2_5)
                            g.FillRectangle(brushMarkerPattern, Rec2_1)
                            g.FillRectangle(brushMarkerPattern, Rec2_2)
                            g.FillRectangle(brushMarkerPattern, Rec2_3)
                            g.FillRectangle(brushMarkerPattern, Rec2_4)
                            g.FillRectangle(brushMarkerPattern, Rec2_5)
                        ' The circles use the same +3-corrected boxes as the squares above, so
                        ' they too centre on the unshifted data point.
                        Case 1
                            Dim Rec2_1 As New Rectangle(Point_Data2_1.X - 6, Point_Data2_1.Y - 6 + 3, 12, 12)
                            Dim Rec2_2 As New Rectangle(Point_Data2_2.X - 6, Point_Data2_2.Y - 6 + 3, 12, 12)
                            Dim Rec2_3 As New Rectangle(Point_Data2_3.X - 6, Point_Data2_3.Y - 6 + 3, 12, 12)
                            Dim Rec2_4 As New Rectangle(Point_Data2_4.X - 6, Point_Data2_4.Y - 6 + 3, 12, 12)
                            Dim Rec2_5 As New Rectangle(Point_Data2_5.X - 6, Point_Data2_5.Y - 6 + 3, 12, 12)
                            g.DrawEllipse(penMarkerBorder, Rec2_1)
                            g.DrawEllipse(penMarkerBorder, Rec2_2)
                            g.DrawEllipse(penMarkerBorder, Rec2_3)
                            g.DrawEllipse(penMarkerBorder, Rec2_4)
                            g.DrawEllipse(penMarkerBorder, Rec2_5)
                            g.FillEllipse(brushMarkerPattern, Rec2_1)
                            g.FillEllipse(brushMarkerPattern, Rec2_2)
                            g.FillEllipse(brushMarkerPattern, Rec2_3)
                            g.FillEllipse(brushMarkerPattern, Rec2_4)
                            g.FillEllipse(brushMarkerPattern, Rec2_5)
                        Case 2
                            ' Each triangle vertex gets the same +3 as the square and circle
                            ' markers, so that the triangle's box, from 7 px above to 7 px below,
                            ' stays centred on the true data point and not on the shifted upper
                            ' line.
                            Dim Point_Point_Triangle1 As New Point(Point_Data2_1.X - 7, Point_Data2_1.Y + 7 + 3)
                            Dim Point_Point_Triangle2 As New Point(Point_Data2_1.X + 7, Point_Data2_1.Y + 7 + 3)
                            Dim Point_Point_Triangle3 As New Point(Point_Data2_1.X, Point_Data2_1.Y - 7 + 3)
                            Dim Point_Point_Triangle4 As New Point(Point_Data2_2.X - 7, Point_Data2_2.Y + 7 + 3)
                            Dim Point_Point_Triangle5 As New Point(Point_Data2_2.X + 7, Point_Data2_2.Y + 7 + 3)
                            Dim Point_Point_Triangle6 As New Point(Point_Data2_2.X, Point_Data2_2.Y - 7 + 3)
                            Dim Point_Point_Triangle7 As New Point(Point_Data2_3.X - 7, Point_Data2_3.Y + 7 + 3)
                            Dim Point_Point_Triangle8 As New Point(Point_Data2_3.X + 7, Point_Data2_3.Y + 7 + 3)
                            Dim Point_Point_Triangle9 As New Point(Point_Data2_3.X, Point_Data2_3.Y - 7 + 3)
                            Dim Point_Point_Triangle10 As New Point(Point_Data2_4.X - 7, Point_Data2_4.Y + 7 + 3)
                            Dim Point_Point_Triangle11 As New Point(Point_Data2_4.X + 7, Point_Data2_4.Y + 7 + 3)
                            Dim Point_Point_Triangle12 As New Point(Point_Data2_4.X, Point_Data2_4.Y - 7 + 3)
                            Dim Point_Point_Triangle13 As New Point(Point_Data2_5.X - 7, Point_Data2_5.Y + 7 + 3)
                            Dim Point_Point_Triangle14 As New Point(Point_Data2_5.X + 7, Point_Data2_5.Y + 7 + 3)
                            Dim Point_Point_Triangle15 As New Point(Point_Data2_5.X, Point_Data2_5.Y - 7 + 3)
                            ' The vertex order matches the single-line triangles, base-left,
                            ' base-right, apex, so the outline and fill look the same in every
                            ' LineStyle.
                            Dim Poly2_1() As Point = {Point_Point_Triangle1, Point_Point_Triangle2, Point_Point_Triangle3}
                            Dim Poly2_2() As Point = {Point_Point_Triangle4, Point_Point_Triangle5, Point_Point_Triangle6}
                            Dim Poly2_3() As Point = {Point_Point_Triangle7, Point_Point_Triangle8, Point_Point_Triangle9}
                            Dim Poly2_4() As Point = {Point_Point_Triangle10, Point_Point_Triangle11, Point_Point_Triangle12}
                            Dim Poly2_5() As Point = {Point_Point_Triangle13, Point_Point_Triangle14, Point_Point_Triangle15}
                            g.DrawPolygon(penMarkerBorder, Poly2_1)
                            g.DrawPolygon(penMarkerBorder, Poly2_2)
                            g.DrawPolygon(penMarkerBorder, Poly2_3)
                            g.DrawPolygon(penMarkerBorder, Poly2_4)
                            g.DrawPolygon(penMarkerBorder, Poly2_5)
                            g.FillPolygon(brushMarkerPattern, Poly2_1)
                            g.FillPolygon(brushMarkerPattern, Poly2_2)
                            g.FillPolygon(brushMarkerPattern, Poly2_3)
                            g.FillPolygon(brushMarkerPattern, Poly2_4)
                            g.FillPolygon(brushMarkerPattern, Poly2_5)
                        Case 3
                            ' Each diamond vertex carries the same +3 correction, so the diamond's
                            ' centre lands on the unshifted data point.
                            Dim Point_Point_Diamond1 As New Point(Point_Data2_1.X - 7, Point_Data2_1.Y + 3)
                            Dim Point_Point_Diamond2 As New Point(Point_Data2_1.X + 7, Point_Data2_1.Y + 3)
                            Dim Point_Point_Diamond3 As New Point(Point_Data2_1.X, Point_Data2_1.Y - 7 + 3)
                            Dim Point_Point_Diamond4 As New Point(Point_Data2_1.X, Point_Data2_1.Y + 7 + 3)
                            Dim Point_Point_Diamond5 As New Point(Point_Data2_2.X - 7, Point_Data2_2.Y + 3)
                            Dim Point_Point_Diamond6 As New Point(Point_Data2_2.X + 7, Point_Data2_2.Y + 3)
                            Dim Point_Point_Diamond7 As New Point(Point_Data2_2.X, Point_Data2_2.Y - 7 + 3)
                            Dim Point_Point_Diamond8 As New Point(Point_Data2_2.X, Point_Data2_2.Y + 7 + 3)
                            Dim Point_Point_Diamond9 As New Point(Point_Data2_3.X - 7, Point_Data2_3.Y + 3)
                            Dim Point_Point_Diamond10 As New Point(Point_Data2_3.X + 7, Point_Data2_3.Y + 3)
                            Dim Point_Point_Diamond11 As New Point(Point_Data2_3.X, Point_Data2_3.Y - 7 + 3)
                            Dim Point_Point_Diamond12 As New Point(Point_Data2_3.X, Point_Data2_3.Y + 7 + 3)
                            Dim Point_Point_Diamond13 As New Point(Point_Data2_4.X - 7, Point_Data2_4.Y + 3)
                            Dim Point_Point_Diamond14 As New Point(Point_Data2_4.X + 7, Point_Data2_4.Y + 3)
                            Dim Point_Point_Diamond15 As New Point(Point_Data2_4.X, Point_Data2_4.Y - 7 + 3)
                            Dim Point_Point_Diamond16 As New Point(Point_Data2_4.X, Point_Data2_4.Y + 7 + 3)
                            Dim Point_Point_Diamond17 As New Point(Point_Data2_5.X - 7, Point_Data2_5.Y + 3)
                            Dim Point_Point_Diamond18 As New Point(Point_Data2_5.X + 7, Point_Data2_5.Y + 3)
                            Dim Point_Point_Diamond19 As New Point(Point_Data2_5.X, Point_Data2_5.Y - 7 + 3)
                            Dim Point_Point_Diamond20 As New Point(Point_Data2_5.X, Point_Data2_5.Y + 7 + 3)
                            Dim Poly2_6() As Point = {Point_Point_Diamond1, Point_Point_Diamond4, Point_Point_Diamond2, Point_Point_Diamond3}
                            Dim Poly2_7() As Point = {Point_Point_Diamond5, Point_Point_Diamond8, Point_Point_Diamond6, Point_Point_Diamond7}
                            Dim Poly2_8() As Point = {Point_Point_Diamond9, Point_Point_Diamond12, Point_Point_Diamond10, Point_Point_Diamond11}
                            Dim Poly2_9() As Point = {Point_Point_Diamond13, Point_Point_Diamond16, Point_Point_Diamond14, Point_Point_Diamond15}
                            Dim Poly2_10() As Point = {Point_Point_Diamond17, Point_Point_Diamond20, Point_Point_Diamond18, Point_Point_Diamond19}
                            g.DrawPolygon(penMarkerBorder, Poly2_6)
                            g.DrawPolygon(penMarkerBorder, Poly2_7)
                            g.DrawPolygon(penMarkerBorder, Poly2_8)
                            g.DrawPolygon(penMarkerBorder, Poly2_9)
                            g.DrawPolygon(penMarkerBorder, Poly2_10)
                            g.FillPolygon(brushMarkerPattern, Poly2_6)
                            g.FillPolygon(brushMarkerPattern, Poly2_7)
                            g.FillPolygon(brushMarkerPattern, Poly2_8)
                            g.FillPolygon(brushMarkerPattern, Poly2_9)
                            g.FillPolygon(brushMarkerPattern, Poly2_10)
                    End Select
                Case 2
                    Dim Point_Data3_1 As New Point(Pos.X + 20, Pos.Y - 50 - 4)
                    Dim Point_Data3_2 As New Point(Pos.X + 65, Pos.Y - 70 - 4)
                    Dim Point_Data3_3 As New Point(Pos.X + 110, Pos.Y - 60 - 4)
                    Dim Point_Data3_4 As New Point(Pos.X + 155, Pos.Y - 80 - 4)
                    Dim Point_Data3_5 As New Point(Pos.X + 200, Pos.Y - 110 - 4)
                    ' Point_Data3_6 to Point_Data3_10 form the thin lower line. The markers are
                    ' built from the upper points instead.
                    Dim Point_Data3_6 As New Point(Pos.X + 20, Pos.Y - 50 + 2)
                    Dim Point_Data3_7 As New Point(Pos.X + 65, Pos.Y - 70 + 2)
                    Dim Point_Data3_8 As New Point(Pos.X + 110, Pos.Y - 60 + 2)
                    Dim Point_Data3_9 As New Point(Pos.X + 155, Pos.Y - 80 + 2)
                    Dim Point_Data3_10 As New Point(Pos.X + 200, Pos.Y - 110 + 2)
                    '2020年11月24日 修改标记边框线为数据线
                    g.DrawLine(penLine, Point_Data3_1, Point_Data3_2)
                    g.DrawLine(penLine, Point_Data3_2, Point_Data3_3)
                    g.DrawLine(penLine, Point_Data3_3, Point_Data3_4)
                    g.DrawLine(penLine, Point_Data3_4, Point_Data3_5)
                    ' The thin lower line uses penMarker, so it shares LinePattern's dash style
                    ' but keeps the 1.5 px width.
                    g.DrawLine(penMarker, Point_Data3_6, Point_Data3_7)
                    g.DrawLine(penMarker, Point_Data3_7, Point_Data3_8)
                    g.DrawLine(penMarker, Point_Data3_8, Point_Data3_9)
                    g.DrawLine(penMarker, Point_Data3_9, Point_Data3_10)
                    '标记边框，标记图案
                    Select Case MarkerStyle
                        Case 0
                            ' The upper line here sits 4 px above the point, so the +4 re-centres
                            ' the marker on the unshifted data point. This offset must always
                            ' match the -4 used when building Point_Data3_*.
                            Dim Rec3_1 As New Rectangle(Point_Data3_1.X - 6, Point_Data3_1.Y - 6 + 4, 12, 12)
                            Dim Rec3_2 As New Rectangle(Point_Data3_2.X - 6, Point_Data3_2.Y - 6 + 4, 12, 12)
                            Dim Rec3_3 As New Rectangle(Point_Data3_3.X - 6, Point_Data3_3.Y - 6 + 4, 12, 12)
                            Dim Rec3_4 As New Rectangle(Point_Data3_4.X - 6, Point_Data3_4.Y - 6 + 4, 12, 12)
                            Dim Rec3_5 As New Rectangle(Point_Data3_5.X - 6, Point_Data3_5.Y - 6 + 4, 12, 12)
                            g.DrawRectangle(penMarkerBorder, Rec3_1)
                            g.DrawRectangle(penMarkerBorder, Rec3_2)
                            g.DrawRectangle(penMarkerBorder, Rec3_3)
                            g.DrawRectangle(penMarkerBorder, Rec3_4)
                            g.DrawRectangle(penMarkerBorder, Rec3_5)
                            g.FillRectangle(brushMarkerPattern, Rec3_1)
                            g.FillRectangle(brushMarkerPattern, Rec3_2)
                            g.FillRectangle(brushMarkerPattern, Rec3_3)
                            g.FillRectangle(brushMarkerPattern, Rec3_4)
                            g.FillRectangle(brushMarkerPattern, Rec3_5)
                        ' The circles reuse the +4-corrected boxes, giving the same centre as the
                        ' squares.
                        Case 1
                            Dim Rec3_1 As New Rectangle(Point_Data3_1.X - 6, Point_Data3_1.Y - 6 + 4, 12, 12)
                            Dim Rec3_2 As New Rectangle(Point_Data3_2.X - 6, Point_Data3_2.Y - 6 + 4, 12, 12)
                            Dim Rec3_3 As New Rectangle(Point_Data3_3.X - 6, Point_Data3_3.Y - 6 + 4, 12, 12)
                            Dim Rec3_4 As New Rectangle(Point_Data3_4.X - 6, Point_Data3_4.Y - 6 + 4, 12, 12)
                            Dim Rec3_5 As New Rectangle(Point_Data3_5.X - 6, Point_Data3_5.Y - 6 + 4, 12, 12)
                            g.DrawEllipse(penMarkerBorder, Rec3_1)
                            g.DrawEllipse(penMarkerBorder, Rec3_2)
                            g.DrawEllipse(penMarkerBorder, Rec3_3)
                            g.DrawEllipse(penMarkerBorder, Rec3_4)
                            g.DrawEllipse(penMarkerBorder, Rec3_5)
                            g.FillEllipse(brushMarkerPattern, Rec3_1)
                            g.FillEllipse(brushMarkerPattern, Rec3_2)
                            g.FillEllipse(brushMarkerPattern, Rec3_3)
                            g.FillEllipse(brushMarkerPattern, Rec3_4)
                            g.FillEllipse(brushMarkerPattern, Rec3_5)
                        Case 2
                            ' Each vertex gets +4 to undo the 4 px upward shift of Point_Data3_*.
                            Dim Point_LinePoint_Triangle1 As New Point(Point_Data3_1.X - 7, Point_Data3_1.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle2 As New Point(Point_Data3_1.X + 7, Point_Data3_1.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle3 As New Point(Point_Data3_1.X, Point_Data3_1.Y - 7 + 4)
                            Dim Point_LinePoint_Triangle4 As New Point(Point_Data3_2.X - 7, Point_Data3_2.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle5 As New Point(Point_Data3_2.X + 7, Point_Data3_2.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle6 As New Point(Point_Data3_2.X, Point_Data3_2.Y - 7 + 4)
                            Dim Point_LinePoint_Triangle7 As New Point(Point_Data3_3.X - 7, Point_Data3_3.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle8 As New Point(Point_Data3_3.X + 7, Point_Data3_3.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle9 As New Point(Point_Data3_3.X, Point_Data3_3.Y - 7 + 4)
                            Dim Point_LinePoint_Triangle10 As New Point(Point_Data3_4.X - 7, Point_Data3_4.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle11 As New Point(Point_Data3_4.X + 7, Point_Data3_4.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle12 As New Point(Point_Data3_4.X, Point_Data3_4.Y - 7 + 4)
                            Dim Point_LinePoint_Triangle13 As New Point(Point_Data3_5.X - 7, Point_Data3_5.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle14 As New Point(Point_Data3_5.X + 7, Point_Data3_5.Y + 7 + 4)
                            Dim Point_LinePoint_Triangle15 As New Point(Point_Data3_5.X, Point_Data3_5.Y - 7 + 4)
                            Dim Poly3_1() As Point = {Point_LinePoint_Triangle1, Point_LinePoint_Triangle2, Point_LinePoint_Triangle3}
                            Dim Poly3_2() As Point = {Point_LinePoint_Triangle4, Point_LinePoint_Triangle5, Point_LinePoint_Triangle6}
                            Dim Poly3_3() As Point = {Point_LinePoint_Triangle7, Point_LinePoint_Triangle8, Point_LinePoint_Triangle9}
                            Dim Poly3_4() As Point = {Point_LinePoint_Triangle10, Point_LinePoint_Triangle11, Point_LinePoint_Triangle12}
                            Dim Poly3_5() As Point = {Point_LinePoint_Triangle13, Point_LinePoint_Triangle14, Point_LinePoint_Triangle15}
                            g.DrawPolygon(penMarkerBorder, Poly3_1)
                            g.DrawPolygon(penMarkerBorder, Poly3_2)
                            g.DrawPolygon(penMarkerBorder, Poly3_3)
                            g.DrawPolygon(penMarkerBorder, Poly3_4)
                            g.DrawPolygon(penMarkerBorder, Poly3_5)
                            g.FillPolygon(brushMarkerPattern, Poly3_1)
                            g.FillPolygon(brushMarkerPattern, Poly3_2)
                            g.FillPolygon(brushMarkerPattern, Poly3_3)
                            g.FillPolygon(brushMarkerPattern, Poly3_4)
                            g.FillPolygon(brushMarkerPattern, Poly3_5)
                        Case 3
                            ' Each vertex gets +4 to undo the 4 px upward shift of Point_Data3_*,
                            ' so the diamond centre is the true data point.
                            Dim Point_LinePoint_Diamond1 As New Point(Point_Data3_1.X - 7, Point_Data3_1.Y + 4)
                            Dim Point_LinePoint_Diamond2 As New Point(Point_Data3_1.X + 7, Point_Data3_1.Y + 4)
                            Dim Point_LinePoint_Diamond3 As New Point(Point_Data3_1.X, Point_Data3_1.Y - 7 + 4)
                            Dim Point_LinePoint_Diamond4 As New Point(Point_Data3_1.X, Point_Data3_1.Y + 7 + 4)
                            Dim Point_LinePoint_Diamond5 As New Point(Point_Data3_2.X - 7, Point_Data3_2.Y + 4)
                            Dim Point_LinePoint_Diamond6 As New Point(Point_Data3_2.X + 7, Point_Data3_2.Y + 4)
                            Dim Point_LinePoint_Diamond7 As New Point(Point_Data3_2.X, Point_Data3_2.Y - 7 + 4)
                            Dim Point_LinePoint_Diamond8 As New Point(Point_Data3_2.X, Point_Data3_2.Y + 7 + 4)
                            Dim Point_LinePoint_Diamond9 As New Point(Point_Data3_3.X - 7, Point_Data3_3.Y + 4)
                            Dim Point_LinePoint_Diamond10 As New Point(Point_Data3_3.X + 7, Point_Data3_3.Y + 4)
                            Dim Point_LinePoint_Diamond11 As New Point(Point_Data3_3.X, Point_Data3_3.Y - 7 + 4)
                            Dim Point_LinePoint_Diamond12 As New Point(Point_Data3_3.X, Point_Data3_3.Y + 7 + 4)
                            Dim Point_LinePoint_Diamond13 As New Point(Point_Data3_4.X - 7, Point_Data3_4.Y + 4)
                            Dim Point_LinePoint_Diamond14 As New Point(Point_Data3_4.X + 7, Point_Data3_4.Y + 4)
                            Dim Point_LinePoint_Diamond15 As New Point(Point_Data3_4.X, Point_Data3_4.Y - 7 + 4)
                            Dim Point_LinePoint_Diamond16 As New Point(Point_Data3_4.X, Point_Data3_4.Y + 7 + 4)
                            Dim Point_LinePoint_Diamond17 As New Point(Point_Data3_5.X - 7, Point_Data3_5.Y + 4)
                            Dim Point_LinePoint_Diamond18 As New Point(Point_Data3_5.X + 7, Point_Data3_5.Y + 4)
                            Dim Point_LinePoint_Diamond19 As New Point(Point_Data3_5.X, Point_Data3_5.Y - 7 + 4)
                            Dim Point_LinePoint_Diamond20 As New Point(Point_Data3_5.X, Point_Data3_5.Y + 7 + 4)
                            Dim Poly3_6() As Point = {Point_LinePoint_Diamond1, Point_LinePoint_Diamond4, Point_LinePoint_Diamond2, Point_LinePoint_Diamond3}
                            Dim Poly3_7() As Point = {Point_LinePoint_Diamond5, Point_LinePoint_Diamond8, Point_LinePoint_Diamond6, Point_LinePoint_Diamond7}
                            Dim Poly3_8() As Point = {Point_LinePoint_Diamond9, Point_LinePoint_Diamond12, Point_LinePoint_Diamond10, Point_LinePoint_Diamond11}
                            Dim Poly3_9() As Point = {Point_LinePoint_Diamond13, Point_LinePoint_Diamond16, Point_LinePoint_Diamond14, Point_LinePoint_Diamond15}
                            Dim Poly3_10() As Point = {Point_LinePoint_Diamond17, Point_LinePoint_Diamond20, Point_LinePoint_Diamond18, Point_LinePoint_Diamond19}
                            g.DrawPolygon(penMarkerBorder, Poly3_6)
                            g.DrawPolygon(penMarkerBorder, Poly3_7)
                            g.DrawPolygon(penMarkerBorder, Poly3_8)
                            g.DrawPolygon(penMarkerBorder, Poly3_9)
                            g.DrawPolygon(penMarkerBorder, Poly3_10)
                            g.FillPolygon(brushMarkerPattern, Poly3_6)
                            g.FillPolygon(brushMarkerPattern, Poly3_7)
                            g.FillPolygon(brushMarkerPattern, Poly3_8)
                            g.FillPolygon(brushMarkerPattern, Poly3_9)
                            g.FillPolygon(brushMarkerPattern, Poly3_10)
                    End Select
                Case 3
                    Dim Point_Data4_1 As New Point(Pos.X + 20, Pos.Y - 50 - 3)
                    Dim Point_Data4_2 As New Point(Pos.X + 65, Pos.Y - 70 - 3)
                    Dim Point_Data4_3 As New Point(Pos.X + 110, Pos.Y - 60 - 3)
                    Dim Point_Data4_4 As New Point(Pos.X + 155, Pos.Y - 80 - 3)
                    Dim Point_Data4_5 As New Point(Pos.X + 200, Pos.Y - 110 - 3)
                    ' Point_Data4_6 to Point_Data4_10 form the thick lower line, 3 px below each
                    ' data point.
                    Dim Point_Data4_6 As New Point(Pos.X + 20, Pos.Y - 50 + 3)
                    Dim Point_Data4_7 As New Point(Pos.X + 65, Pos.Y - 70 + 3)
                    Dim Point_Data4_8 As New Point(Pos.X + 110, Pos.Y - 60 + 3)
                    Dim Point_Data4_9 As New Point(Pos.X + 155, Pos.Y - 80 + 3)
                    Dim Point_Data4_10 As New Point(Pos.X + 200, Pos.Y - 110 + 3)
                    '2020年11月24日 修改标记边框线为数据线
                    g.DrawLine(penMarker, Point_Data4_1, Point_Data4_2)
                    g.DrawLine(penMarker, Point_Data4_2, Point_Data4_3)
                    g.DrawLine(penMarker, Point_Data4_3, Point_Data4_4)
                    g.DrawLine(penMarker, Point_Data4_4, Point_Data4_5)
                    ' The thick lower line uses penLine, so its dashes are twice as long as those
                    ' of the thin upper line above it.
                    g.DrawLine(penLine, Point_Data4_6, Point_Data4_7)
                    g.DrawLine(penLine, Point_Data4_7, Point_Data4_8)
                    g.DrawLine(penLine, Point_Data4_8, Point_Data4_9)
                    g.DrawLine(penLine, Point_Data4_9, Point_Data4_10)
                    '标记边框，标记图案
                    Select Case MarkerStyle
                        Case 0
                            ' The upper line sits 3 px above the point, so the +3 centres the
                            ' marker on the data point and not on the thin upper line.
                            Dim Rec4_1 As New Rectangle(Point_Data4_1.X - 6, Point_Data4_1.Y - 6 + 3, 12, 12)
                            Dim Rec4_2 As New Rectangle(Point_Data4_2.X - 6, Point_Data4_2.Y - 6 + 3, 12, 12)
                            Dim Rec4_3 As New Rectangle(Point_Data4_3.X - 6, Point_Data4_3.Y - 6 + 3, 12, 12)
                            Dim Rec4_4 As New Rectangle(Point_Data4_4.X - 6, Point_Data4_4.Y - 6 + 3, 12, 12)
                            Dim Rec4_5 As New Rectangle(Point_Data4_5.X - 6, Point_Data4_5.Y - 6 + 3, 12, 12)
                            g.DrawRectangle(penMarkerBorder, Rec4_1)
                            g.DrawRectangle(penMarkerBorder, Rec4_2)
                            g.DrawRectangle(penMarkerBorder, Rec4_3)
                            g.DrawRectangle(penMarkerBorder, Rec4_4)
                            g.DrawRectangle(penMarkerBorder, Rec4_5)
                            g.FillRectangle(brushMarkerPattern, Rec4_1)
                            g.FillRectangle(brushMarkerPattern, Rec4_2)
                            g.FillRectangle(brushMarkerPattern, Rec4_3)
                            g.FillRectangle(brushMarkerPattern, Rec4_4)
                            g.FillRectangle(brushMarkerPattern, Rec4_5)
                        ' The circles reuse the same +3-corrected boxes.
                        Case 1
                            Dim Rec4_1 As New Rectangle(Point_Data4_1.X - 6, Point_Data4_1.Y - 6 + 3, 12, 12)
                            Dim Rec4_2 As New Rectangle(Point_Data4_2.X - 6, Point_Data4_2.Y - 6 + 3, 12, 12)
                            Dim Rec4_3 As New Rectangle(Point_Data4_3.X - 6, Point_Data4_3.Y - 6 + 3, 12, 12)
                            Dim Rec4_4 As New Rectangle(Point_Data4_4.X - 6, Point_Data4_4.Y - 6 + 3, 12, 12)
                            Dim Rec4_5 As New Rectangle(Point_Data4_5.X - 6, Point_Data4_5.Y - 6 + 3, 12, 12)
                            g.DrawEllipse(penMarkerBorder, Rec4_1)
                            g.DrawEllipse(penMarkerBorder, Rec4_2)
                            g.DrawEllipse(penMarkerBorder, Rec4_3)
                            g.DrawEllipse(penMarkerBorder, Rec4_4)
                            g.DrawEllipse(penMarkerBorder, Rec4_5)
                            g.FillEllipse(brushMarkerPattern, Rec4_1)
                            g.FillEllipse(brushMarkerPattern, Rec4_2)
                            g.FillEllipse(brushMarkerPattern, Rec4_3)
                            g.FillEllipse(brushMarkerPattern, Rec4_4)
                            g.FillEllipse(brushMarkerPattern, Rec4_5)
                        Case 2
                            ' Each vertex gets +3 to undo the 3 px upward shift of Point_Data4_*.
                            Dim Point_PointLine_Triangle1 As New Point(Point_Data4_1.X - 7, Point_Data4_1.Y + 7 + 3)
                            Dim Point_PointLine_Triangle2 As New Point(Point_Data4_1.X + 7, Point_Data4_1.Y + 7 + 3)
                            Dim Point_PointLine_Triangle3 As New Point(Point_Data4_1.X, Point_Data4_1.Y - 7 + 3)
                            Dim Point_PointLine_Triangle4 As New Point(Point_Data4_2.X - 7, Point_Data4_2.Y + 7 + 3)
                            Dim Point_PointLine_Triangle5 As New Point(Point_Data4_2.X + 7, Point_Data4_2.Y + 7 + 3)
                            Dim Point_PointLine_Triangle6 As New Point(Point_Data4_2.X, Point_Data4_2.Y - 7 + 3)
                            Dim Point_PointLine_Triangle7 As New Point(Point_Data4_3.X - 7, Point_Data4_3.Y + 7 + 3)
                            Dim Point_PointLine_Triangle8 As New Point(Point_Data4_3.X + 7, Point_Data4_3.Y + 7 + 3)
                            Dim Point_PointLine_Triangle9 As New Point(Point_Data4_3.X, Point_Data4_3.Y - 7 + 3)
                            Dim Point_PointLine_Triangle10 As New Point(Point_Data4_4.X - 7, Point_Data4_4.Y + 7 + 3)
                            Dim Point_PointLine_Triangle11 As New Point(Point_Data4_4.X + 7, Point_Data4_4.Y + 7 + 3)
                            Dim Point_PointLine_Triangle12 As New Point(Point_Data4_4.X, Point_Data4_4.Y - 7 + 3)
                            Dim Point_PointLine_Triangle13 As New Point(Point_Data4_5.X - 7, Point_Data4_5.Y + 7 + 3)
                            Dim Point_PointLine_Triangle14 As New Point(Point_Data4_5.X + 7, Point_Data4_5.Y + 7 + 3)
                            Dim Point_PointLine_Triangle15 As New Point(Point_Data4_5.X, Point_Data4_5.Y - 7 + 3)
                            Dim Poly4_1() As Point = {Point_PointLine_Triangle1, Point_PointLine_Triangle2, Point_PointLine_Triangle3}
                            Dim Poly4_2() As Point = {Point_PointLine_Triangle4, Point_PointLine_Triangle5, Point_PointLine_Triangle6}
                            Dim Poly4_3() As Point = {Point_PointLine_Triangle7, Point_PointLine_Triangle8, Point_PointLine_Triangle9}
                            Dim Poly4_4() As Point = {Point_PointLine_Triangle10, Point_PointLine_Triangle11, Point_PointLine_Triangle12}
                            Dim Poly4_5() As Point = {Point_PointLine_Triangle13, Point_PointLine_Triangle14, Point_PointLine_Triangle15}
                            g.DrawPolygon(penMarkerBorder, Poly4_1)
                            g.DrawPolygon(penMarkerBorder, Poly4_2)
                            g.DrawPolygon(penMarkerBorder, Poly4_3)
                            g.DrawPolygon(penMarkerBorder, Poly4_4)
                            g.DrawPolygon(penMarkerBorder, Poly4_5)
                            g.FillPolygon(brushMarkerPattern, Poly4_1)
                            g.FillPolygon(brushMarkerPattern, Poly4_2)
                            g.FillPolygon(brushMarkerPattern, Poly4_3)
                            g.FillPolygon(brushMarkerPattern, Poly4_4)
                            g.FillPolygon(brushMarkerPattern, Poly4_5)
                        Case 3
                            ' Each vertex gets +3 to undo the 3 px upward shift of Point_Data4_*.
                            Dim Point_PointLine_Diamond1 As New Point(Point_Data4_1.X - 7, Point_Data4_1.Y + 3)
                            Dim Point_PointLine_Diamond2 As New Point(Point_Data4_1.X + 7, Point_Data4_1.Y + 3)
                            Dim Point_PointLine_Diamond3 As New Point(Point_Data4_1.X, Point_Data4_1.Y - 7 + 3)
                            Dim Point_PointLine_Diamond4 As New Point(Point_Data4_1.X, Point_Data4_1.Y + 7 + 3)
                            Dim Point_PointLine_Diamond5 As New Point(Point_Data4_2.X - 7, Point_Data4_2.Y + 3)
                            Dim Point_PointLine_Diamond6 As New Point(Point_Data4_2.X + 7, Point_Data4_2.Y + 3)
                            Dim Point_PointLine_Diamond7 As New Point(Point_Data4_2.X, Point_Data4_2.Y - 7 + 3)
                            Dim Point_PointLine_Diamond8 As New Point(Point_Data4_2.X, Point_Data4_2.Y + 7 + 3)
                            Dim Point_PointLine_Diamond9 As New Point(Point_Data4_3.X - 7, Point_Data4_3.Y + 3)
                            Dim Point_PointLine_Diamond10 As New Point(Point_Data4_3.X + 7, Point_Data4_3.Y + 3)
                            Dim Point_PointLine_Diamond11 As New Point(Point_Data4_3.X, Point_Data4_3.Y - 7 + 3)
                            Dim Point_PointLine_Diamond12 As New Point(Point_Data4_3.X, Point_Data4_3.Y + 7 + 3)
                            Dim Point_PointLine_Diamond13 As New Point(Point_Data4_4.X - 7, Point_Data4_4.Y + 3)
                            Dim Point_PointLine_Diamond14 As New Point(Point_Data4_4.X + 7, Point_Data4_4.Y + 3)
                            Dim Point_PointLine_Diamond15 As New Point(Point_Data4_4.X, Point_Data4_4.Y - 7 + 3)
                            Dim Point_PointLine_Diamond16 As New Point(Point_Data4_4.X, Point_Data4_4.Y + 7 + 3)
                            Dim Point_PointLine_Diamond17 As New Point(Point_Data4_5.X - 7, Point_Data4_5.Y + 3)
                            Dim Point_PointLine_Diamond18 As New Point(Point_Data4_5.X + 7, Point_Data4_5.Y + 3)
                            Dim Point_PointLine_Diamond19 As New Point(Point_Data4_5.X, Point_Data4_5.Y - 7 + 3)
                            Dim Point_PointLine_Diamond20 As New Point(Point_Data4_5.X, Point_Data4_5.Y + 7 + 3)
                            Dim Poly4_6() As Point = {Point_PointLine_Diamond1, Point_PointLine_Diamond4, Point_PointLine_Diamond2, Point_PointLine_Diamond3}
                            Dim Poly4_7() As Point = {Point_PointLine_Diamond5, Point_PointLine_Diamond8, Point_PointLine_Diamond6, Point_PointLine_Diamond7}
                            Dim Poly4_8() As Point = {Point_PointLine_Diamond9, Point_PointLine_Diamond12, Point_PointLine_Diamond10, Point_PointLine_Diamond11}
                            Dim Poly4_9() As Point = {Point_PointLine_Diamond13, Point_PointLine_Diamond16, Point_PointLine_Diamond14, Point_PointLine_Diamond15}
                            Dim Poly4_10() As Point = {Point_PointLine_Diamond17, Point_PointLine_Diamond20, Point_PointLine_Diamond18, Point_PointLine_Diamond19}
                            g.DrawPolygon(penMarkerBorder, Poly4_6)
                            g.DrawPolygon(penMarkerBorder, Poly4_7)
                            g.DrawPolygon(penMarkerBorder, Poly4_8)
                            g.DrawPolygon(penMarkerBorder, Poly4_9)
                            g.DrawPolygon(penMarkerBorder, Poly4_10)
                            g.FillPolygon(brushMarkerPattern, Poly4_6)
                            g.FillPolygon(brushMarkerPattern, Poly4_7)
                            g.FillPolygon(brushMarkerPattern, Poly4_8)
                            g.FillPolygon(brushMarkerPattern, Poly4_9)
                            g.FillPolygon(brushMarkerPattern, Poly4_10)
                    End Select
                Case 4
                    ' LineStyle 4 is three lines. Thin lines sit 4 px above and 4 px below, and a
                    ' thick line runs through the data points themselves.
                    Dim Point_Data5_1 As New Point(Pos.X + 20, Pos.Y - 50 - 4)
                    Dim Point_Data5_2 As New Point(Pos.X + 65, Pos.Y - 70 - 4)
                    Dim Point_Data5_3 As New Point(Pos.X + 110, Pos.Y - 60 - 4)
                    Dim Point_Data5_4 As New Point(Pos.X + 155, Pos.Y - 80 - 4)
                    Dim Point_Data5_5 As New Point(Pos.X + 200, Pos.Y - 110 - 4)
                    ' Point_Data5_6 to Point_Data5_10 are exactly the LineStyle 0 points, which is
                    ' why the markers below can use them without a correction.
                    Dim Point_Data5_6 As New Point(Pos.X + 20, Pos.Y - 50)
                    Dim Point_Data5_7 As New Point(Pos.X + 65, Pos.Y - 70)
                    Dim Point_Data5_8 As New Point(Pos.X + 110, Pos.Y - 60)
                    Dim Point_Data5_9 As New Point(Pos.X + 155, Pos.Y - 80)
                    Dim Point_Data5_10 As New Point(Pos.X + 200, Pos.Y - 110)
                    ' Point_Data5_11 to Point_Data5_15 form the lower thin line, 4 px below each
                    ' point.
                    Dim Point_Data5_11 As New Point(Pos.X + 20, Pos.Y - 50 + 4)
                    Dim Point_Data5_12 As New Point(Pos.X + 65, Pos.Y - 70 + 4)
                    Dim Point_Data5_13 As New Point(Pos.X + 110, Pos.Y - 60 + 4)
                    Dim Point_Data5_14 As New Point(Pos.X + 155, Pos.Y - 80 + 4)
                    Dim Point_Data5_15 As New Point(Pos.X + 200, Pos.Y - 110 + 4)
                    '2020年11月24日 修改标记边框线为数据线
                    g.DrawLine(penMarker, Point_Data5_1, Point_Data5_2)
                    g.DrawLine(penMarker, Point_Data5_2, Point_Data5_3)
                    g.DrawLine(penMarker, Point_Data5_3, Point_Data5_4)
                    g.DrawLine(penMarker, Point_Data5_4, Point_Data5_5)
                    ' The thick middle line is drawn between the two thin ones in call order, but
                    ' the lines do not touch, so the order does not change which pixels show.
                    g.DrawLine(penLine, Point_Data5_6, Point_Data5_7)
                    g.DrawLine(penLine, Point_Data5_7, Point_Data5_8)
                    g.DrawLine(penLine, Point_Data5_8, Point_Data5_9)
                    g.DrawLine(penLine, Point_Data5_9, Point_Data5_10)
                    ' The lower thin line is the last series line drawn before the markers. The
                    ' markers then cover all three lines near each point.
                    g.DrawLine(penMarker, Point_Data5_11, Point_Data5_12)
                    g.DrawLine(penMarker, Point_Data5_12, Point_Data5_13)
                    g.DrawLine(penMarker, Point_Data5_13, Point_Data5_14)
                    g.DrawLine(penMarker, Point_Data5_14, Point_Data5_15)
                    '标记边框，标记图案
                    Select Case MarkerStyle
                        Case 0
                            ' The markers for the triple line are built on the middle line
                            ' (Point_Data5_6 to Point_Data5_10), which has no offset, so no
                            ' correction is added here.
                            Dim Rec5_1 As New Rectangle(Point_Data5_6.X - 6, Point_Data5_6.Y - 6, 12, 12)
                            Dim Rec5_2 As New Rectangle(Point_Data5_7.X - 6, Point_Data5_7.Y - 6, 12, 12)
                            Dim Rec5_3 As New Rectangle(Point_Data5_8.X - 6, Point_Data5_8.Y - 6, 12, 12)
                            Dim Rec5_4 As New Rectangle(Point_Data5_9.X - 6, Point_Data5_9.Y - 6, 12, 12)
                            Dim Rec5_5 As New Rectangle(Point_Data5_10.X - 6, Point_Data5_10.Y - 6, 12, 12)
                            g.DrawRectangle(penMarkerBorder, Rec5_1)
                            g.DrawRectangle(penMarkerBorder, Rec5_2)
                            g.DrawRectangle(penMarkerBorder, Rec5_3)
                            g.DrawRectangle(penMarkerBorder, Rec5_4)
                            g.DrawRectangle(penMarkerBorder, Rec5_5)
                            g.FillRectangle(brushMarkerPattern, Rec5_1)
                            g.FillRectangle(brushMarkerPattern, Rec5_2)
                            g.FillRectangle(brushMarkerPattern, Rec5_3)
                            g.FillRectangle(brushMarkerPattern, Rec5_4)
                            g.FillRectangle(brushMarkerPattern, Rec5_5)
                        ' The circles reuse the uncorrected boxes Rec5_*, matching LineStyle 0.
                        Case 1
                            Dim Rec5_1 As New Rectangle(Point_Data5_6.X - 6, Point_Data5_6.Y - 6, 12, 12)
                            Dim Rec5_2 As New Rectangle(Point_Data5_7.X - 6, Point_Data5_7.Y - 6, 12, 12)
                            Dim Rec5_3 As New Rectangle(Point_Data5_8.X - 6, Point_Data5_8.Y - 6, 12, 12)
                            Dim Rec5_4 As New Rectangle(Point_Data5_9.X - 6, Point_Data5_9.Y - 6, 12, 12)
                            Dim Rec5_5 As New Rectangle(Point_Data5_10.X - 6, Point_Data5_10.Y - 6, 12, 12)
                            g.DrawEllipse(penMarkerBorder, Rec5_1)
                            g.DrawEllipse(penMarkerBorder, Rec5_2)
                            g.DrawEllipse(penMarkerBorder, Rec5_3)
                            g.DrawEllipse(penMarkerBorder, Rec5_4)
                            g.DrawEllipse(penMarkerBorder, Rec5_5)
                            g.FillEllipse(brushMarkerPattern, Rec5_1)
                            g.FillEllipse(brushMarkerPattern, Rec5_2)
                            g.FillEllipse(brushMarkerPattern, Rec5_3)
                            g.FillEllipse(brushMarkerPattern, Rec5_4)
                            g.FillEllipse(brushMarkerPattern, Rec5_5)
                        Case 2
                            ' With no offset to undo, these vertices equal the LineStyle 0
                            ' triangle. For the first point they are (43, 107), (57, 107) and (50,
                            ' 93).
                            Dim Point_PointPointLine_Triangle1 As New Point(Point_Data5_6.X - 7, Point_Data5_6.Y + 7)
                            Dim Point_PointPointLine_Triangle2 As New Point(Point_Data5_6.X + 7, Point_Data5_6.Y + 7)
                            Dim Point_PointPointLine_Triangle3 As New Point(Point_Data5_6.X, Point_Data5_6.Y - 7)
                            Dim Point_PointPointLine_Triangle4 As New Point(Point_Data5_7.X - 7, Point_Data5_7.Y + 7)
                            Dim Point_PointPointLine_Triangle5 As New Point(Point_Data5_7.X + 7, Point_Data5_7.Y + 7)
                            Dim Point_PointPointLine_Triangle6 As New Point(Point_Data5_7.X, Point_Data5_7.Y - 7)
                            Dim Point_PointPointLine_Triangle7 As New Point(Point_Data5_8.X - 7, Point_Data5_8.Y + 7)
                            Dim Point_PointPointLine_Triangle8 As New Point(Point_Data5_8.X + 7, Point_Data5_8.Y + 7)
                            Dim Point_PointPointLine_Triangle9 As New Point(Point_Data5_8.X, Point_Data5_8.Y - 7)
                            Dim Point_PointPointLine_Triangle10 As New Point(Point_Data5_9.X - 7, Point_Data5_9.Y + 7)
                            Dim Point_PointPointLine_Triangle11 As New Point(Point_Data5_9.X + 7, Point_Data5_9.Y + 7)
                            Dim Point_PointPointLine_Triangle12 As New Point(Point_Data5_9.X, Point_Data5_9.Y - 7)
                            Dim Point_PointPointLine_Triangle13 As New Point(Point_Data5_10.X - 7, Point_Data5_10.Y + 7)
                            Dim Point_PointPointLine_Triangle14 As New Point(Point_Data5_10.X + 7, Point_Data5_10.Y + 7)
                            Dim Point_PointPointLine_Triangle15 As New Point(Point_Data5_10.X, Point_Data5_10.Y - 7)
                            Dim Poly5_1() As Point = {Point_PointPointLine_Triangle1, Point_PointPointLine_Triangle2, Point_PointPointLine_Triangle3}
                            Dim Poly5_2() As Point = {Point_PointPointLine_Triangle4, Point_PointPointLine_Triangle5, Point_PointPointLine_Triangle6}
                            Dim Poly5_3() As Point = {Point_PointPointLine_Triangle7, Point_PointPointLine_Triangle8, Point_PointPointLine_Triangle9}
                            Dim Poly5_4() As Point = {Point_PointPointLine_Triangle10, Point_PointPointLine_Triangle11, Point_PointPointLine_Triangle12}
                            Dim Poly5_5() As Point = {Point_PointPointLine_Triangle13, Point_PointPointLine_Triangle14, Point_PointPointLine_Triangle15}
                            g.DrawPolygon(penMarkerBorder, Poly5_1)
                            g.DrawPolygon(penMarkerBorder, Poly5_2)
                            g.DrawPolygon(penMarkerBorder, Poly5_3)
                            g.DrawPolygon(penMarkerBorder, Poly5_4)
                            g.DrawPolygon(penMarkerBorder, Poly5_5)
                            g.FillPolygon(brushMarkerPattern, Poly5_1)
                            g.FillPolygon(brushMarkerPattern, Poly5_2)
                            g.FillPolygon(brushMarkerPattern, Poly5_3)
                            g.FillPolygon(brushMarkerPattern, Poly5_4)
                            g.FillPolygon(brushMarkerPattern, Poly5_5)
                        Case 3
                            ' The diamond tips equal the LineStyle 0 ones. For the first point
                            ' they are (43, 100), (57, 100), (50, 93) and (50, 107).
                            Dim Point_PointPointLine_Diamond1 As New Point(Point_Data5_6.X - 7, Point_Data5_6.Y)
                            Dim Point_PointPointLine_Diamond2 As New Point(Point_Data5_6.X + 7, Point_Data5_6.Y)
                            Dim Point_PointPointLine_Diamond3 As New Point(Point_Data5_6.X, Point_Data5_6.Y - 7)
                            Dim Point_PointPointLine_Diamond4 As New Point(Point_Data5_6.X, Point_Data5_6.Y + 7)
                            Dim Point_PointPointLine_Diamond5 As New Point(Point_Data5_7.X - 7, Point_Data5_7.Y)
                            Dim Point_PointPointLine_Diamond6 As New Point(Point_Data5_7.X + 7, Point_Data5_7.Y)
                            Dim Point_PointPointLine_Diamond7 As New Point(Point_Data5_7.X, Point_Data5_7.Y - 7)
                            Dim Point_PointPointLine_Diamond8 As New Point(Point_Data5_7.X, Point_Data5_7.Y + 7)
                            Dim Point_PointPointLine_Diamond9 As New Point(Point_Data5_8.X - 7, Point_Data5_8.Y)
                            Dim Point_PointPointLine_Diamond10 As New Point(Point_Data5_8.X + 7, Point_Data5_8.Y)
                            Dim Point_PointPointLine_Diamond11 As New Point(Point_Data5_8.X, Point_Data5_8.Y - 7)
                            Dim Point_PointPointLine_Diamond12 As New Point(Point_Data5_8.X, Point_Data5_8.Y + 7)
                            Dim Point_PointPointLine_Diamond13 As New Point(Point_Data5_9.X - 7, Point_Data5_9.Y)
                            Dim Point_PointPointLine_Diamond14 As New Point(Point_Data5_9.X + 7, Point_Data5_9.Y)
                            Dim Point_PointPointLine_Diamond15 As New Point(Point_Data5_9.X, Point_Data5_9.Y - 7)
                            Dim Point_PointPointLine_Diamond16 As New Point(Point_Data5_9.X, Point_Data5_9.Y + 7)
                            Dim Point_PointPointLine_Diamond17 As New Point(Point_Data5_10.X - 7, Point_Data5_10.Y)
                            Dim Point_PointPointLine_Diamond18 As New Point(Point_Data5_10.X + 7, Point_Data5_10.Y)
                            Dim Point_PointPointLine_Diamond19 As New Point(Point_Data5_10.X, Point_Data5_10.Y - 7)
                            Dim Point_PointPointLine_Diamond20 As New Point(Point_Data5_10.X, Point_Data5_10.Y + 7)
                            Dim Poly5_6() As Point = {Point_PointPointLine_Diamond1, Point_PointPointLine_Diamond4, Point_PointPointLine_Diamond2, Point_PointPointLine_Diamond3}
                            Dim Poly5_7() As Point = {Point_PointPointLine_Diamond5, Point_PointPointLine_Diamond8, Point_PointPointLine_Diamond6, Point_PointPointLine_Diamond7}
                            Dim Poly5_8() As Point = {Point_PointPointLine_Diamond9, Point_PointPointLine_Diamond12, Point_PointPointLine_Diamond10, Point_PointPointLine_Diamond11}
                            Dim Poly5_9() As Point = {Point_PointPointLine_Diamond13, Point_PointPointLine_Diamond16, Point_PointPointLine_Diamond14, Point_PointPointLine_Diamond15}
                            Dim Poly5_10() As Point = {Point_PointPointLine_Diamond17, Point_PointPointLine_Diamond20, Point_PointPointLine_Diamond18, Point_PointPointLine_Diamond19}
                            g.DrawPolygon(penMarkerBorder, Poly5_6)
                            g.DrawPolygon(penMarkerBorder, Poly5_7)
                            g.DrawPolygon(penMarkerBorder, Poly5_8)
                            g.DrawPolygon(penMarkerBorder, Poly5_9)
                            g.DrawPolygon(penMarkerBorder, Poly5_10)
                            g.FillPolygon(brushMarkerPattern, Poly5_6)
                            g.FillPolygon(brushMarkerPattern, Poly5_7)
                            g.FillPolygon(brushMarkerPattern, Poly5_8)
                            g.FillPolygon(brushMarkerPattern, Poly5_9)
                            g.FillPolygon(brushMarkerPattern, Poly5_10)
                    End Select
            End Select
            '横坐标分隔标记
            g.DrawString(CATTemp1, myfontcat, myfont2, (Pos.X + 10), (Pos.Y + 5), strfmtLabel)
            ' Month labels start 5 px below the axis line at x offsets 10, 53, 97, 142 and 185,
            ' each about 10 to 15 px left of the point above it.
            g.DrawString(CATTemp2, myfontcat, myfont2, (Pos.X + 53), (Pos.Y + 5), strfmtLabel)
            ' "Mar" starts at Pos.X + 97, 13 px left of its point at Pos.X + 110.
            g.DrawString(CATTemp3, myfontcat, myfont2, (Pos.X + 97), (Pos.Y + 5), strfmtLabel)
            ' "Apr" starts at Pos.X + 142, 13 px left of its point at Pos.X + 155.
            g.DrawString(CATTemp4, myfontcat, myfont2, (Pos.X + 142), (Pos.Y + 5), strfmtLabel)
            ' "May" starts at Pos.X + 185, 15 px left of the last point at Pos.X + 200.
            g.DrawString(CATTemp5, myfontcat, myfont2, (Pos.X + 185), (Pos.Y + 5), strfmtLabel)
            ' Each data label's top edge is 25 px above its point: 50 → Pos.Y - 75 and 110 → Pos.Y
            ' - 135. The x offset is 10 px left of the point, except "110", which starts 15 px
            ' left because it has three digits. The labels are drawn last, so they sit over any
            ' line or marker they touch.
            g.DrawString(DLTemp1, myfontdl, myfont1, (Pos.X + 10), (Pos.Y - 75), strfmtLabel)
            ' "70" starts at Pos.X + 55, which is 65 - 10. Its top is at Pos.Y - 95, which is 25
            ' px above the point at Pos.Y - 70. The month and data labels are drawn for every
            ' LineStyle, so a value outside 0 to 4 leaves a preview with only the axis and these
            ' ten labels.
            g.DrawString(DLTemp2, myfontdl, myfont1, (Pos.X + 55), (Pos.Y - 95), strfmtLabel)
            ' "60" starts at Pos.X + 100 with its top at Pos.Y - 85, 25 px above the dip point at
            ' Pos.Y - 60.
            g.DrawString(DLTemp3, myfontdl, myfont1, (Pos.X + 100), (Pos.Y - 85), strfmtLabel)
            ' "80" starts at Pos.X + 145 with its top at Pos.Y - 105, 25 px above the point at
            ' Pos.Y - 80.
            g.DrawString(DLTemp4, myfontdl, myfont1, (Pos.X + 145), (Pos.Y - 105), strfmtLabel)
            ' "110" is the last DrawString, so it is painted over anything else that reaches the
            ' top of the drawing.
            g.DrawString(DLTemp5, myfontdl, myfont1, (Pos.X + 185), (Pos.Y - 135), strfmtLabel)

        Catch ex As Exception
            ' Any exception is logged and swallowed, so the caller carries on and g keeps whatever
            ' had been drawn before the failure. The drawing statements after the failing call do
            ' not run, but the releases below still do.
            Log.Error(ex, "Error while drawing line chart")
        Finally
            '资源释放
            If penMarkerBorder IsNot Nothing Then penMarkerBorder.Dispose()
            ' The brush is a SolidBrush or a HatchBrush depending on MarkerPattern, and is
            ' released through the Brush base in either case. Every pen, brush, font and
            ' StringFormat made in this method is released here, after the last DrawString that
            ' uses it.
            If brushMarkerPattern IsNot Nothing Then brushMarkerPattern.Dispose()
            ' penLine is released whatever LineStyle was chosen, including style 1, which never
            ' draws with it.
            If penLine IsNot Nothing Then penLine.Dispose()
            ' penMarker is released even when LineStyle 0 used only penLine.
            If penMarker IsNot Nothing Then penMarker.Dispose()
            ' The axis pen is the first object created, so it exists whenever any later drawing
            ' has started.
            If penHorizonShadow IsNot Nothing Then penHorizonShadow.Dispose()
            ' myfontdl holds whatever VELBENO_DPI.DPI_SetFont returned, and that object is the one
            ' disposed here.
            If myfontdl IsNot Nothing Then myfontdl.Dispose()
            ' myfont1 is the data-label SolidBrush in DLFontColor.
            If myfont1 IsNot Nothing Then myfont1.Dispose()
            ' myfontcat is likewise the object DPI_SetFont returned for the month labels.
            If myfontcat IsNot Nothing Then myfontcat.Dispose()
            ' myfont2 is the month-label SolidBrush in CATFontColor.
            If myfont2 IsNot Nothing Then myfont2.Dispose()
            ' strfmtLabel is released last. Every DrawString that used it has finished by the time
            ' Finally runs, whether drawing completed or stopped early.
            If strfmtLabel IsNot Nothing Then strfmtLabel.Dispose()
        End Try
    End Sub

#End Region

End Class
