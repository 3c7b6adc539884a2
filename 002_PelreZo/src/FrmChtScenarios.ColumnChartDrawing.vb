' Draws a preview of a column chart on the given Graphics: five fixed sample bars standing on a
' baseline, styled from the passed line, fill and font settings. The pattern number is first
' mapped to a hatch style, and the two sets of font flags are turned into font styles. Then the
' pens and brushes are built. Each bar is drawn in turn as a fill, a category label below the
' baseline, a value label above the bar, and an outline chosen by LineStyle. A black baseline is
' drawn last. Every drawing object is created inside one Try, so the Finally block can release
' whatever was made, even after a failure.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pos is the left end of the baseline, and bars rise above Pos.Y. LinePattern 0 to 4 picks a
    ''' dash style, and LineStyle 0 to 4 picks the outline layout. For FillPatternInteger, 0 means a
    ''' solid fill, 1 means white and 2 to 49 mean hatches. The DL font settings style the numbers
    ''' above the bars, and the CAT settings style the month names below them.
    ''' </summary>
    Private Sub DrawChart_Column(g As Graphics, Pos As System.Drawing.Point,
                                 LineColor As System.Drawing.Color, LinePattern As Integer,
                                 LineStyle As Integer, FillColor As System.Drawing.Color, FillPatternInteger As Integer,
                                 DLFontColor As System.Drawing.Color, DLFontName As String, DLFontBold As Boolean, DLFontItalic As Boolean, DLFontUnderline As Boolean, DLFontStrike As Boolean,
                                 CATFontColor As System.Drawing.Color, CATFontName As String, CATFontBold As Boolean, CATFontItalic As Boolean, CATFontUnderline As Boolean, CATFontStrike As Boolean
                                 )
        ' Declared as Nothing before the Try, so the Finally block can test each one and dispose
        ' only the objects that were created before any exception.
        Dim MSF As Drawing.StringFormat = Nothing
        Dim DLFont As System.Drawing.Font = Nothing
        Dim txtBrush As Drawing.Brush = Nothing
        Dim CATFont As System.Drawing.Font = Nothing
        Dim txtBrush2 As Drawing.Brush = Nothing
        Dim pen1 As Drawing.Pen = Nothing
        Dim backBrush As Drawing.Brush = Nothing
        Dim pen As Drawing.Pen = Nothing
        Dim pen0 As Drawing.Pen = Nothing
        Dim pen01 As Drawing.Pen = Nothing
        Dim pen2 As Drawing.Pen = Nothing
        Try
            ' Wipes the whole surface first, so each call draws the preview from scratch rather
            ' than over an earlier one. Anti-aliasing then smooths the outline edges and the text.
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias

            'http://msdn.microsoft.com/en-us/library/6z55dbhw.aspx
            Dim patternName As HatchStyle
            ' Only numbers 2 to 49 set a hatch here, because 0 and 1 get solid brushes further
            ' down. Any other number leaves patternName at the enum's default value, and the
            ' HatchBrush branch below then uses that.
            Select Case FillPatternInteger
                Case 2
                    patternName = HatchStyle.DarkDownwardDiagonal
                Case 3
                    patternName = HatchStyle.DarkHorizontal
                Case 4
                    patternName = HatchStyle.DarkUpwardDiagonal
                Case 5
                    patternName = HatchStyle.DarkVertical
                Case 6
                    patternName = HatchStyle.DashedDownwardDiagonal
                Case 7
                    patternName = HatchStyle.DashedHorizontal
                Case 8
                    patternName = HatchStyle.DashedUpwardDiagonal
                Case 9
                    patternName = HatchStyle.DashedVertical
                Case 10
                    patternName = HatchStyle.DiagonalBrick
                Case 11
                    patternName = HatchStyle.Divot
                Case 12
                    patternName = HatchStyle.DottedDiamond
                Case 13
                    patternName = HatchStyle.DottedGrid
                Case 14
                    patternName = HatchStyle.Horizontal
                Case 15
                    patternName = HatchStyle.HorizontalBrick
                Case 16
                    patternName = HatchStyle.LargeCheckerBoard
                Case 17
                    patternName = HatchStyle.LargeConfetti
                Case 18
                    patternName = HatchStyle.Cross
                Case 19
                    patternName = HatchStyle.LightDownwardDiagonal
                Case 20
                    patternName = HatchStyle.LightUpwardDiagonal
                Case 21
                    patternName = HatchStyle.NarrowHorizontal
                Case 22
                    patternName = HatchStyle.NarrowVertical
                Case 23
                    patternName = HatchStyle.OutlinedDiamond
                Case 24
                    patternName = HatchStyle.Percent05
                Case 25
                    patternName = HatchStyle.Percent10
                Case 26
                    patternName = HatchStyle.Percent20
                Case 27
                    patternName = HatchStyle.Percent25
                Case 28
                    patternName = HatchStyle.Percent30
                Case 29
                    patternName = HatchStyle.Percent40
                Case 30
                    patternName = HatchStyle.Percent50
                Case 31
                    patternName = HatchStyle.Percent60
                Case 32
                    patternName = HatchStyle.Percent70
                Case 33
                    patternName = HatchStyle.Percent75
                Case 34
                    patternName = HatchStyle.Percent80
                Case 35
                    patternName = HatchStyle.Percent90
                Case 36
                    patternName = HatchStyle.Plaid
                Case 37
                    patternName = HatchStyle.Shingle
                Case 38
                    patternName = HatchStyle.SmallCheckerBoard
                Case 39
                    patternName = HatchStyle.SmallConfetti
                Case 40
                    patternName = HatchStyle.SmallGrid
                Case 41
                    patternName = HatchStyle.SolidDiamond
                Case 42
                    patternName = HatchStyle.Sphere
                Case 43
                    patternName = HatchStyle.Trellis
                Case 44
                    patternName = HatchStyle.Vertical
                Case 45
                    patternName = HatchStyle.Wave
                Case 46
                    patternName = HatchStyle.Weave
                Case 47
                    patternName = HatchStyle.WideDownwardDiagonal
                Case 48
                    patternName = HatchStyle.WideUpwardDiagonal
                Case 49
                    patternName = HatchStyle.ZigZag
            End Select

            ' Each value is kept as a string because it is printed as the bar's label and also
            ' converted with CSng into the bar height in pixels. For example, "130" gives a 130 px
            ' bar labelled 130, so editing a value moves the bar and its label together.
            Dim Value1 As String = "130"
            Dim Value2 As String = "90"
            Dim Value3 As String = "100"
            Dim Value4 As String = "60"
            Dim Value5 As String = "110"
            ' Category labels, one per bar in left-to-right order, printed just under the
            ' baseline.
            Dim DL1 As String = "Jan"
            Dim DL2 As String = "Feb"
            Dim DL3 As String = "Mar"
            Dim DL4 As String = "Apr"
            Dim DL5 As String = "May"

            ' One default StringFormat shared by all ten DrawString calls.
            MSF = New Drawing.StringFormat

            ' The nested Ifs cover all 16 combinations of the four flags. FontStyle members are
            ' separate bits, so adding them gives the same result as Or-ing them: for example,
            ' Bold plus Underline is 1 + 4 = 5.
            Dim DLFS As Drawing.FontStyle
            If DLFontBold Then
                If DLFontItalic Then
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            DLFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            DLFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Bold + FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            DLFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Bold + FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            DLFS = FontStyle.Bold + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If DLFontItalic Then
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            DLFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Italic + FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            DLFS = FontStyle.Italic + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline Then
                        If DLFontStrike Then
                            DLFS = FontStyle.Underline + FontStyle.Strikeout
                        Else
                            DLFS = FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike Then
                            DLFS = FontStyle.Strikeout
                        Else
                            ' No flag set gives Regular, which is zero.
                            DLFS = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            ' The 10-point font goes through VELBENO_DPI.DPI_SetFont with the form's DPI. Bar sizes
            ' and label offsets are fixed pixel counts that DPI does not touch.
            DLFont = VELBENO_DPI.DPI_SetFont(New System.Drawing.Font(DLFontName, 10, DLFS), DPI)
            ' Brush for the value labels drawn above the bars.
            txtBrush = New System.Drawing.SolidBrush(DLFontColor)

            ' Same sixteen-way tree as above, applied to the category label flags.
            Dim CATFS As Drawing.FontStyle
            If CATFontBold Then
                If CATFontItalic Then
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            CATFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            CATFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Bold + FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            CATFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Bold + FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            CATFS = FontStyle.Bold + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If CATFontItalic Then
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            CATFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Italic + FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            CATFS = FontStyle.Italic + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline Then
                        If CATFontStrike Then
                            CATFS = FontStyle.Underline + FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike Then
                            CATFS = FontStyle.Strikeout
                        Else
                            CATFS = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            ' The category font also uses size 10 and goes through the same DPI call, so both
            ' label kinds scale alike.
            CATFont = VELBENO_DPI.DPI_SetFont(New System.Drawing.Font(CATFontName, 10, CATFS), DPI)
            ' Brush for the month names drawn under the baseline.
            txtBrush2 = New System.Drawing.SolidBrush(CATFontColor)

            pen1 = New System.Drawing.Pen(FillColor, 1)

            ' With 0, the bar is solid FillColor. With 1, it is plain white, so only the outline
            ' shows it. Any other number draws FillColor hatch lines on a white background.
            If FillPatternInteger = 0 Then
                backBrush = New System.Drawing.SolidBrush(FillColor)
            ElseIf FillPatternInteger = 1 Then
                backBrush = New System.Drawing.SolidBrush(Color.White)
            Else
                backBrush = New HatchBrush(patternName, FillColor, Color.White)
            End If

            ' All three pens share LineColor. pen is 2 px for the thick strokes, pen0 is 1 px for
            ' the thin strokes, and pen01 is kept for the single border of LineStyle 0.
            pen = New Drawing.Pen(LineColor, 2)
            pen0 = New Drawing.Pen(LineColor, 1)
            pen01 = New Drawing.Pen(LineColor, 1)
            ' Every case gives all three pens the same dash style. pen01 becomes 2 px for the
            ' dotted and dashed patterns but stays 1 px when solid, so a broken single border is
            ' drawn heavier. Numbers outside 0 to 4 leave the pens solid, which is a new Pen's
            ' default, and leave pen01 at 1 px.
            Select Case LinePattern
                Case 0
                    pen.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                    pen0.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                    pen01.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                    pen01.Width = 1
                Case 1
                    pen.DashStyle = Drawing.Drawing2D.DashStyle.Dot
                    pen0.DashStyle = Drawing.Drawing2D.DashStyle.Dot
                    pen01.DashStyle = Drawing.Drawing2D.DashStyle.Dot
                    pen01.Width = 2
                Case 2
                    pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                    pen0.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                    pen01.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                    pen01.Width = 2
                Case 3
                    pen.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
                    pen0.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
                    pen01.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
                    pen01.Width = 2
                Case 4
                    pen.DashStyle = Drawing.Drawing2D.DashStyle.DashDotDot
                    pen0.DashStyle = Drawing.Drawing2D.DashStyle.DashDotDot
                    pen01.DashStyle = Drawing.Drawing2D.DashStyle.DashDotDot
                    pen01.Width = 2
            End Select

            ' The bar grows upward from the baseline. With Pos (10, 200) and value 130, the
            ' rectangle is at X 25, Y 70, 30 wide and 130 high, with its bottom at 200. Bars sit
            ' at offsets 15, 55, 95, 135 and 175, so each 30 px bar leaves a 10 px gap.
            Dim rect1 As New Rectangle(Pos.X + 15, Pos.Y - CSng(Value1), 30, CSng(Value1))
            ' Filling comes before the outline so the outline strokes lie on top of the fill.
            g.FillRectangle(backBrush, rect1)
            ' The month name sits 5 px below the baseline and 2 px right of the bar's left edge.
            g.DrawString(DL1, CATFont, txtBrush2, Pos.X + 17, Pos.Y + 5, MSF)
            ' The label's top is 18 px above the bar: with Pos.Y 200 and value 130, Y is 200 -
            ' (130 + 18) = 52.
            g.DrawString(Value1, DLFont, txtBrush, Pos.X + 17, Pos.Y - (CSng(Value1) + 18), MSF)
            ' Outer and inner outline boxes, rebuilt for every bar and reused by all five.
            Dim rect11 As Rectangle
            Dim rect12 As Rectangle
            ' LineStyle chooses the outline layout. Values outside 0 to 4 match no case, so the
            ' bar is left as a bare fill.
            Select Case LineStyle
                Case 0
                    ' A single border exactly on the filled area.
                    g.DrawRectangle(pen01, rect1)
                Case 1
                    ' The outer box reaches 2 px past the left, top and right edges, giving a
                    ' width of 34. Its height of value + 2 keeps the bottom on the baseline: for
                    ' value 130 with Pos.Y 200, it runs from 68 to 200.
                    rect11 = New Rectangle(Pos.X + 15 - 2, Pos.Y - CSng(Value1) - 2, 34, CSng(Value1) + 2)
                    ' The inner box starts 1 px inside on the left and top. Its width of 28 puts
                    ' the right edge at X + 29, one pixel inside the bar's edge at X + 30. Its
                    ' height of value - 1 keeps its bottom on the baseline as well.
                    rect12 = New Rectangle(Pos.X + 15 + 1, Pos.Y - CSng(Value1) + 1, 28, CSng(Value1) - 1)
                    ' Both boxes use the thin pen, which gives a double thin line.
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 2
                    rect11 = New Rectangle(Pos.X + 15 - 2, Pos.Y - CSng(Value1) - 2, 34, CSng(Value1) + 2)
                    rect12 = New Rectangle(Pos.X + 15 + 1, Pos.Y - CSng(Value1) + 1, 28, CSng(Value1) - 1)
                    ' Thick outer line with a thin inner line.
                    g.DrawRectangle(pen, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 3
                    rect11 = New Rectangle(Pos.X + 15 - 2, Pos.Y - CSng(Value1) - 2, 34, CSng(Value1) + 2)
                    rect12 = New Rectangle(Pos.X + 15 + 1, Pos.Y - CSng(Value1) + 1, 28, CSng(Value1) - 1)
                    ' Thin outer line with a thick inner line.
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect12)
                Case 4
                    ' This layout draws three outlines. The outer box is 3 px out (36 wide) and
                    ' the bar's own edge uses the thick pen. The inner box is 3 px in, 24 wide,
                    ' with its right edge at X + 27. All three bottoms stay on Pos.Y.
                    rect11 = New Rectangle(Pos.X + 15 - 3, Pos.Y - CSng(Value1) - 3, 36, CSng(Value1) + 3)
                    rect12 = New Rectangle(Pos.X + 15 + 3, Pos.Y - CSng(Value1) + 3, 24, CSng(Value1) - 3)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect1)
                    g.DrawRectangle(pen0, rect12)
            End Select

            ' The second bar is 40 px to the right of the first. Each bar block repeats its own
            ' offsets, so a layout change must be made in all five blocks.
            rect1 = New Rectangle(Pos.X + 55, Pos.Y - CSng(Value2), 30, CSng(Value2))
            g.FillRectangle(backBrush, rect1)
            g.DrawString(DL2, CATFont, txtBrush2, Pos.X + 57, Pos.Y + 5, MSF)
            ' Labels for the two-digit sample values start 6 px in from the bar's left edge, while
            ' the three-digit ones start 2 px in.
            g.DrawString(Value2, DLFont, txtBrush, Pos.X + 61, Pos.Y - (CSng(Value2) + 18), MSF)
            ' Same outline selection as the first bar, with every X shifted by the bar's offset of
            ' 55.
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(pen01, rect1)
                Case 1
                    rect11 = New Rectangle(Pos.X + 55 - 2, Pos.Y - CSng(Value2) - 2, 34, CSng(Value2) + 2)
                    rect12 = New Rectangle(Pos.X + 55 + 1, Pos.Y - CSng(Value2) + 1, 28, CSng(Value2) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 2
                    rect11 = New Rectangle(Pos.X + 55 - 2, Pos.Y - CSng(Value2) - 2, 34, CSng(Value2) + 2)
                    rect12 = New Rectangle(Pos.X + 55 + 1, Pos.Y - CSng(Value2) + 1, 28, CSng(Value2) - 1)
                    g.DrawRectangle(pen, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 3
                    rect11 = New Rectangle(Pos.X + 55 - 2, Pos.Y - CSng(Value2) - 2, 34, CSng(Value2) + 2)
                    rect12 = New Rectangle(Pos.X + 55 + 1, Pos.Y - CSng(Value2) + 1, 28, CSng(Value2) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect12)
                Case 4
                    rect11 = New Rectangle(Pos.X + 55 - 3, Pos.Y - CSng(Value2) - 3, 36, CSng(Value2) + 3)
                    rect12 = New Rectangle(Pos.X + 55 + 3, Pos.Y - CSng(Value2) + 3, 24, CSng(Value2) - 3)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect1)
                    g.DrawRectangle(pen0, rect12)
            End Select

            ' Third bar, 40 px further right, with its label offsets back to 2 px for the
            ' three-digit value.
            rect1 = New Rectangle(Pos.X + 95, Pos.Y - CSng(Value3), 30, CSng(Value3))
            g.FillRectangle(backBrush, rect1)
            g.DrawString(DL3, CATFont, txtBrush2, Pos.X + 97, Pos.Y + 5, MSF)
            ' The value label uses the same 18 px gap above the bar top as the first bar.
            g.DrawString(Value3, DLFont, txtBrush, Pos.X + 97, Pos.Y - (CSng(Value3) + 18), MSF)
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(pen01, rect1)
                Case 1
                    rect11 = New Rectangle(Pos.X + 95 - 2, Pos.Y - CSng(Value3) - 2, 34, CSng(Value3) + 2)
                    rect12 = New Rectangle(Pos.X + 95 + 1, Pos.Y - CSng(Value3) + 1, 28, CSng(Value3) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 2
                    rect11 = New Rectangle(Pos.X + 95 - 2, Pos.Y - CSng(Value3) - 2, 34, CSng(Value3) + 2)
                    rect12 = New Rectangle(Pos.X + 95 + 1, Pos.Y - CSng(Value3) + 1, 28, CSng(Value3) - 1)
                    g.DrawRectangle(pen, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 3
                    rect11 = New Rectangle(Pos.X + 95 - 2, Pos.Y - CSng(Value3) - 2, 34, CSng(Value3) + 2)
                    rect12 = New Rectangle(Pos.X + 95 + 1, Pos.Y - CSng(Value3) + 1, 28, CSng(Value3) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect12)
                Case 4
                    rect11 = New Rectangle(Pos.X + 95 - 3, Pos.Y - CSng(Value3) - 3, 36, CSng(Value3) + 3)
                    rect12 = New Rectangle(Pos.X + 95 + 3, Pos.Y - CSng(Value3) + 3, 24, CSng(Value3) - 3)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect1)
                    g.DrawRectangle(pen0, rect12)
            End Select

            ' Fourth bar, at offset 135.
            rect1 = New Rectangle(Pos.X + 135, Pos.Y - CSng(Value4), 30, CSng(Value4))
            g.FillRectangle(backBrush, rect1)
            g.DrawString(DL4, CATFont, txtBrush2, Pos.X + 137, Pos.Y + 5, MSF)
            ' A two-digit value again, so its label starts 6 px in, matching the second bar.
            g.DrawString(Value4, DLFont, txtBrush, Pos.X + 141, Pos.Y - (CSng(Value4) + 18), MSF)
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(pen01, rect1)
                Case 1
                    rect11 = New Rectangle(Pos.X + 135 - 2, Pos.Y - CSng(Value4) - 2, 34, CSng(Value4) + 2)
                    rect12 = New Rectangle(Pos.X + 135 + 1, Pos.Y - CSng(Value4) + 1, 28, CSng(Value4) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 2
                    rect11 = New Rectangle(Pos.X + 135 - 2, Pos.Y - CSng(Value4) - 2, 34, CSng(Value4) + 2)
                    rect12 = New Rectangle(Pos.X + 135 + 1, Pos.Y - CSng(Value4) + 1, 28, CSng(Value4) - 1)
                    g.DrawRectangle(pen, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 3
                    rect11 = New Rectangle(Pos.X + 135 - 2, Pos.Y - CSng(Value4) - 2, 34, CSng(Value4) + 2)
                    rect12 = New Rectangle(Pos.X + 135 + 1, Pos.Y - CSng(Value4) + 1, 28, CSng(Value4) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect12)
                Case 4
                    rect11 = New Rectangle(Pos.X + 135 - 3, Pos.Y - CSng(Value4) - 3, 36, CSng(Value4) + 3)
                    rect12 = New Rectangle(Pos.X + 135 + 3, Pos.Y - CSng(Value4) + 3, 24, CSng(Value4) - 3)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect1)
                    g.DrawRectangle(pen0, rect12)
            End Select

            ' The fifth and last bar's right edge lands at Pos.X + 205, or Pos.X + 208 with the
            ' LineStyle 4 outer box.
            rect1 = New Rectangle(Pos.X + 175, Pos.Y - CSng(Value5), 30, CSng(Value5))
            g.FillRectangle(backBrush, rect1)
            g.DrawString(DL5, CATFont, txtBrush2, Pos.X + 177, Pos.Y + 5, MSF)
            g.DrawString(Value5, DLFont, txtBrush, Pos.X + 177, Pos.Y - (CSng(Value5) + 18), MSF)
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(pen01, rect1)
                Case 1
                    rect11 = New Rectangle(Pos.X + 175 - 2, Pos.Y - CSng(Value5) - 2, 34, CSng(Value5) + 2)
                    rect12 = New Rectangle(Pos.X + 175 + 1, Pos.Y - CSng(Value5) + 1, 28, CSng(Value5) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 2
                    rect11 = New Rectangle(Pos.X + 175 - 2, Pos.Y - CSng(Value5) - 2, 34, CSng(Value5) + 2)
                    rect12 = New Rectangle(Pos.X + 175 + 1, Pos.Y - CSng(Value5) + 1, 28, CSng(Value5) - 1)
                    g.DrawRectangle(pen, rect11)
                    g.DrawRectangle(pen0, rect12)
                Case 3
                    rect11 = New Rectangle(Pos.X + 175 - 2, Pos.Y - CSng(Value5) - 2, 34, CSng(Value5) + 2)
                    rect12 = New Rectangle(Pos.X + 175 + 1, Pos.Y - CSng(Value5) + 1, 28, CSng(Value5) - 1)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect12)
                Case 4
                    rect11 = New Rectangle(Pos.X + 175 - 3, Pos.Y - CSng(Value5) - 3, 36, CSng(Value5) + 3)
                    rect12 = New Rectangle(Pos.X + 175 + 3, Pos.Y - CSng(Value5) + 3, 24, CSng(Value5) - 3)
                    g.DrawRectangle(pen0, rect11)
                    g.DrawRectangle(pen, rect1)
                    g.DrawRectangle(pen0, rect12)
            End Select

            ' The baseline is always black, 2 px and solid, whatever LineColor and LinePattern
            ' say.
            pen2 = New System.Drawing.Pen(System.Drawing.Color.Black, 2)
            pen2.DashStyle = Drawing.Drawing2D.DashStyle.Solid
            Dim pt1 As System.Drawing.Point = Pos
            ' The baseline runs from Pos to 220 px right of it, past the last bar's outer edge.
            ' Because it is drawn last, it lies over the bottoms of all the fills and outlines.
            Dim pt2 As System.Drawing.Point = New System.Drawing.Point(Pos.X + 220, Pos.Y)
            g.DrawLine(pen2, pt1, pt2)

        Catch ex As Exception
            ' Drawing stops at the failing call, and whatever was already painted on g stays. The
            ' exception is handed to Log.Error and not rethrown, so the caller returns normally.
            Log.Error(ex, "Error while drawing column chart")
        Finally
            ' Each pen, brush, font and StringFormat made in this call is disposed here before
            ' returning, also when drawing fails.
            If pen IsNot Nothing Then pen.Dispose()
            If pen0 IsNot Nothing Then pen0.Dispose()
            If pen01 IsNot Nothing Then pen01.Dispose()
            If pen2 IsNot Nothing Then pen2.Dispose()

            If pen1 IsNot Nothing Then pen1.Dispose()
            If backBrush IsNot Nothing Then backBrush.Dispose()
            If DLFont IsNot Nothing Then DLFont.Dispose()
            If txtBrush IsNot Nothing Then txtBrush.Dispose()
            If CATFont IsNot Nothing Then CATFont.Dispose()
            If txtBrush2 IsNot Nothing Then txtBrush2.Dispose()
            If MSF IsNot Nothing Then MSF.Dispose()
        End Try
    End Sub

End Class
