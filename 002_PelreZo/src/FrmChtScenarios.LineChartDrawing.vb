' Draws a fixed five-point sample line chart onto a Graphics supplied by the caller, styled by the
' caller's color, pattern, marker and font choices. DrawChart_Line first turns the flag and code
' parameters into GDI+ fonts, brushes, pens and a hatch style. It then draws the series in one of
' five stroke layouts, puts one of four marker shapes on each point, and finally writes the month
' captions and value labels. The data values and captions are constants, and every coordinate is
' an offset from the anchor point Pos. All GDI+ objects the method creates are released in its
' Finally block, and any exception is logged instead of being rethrown.
Partial Public Class FrmChtScenarios
    Inherits Form

    ''' <summary>
    ''' Pos is the left end of the baseline; everything else is placed relative to it. Drawing
    ''' reaches 220 px to the right of Pos.X, plus the width of the last caption. It also reaches
    ''' 135 px above Pos.Y plus a line of value text, and from 5 px below Pos.Y plus a line of
    ''' caption text. Codes that are read: LinePattern 0-4, LineStyle 0-4, MarkerPattern 0-49 and
    ''' MarkerStyle 0-3. A LinePattern, LineStyle or MarkerStyle outside its range simply skips that
    ''' feature. The method returns nothing and leaves the result on g.
    ''' </summary>
    Private Sub DrawChart_Line(g As Graphics, Pos As Point, LineColor As Color, LinePattern As Integer, LineStyle As Integer,
                               MarkerColor As Color, MarkerPattern As Integer, MarkerStyle As Integer,
                               DLFontColor As Color, DLFontName As String, DLFontBold As Boolean, DLFontItalic As Boolean, DLFontUnderline As Boolean, DLFontStrike As Boolean,
                               CATFontColor As Color, CATFontName As String, CATFontBold As Boolean, CATFontItalic As Boolean, CATFontUnderline As Boolean, CATFontStrike As Boolean)
        ' Every disposable object starts as Nothing and is created inside the Try. The Finally
        ' block can then tell which ones exist when an exception stops the method partway, for
        ' example after ydFont was made but before any pen.
        Dim baselinePen As Pen = Nothing
        Dim sf As StringFormat = Nothing
        Dim ydFont As Font = Nothing
        Dim ydBrush As SolidBrush = Nothing
        Dim xlFont As Font = Nothing
        Dim xlBrush As SolidBrush = Nothing
        Dim LinePen As Pen = Nothing
        Dim LinesPen As Pen = Nothing
        Dim MarkerPen As Pen = Nothing
        Dim MarkerBrush As Brush = Nothing
        Try
            ' Clear wipes the whole drawing surface of g, not just the chart area, so anything the
            ' caller drew earlier on the same Graphics is lost. Callers have to draw extra content
            ' after this method returns.
            g.Clear(Color.White)
            ' The smoothing mode is set on the caller's Graphics and is not restored, so later
            ' drawing on the same g is also antialiased.
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' The baseline always uses a fixed black 2 px solid pen; none of the color or pattern
            ' parameters affect it.
            baselinePen = New Pen(Color.Black, 2)
            baselinePen.DashStyle = Drawing2D.DashStyle.Solid
            ' The baseline runs 220 px to the right of Pos at the same height. With Pos = (40,
            ' 180) it goes from (40, 180) to (260, 180), which leaves 20 px past the last data
            ' point at Pos.X + 200.
            Dim Pt As New Point(Pos.X + 220, Pos.Y)
            g.DrawLine(baselinePen, Pos, Pt)
            ' These strings are only displayed. The plotted heights further down are hard-coded to
            ' the same numbers: each point sits exactly that many pixels above Pos.Y. Changing a
            ' label here without changing the matching Point offsets makes the label and the point
            ' disagree.
            Dim DLVal As String = "50"
            Dim DLVal2 As String = "70"
            Dim DLVal3 As String = "60"
            Dim DLVal4 As String = "80"
            Dim DLVal5 As String = "110"
            ' Month captions written under the baseline, one per data point, in the same
            ' left-to-right order as Pt1 to Pt5.
            Dim Cat As String = "Jan"
            Dim Cat2 As String = "Feb"
            Dim Cat3 As String = "Mar"
            Dim Cat4 As String = "Apr"
            Dim Cat5 As String = "May"
            ' A default StringFormat uses near alignment on both axes. The X and Y passed to each
            ' DrawString therefore mark the top-left corner of the text, not its center.
            sf = New StringFormat
            ' The nested tests build style2 as the bitwise Or of every flag that is True, covering
            ' all sixteen combinations. For example, DLFontBold True, DLFontItalic False,
            ' DLFontUnderline True and DLFontStrike False end in FontStyle.Bold Or
            ' FontStyle.Underline. Any added flag has to be threaded through every branch.
            Dim style2 As FontStyle
            If DLFontBold = True Then
                If DLFontItalic = True Then
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            style2 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            style2 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            style2 = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            style2 = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If DLFontItalic = True Then
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            style2 = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            style2 = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            style2 = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style2 = FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            style2 = FontStyle.Strikeout
                        Else
                            ' With all four value-label flags False the style is
                            ' FontStyle.Regular, whose value is zero, so the font gets no
                            ' decoration.
                            style2 = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            ' A 10-point font with the chosen style is built and handed to VELBENO_DPI.DPI_SetFont
            ' together with the form's DPI. The returned Font is the one used for the value labels
            ' and disposed at the end. New Font throws ArgumentException when the family does not
            ' support the requested style. That exception lands in the Catch below.
            ydFont = VELBENO_DPI.DPI_SetFont(New Font(DLFontName, 10, style2), Me.DPI)
            ' The brush carries the value-label color; color and font are chosen independently and
            ' meet only in the DrawString calls at the end.
            ydBrush = New SolidBrush(DLFontColor)
            ' style3 is built for the month captions exactly as style2 is for the value labels,
            ' from the CAT flags instead of the DL flags. The two label groups can therefore be
            ' styled differently.
            Dim style3 As FontStyle
            If CATFontBold = True Then
                If CATFontItalic = True Then
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            style3 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            style3 = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            style3 = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            style3 = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If CATFontItalic = True Then
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            style3 = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            style3 = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            style3 = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            style3 = FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            style3 = FontStyle.Strikeout
                        Else
                            ' All four caption flags False give FontStyle.Regular, the zero value,
                            ' so the caption font is plain.
                            style3 = FontStyle.Regular
                        End If
                    End If
                End If
            End If
            ' The caption font takes the same path as the value-label font: a 10-point Font from
            ' CATFontName and style3, passed through VELBENO_DPI.DPI_SetFont with Me.DPI. A style
            ' the family cannot render fails here and stops the method before any pen is created.
            xlFont = VELBENO_DPI.DPI_SetFont(New Font(CATFontName, 10, style3), Me.DPI)
            xlBrush = New SolidBrush(CATFontColor)
            ' LinePen (3 px) is the heavy stroke and LinesPen (1.5 px) the light one. LineStyle
            ' decides which of the two each parallel line uses, so both always take LineColor and
            ' the same dash style.
            LinePen = New Pen(LineColor, 3)
            LinesPen = New Pen(LineColor, 1.5)
            ' The marker outline is always 1 px wide and never gets a dash style, so LinePattern
            ' does not affect markers.
            MarkerPen = New Pen(MarkerColor, 1)
            ' Codes 2 to 49 each map to one HatchStyle. Codes 0 and 1 have no case, because they
            ' get solid brushes below and never read this variable. Any other value leaves
            ' hsMarker_Pattern at its zero value, HatchStyle.Horizontal, which the hatch branch
            ' below then uses.
            Dim hsMarker_Pattern As Drawing2D.HatchStyle
            Select Case MarkerPattern
                Case 2
                    hsMarker_Pattern = Drawing2D.HatchStyle.DarkDownwardDiagonal
                Case 3
                    hsMarker_Pattern = Drawing2D.HatchStyle.DarkHorizontal
                Case 4
                    hsMarker_Pattern = Drawing2D.HatchStyle.DarkUpwardDiagonal
                Case 5
                    hsMarker_Pattern = Drawing2D.HatchStyle.DarkVertical
                Case 6
                    hsMarker_Pattern = Drawing2D.HatchStyle.DashedDownwardDiagonal
                Case 7
                    hsMarker_Pattern = Drawing2D.HatchStyle.DashedHorizontal
                Case 8
                    hsMarker_Pattern = Drawing2D.HatchStyle.DashedUpwardDiagonal
                Case 9
                    hsMarker_Pattern = Drawing2D.HatchStyle.DashedVertical
                Case 10
                    hsMarker_Pattern = Drawing2D.HatchStyle.DiagonalBrick
                Case 11
                    hsMarker_Pattern = Drawing2D.HatchStyle.Divot
                Case 12
                    hsMarker_Pattern = Drawing2D.HatchStyle.DottedDiamond
                Case 13
                    hsMarker_Pattern = Drawing2D.HatchStyle.DottedGrid
                Case 14
                    hsMarker_Pattern = Drawing2D.HatchStyle.Horizontal
                Case 15
                    hsMarker_Pattern = Drawing2D.HatchStyle.HorizontalBrick
                Case 16
                    hsMarker_Pattern = Drawing2D.HatchStyle.LargeCheckerBoard
                Case 17
                    hsMarker_Pattern = Drawing2D.HatchStyle.LargeConfetti
                Case 18
                    hsMarker_Pattern = Drawing2D.HatchStyle.Cross
                Case 19
                    hsMarker_Pattern = Drawing2D.HatchStyle.LightDownwardDiagonal
                Case 20
                    hsMarker_Pattern = Drawing2D.HatchStyle.LightUpwardDiagonal
                Case 21
                    hsMarker_Pattern = Drawing2D.HatchStyle.NarrowHorizontal
                Case 22
                    hsMarker_Pattern = Drawing2D.HatchStyle.NarrowVertical
                Case 23
                    hsMarker_Pattern = Drawing2D.HatchStyle.OutlinedDiamond
                Case 24
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent05
                Case 25
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent10
                Case 26
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent20
                Case 27
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent25
                Case 28
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent30
                Case 29
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent40
                Case 30
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent50
                Case 31
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent60
                Case 32
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent70
                Case 33
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent75
                Case 34
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent80
                Case 35
                    hsMarker_Pattern = Drawing2D.HatchStyle.Percent90
                Case 36
                    hsMarker_Pattern = Drawing2D.HatchStyle.Plaid
                Case 37
                    hsMarker_Pattern = Drawing2D.HatchStyle.Shingle
                Case 38
                    hsMarker_Pattern = Drawing2D.HatchStyle.SmallCheckerBoard
                Case 39
                    hsMarker_Pattern = Drawing2D.HatchStyle.SmallConfetti
                Case 40
                    hsMarker_Pattern = Drawing2D.HatchStyle.SmallGrid
                Case 41
                    hsMarker_Pattern = Drawing2D.HatchStyle.SolidDiamond
                Case 42
                    hsMarker_Pattern = Drawing2D.HatchStyle.Sphere
                Case 43
                    hsMarker_Pattern = Drawing2D.HatchStyle.Trellis
                Case 44
                    hsMarker_Pattern = Drawing2D.HatchStyle.Vertical
                Case 45
                    hsMarker_Pattern = Drawing2D.HatchStyle.Wave
                Case 46
                    hsMarker_Pattern = Drawing2D.HatchStyle.Weave
                Case 47
                    hsMarker_Pattern = Drawing2D.HatchStyle.WideDownwardDiagonal
                Case 48
                    hsMarker_Pattern = Drawing2D.HatchStyle.WideUpwardDiagonal
                Case 49
                    hsMarker_Pattern = Drawing2D.HatchStyle.ZigZag
            End Select
            ' 0 fills markers solid in MarkerColor, and 1 fills them white so only the MarkerColor
            ' outline shows. Every other code becomes a hatch brush.
            If MarkerPattern = 0 Then
                MarkerBrush = New SolidBrush(MarkerColor)
            ElseIf MarkerPattern = 1 Then
                MarkerBrush = New SolidBrush(Color.White)
            Else
                ' In the hatch brush MarkerColor is the foreground and white the background. For
                ' example, MarkerPattern 30 gives a Percent50 pattern: half MarkerColor, half
                ' white.
                MarkerBrush = New Drawing2D.HatchBrush(hsMarker_Pattern, MarkerColor, Color.White)
            End If
            ' Both line pens always get the same dash style. A LinePattern outside 0 to 4 matches
            ' no case, and both pens keep the default Solid style from their constructors.
            Select Case LinePattern
                Case 0
                    LinePen.DashStyle = Drawing2D.DashStyle.Solid
                    LinesPen.DashStyle = Drawing2D.DashStyle.Solid
                Case 1
                    LinePen.DashStyle = Drawing2D.DashStyle.Dot
                    LinesPen.DashStyle = Drawing2D.DashStyle.Dot
                Case 2
                    LinePen.DashStyle = Drawing2D.DashStyle.Dash
                    LinesPen.DashStyle = Drawing2D.DashStyle.Dash
                Case 3
                    LinePen.DashStyle = Drawing2D.DashStyle.DashDot
                    LinesPen.DashStyle = Drawing2D.DashStyle.DashDot
                Case 4
                    LinePen.DashStyle = Drawing2D.DashStyle.DashDotDot
                    LinesPen.DashStyle = Drawing2D.DashStyle.DashDotDot
            End Select
            ' Each LineStyle draws the series as one, two or three parallel strokes spread
            ' vertically around the nominal points. Each case then draws the markers centered on
            ' the nominal points, whatever the spread. A LineStyle outside 0 to 4 draws no series
            ' and no markers; only the baseline and the text remain.
            Select Case LineStyle
                Case 0
                    ' Nominal points: the X steps are 45 px (20, 65, 110, 155, 200) and each Y is
                    ' the data value in pixels above the baseline. With Pos = (40, 180) this gives
                    ' (60, 130), (105, 110), (150, 120), (195, 100) and (240, 70).
                    Dim Pt1 As New Point(Pos.X + 20, Pos.Y - 50)
                    Dim Pt2 As New Point(Pos.X + 65, Pos.Y - 70)
                    Dim Pt3 As New Point(Pos.X + 110, Pos.Y - 60)
                    Dim Pt4 As New Point(Pos.X + 155, Pos.Y - 80)
                    Dim Pt5 As New Point(Pos.X + 200, Pos.Y - 110)
                    ' Each segment is its own DrawLine call rather than a single polyline, so a
                    ' dashed pen restarts its pattern at every data point.
                    g.DrawLine(LinePen, Pt1, Pt2)
                    g.DrawLine(LinePen, Pt2, Pt3)
                    g.DrawLine(LinePen, Pt3, Pt4)
                    g.DrawLine(LinePen, Pt4, Pt5)
                    ' MarkerStyle 0 is a square, 1 a circle, 2 an upward triangle and 3 a diamond.
                    ' Any other value draws no markers for this LineStyle.
                    Select Case MarkerStyle
                        Case 0
                            ' Each square is 12 x 12 with its top-left corner 6 px up and left of
                            ' the point, so it is centered on it. For Pt1 = (60, 130) the box is
                            ' (54, 124, 12, 12).
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6, 12, 12)
                            ' All five outlines are drawn before any fill. Where the fill and the
                            ' 1 px outline overlap, the fill is painted on top.
                            g.DrawRectangle(MarkerPen, MK1)
                            g.DrawRectangle(MarkerPen, MK2)
                            g.DrawRectangle(MarkerPen, MK3)
                            g.DrawRectangle(MarkerPen, MK4)
                            g.DrawRectangle(MarkerPen, MK5)
                            g.FillRectangle(MarkerBrush, MK1)
                            g.FillRectangle(MarkerBrush, MK2)
                            g.FillRectangle(MarkerBrush, MK3)
                            g.FillRectangle(MarkerBrush, MK4)
                            g.FillRectangle(MarkerBrush, MK5)
                        Case 1
                            ' The circles use the same 12 x 12 boxes as the squares, so each
                            ' ellipse is inscribed in the square that MarkerStyle 0 would draw.
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6, 12, 12)
                            g.DrawEllipse(MarkerPen, MK1)
                            g.DrawEllipse(MarkerPen, MK2)
                            g.DrawEllipse(MarkerPen, MK3)
                            g.DrawEllipse(MarkerPen, MK4)
                            g.DrawEllipse(MarkerPen, MK5)
                            g.FillEllipse(MarkerBrush, MK1)
                            g.FillEllipse(MarkerBrush, MK2)
                            g.FillEllipse(MarkerBrush, MK3)
                            g.FillEllipse(MarkerBrush, MK4)
                            g.FillEllipse(MarkerBrush, MK5)
                        Case 2
                            ' Each triangle has its base corners 7 px left and right of the point,
                            ' 7 px below it, and its apex 7 px above it. That makes it 14 px wide
                            ' and 14 px tall, centered on the point. For Pt1 = (60, 130) the
                            ' corners are (53, 137), (67, 137) and (60, 123).
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 7)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 7)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 7)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 7)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 7)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 7)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 7)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 7)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 7)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 7)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7)
                            ' One three-point array per marker; DrawPolygon and FillPolygon close
                            ' each shape back to its first point.
                            Dim ML1() As Point = {MK1_1, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                        Case 3
                            ' Each diamond has its four tips 7 px from the point along each axis.
                            ' For Pt1 = (60, 130) these are (53, 130), (67, 130), (60, 123) and
                            ' (60, 137).
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7)
                            Dim MK1_4 As New Point(Pt1.X, Pt1.Y + 7)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7)
                            Dim MK2_4 As New Point(Pt2.X, Pt2.Y + 7)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7)
                            Dim MK3_4 As New Point(Pt3.X, Pt3.Y + 7)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7)
                            Dim MK4_4 As New Point(Pt4.X, Pt4.Y + 7)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7)
                            Dim MK5_4 As New Point(Pt5.X, Pt5.Y + 7)
                            ' The tips are listed left, bottom, right, top, which walks around the
                            ' perimeter. Listing them in declaration order (left, right, top,
                            ' bottom) would give a self-crossing outline instead of a diamond.
                            Dim ML1() As Point = {MK1_1, MK1_4, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_4, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_4, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_4, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_4, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                    End Select
                ' LineStyle 1 draws two thin 1.5 px strokes: the upper one 3 px above the nominal
                ' points and the lower one 2 px below, 5 px apart.
                Case 1
                    Dim Pt1 As New Point(Pos.X + 20, Pos.Y - 50 - 3)
                    Dim Pt2 As New Point(Pos.X + 65, Pos.Y - 70 - 3)
                    Dim Pt3 As New Point(Pos.X + 110, Pos.Y - 60 - 3)
                    Dim Pt4 As New Point(Pos.X + 155, Pos.Y - 80 - 3)
                    Dim Pt5 As New Point(Pos.X + 200, Pos.Y - 110 - 3)
                    ' The lower copy keeps the X values and moves each nominal Y down by 2. For
                    ' Pos.Y = 180, Pt1_ is at Y 132 while Pt1 is at 127.
                    Dim Pt1_ As New Point(Pos.X + 20, Pos.Y - 50 + 2)
                    Dim Pt2_ As New Point(Pos.X + 65, Pos.Y - 70 + 2)
                    Dim Pt3_ As New Point(Pos.X + 110, Pos.Y - 60 + 2)
                    Dim Pt4_ As New Point(Pos.X + 155, Pos.Y - 80 + 2)
                    Dim Pt5_ As New Point(Pos.X + 200, Pos.Y - 110 + 2)
                    ' Both strokes here use LinesPen; LinePen, the 3 px pen, is not used in this
                    ' layout.
                    g.DrawLine(LinesPen, Pt1, Pt2)
                    g.DrawLine(LinesPen, Pt2, Pt3)
                    g.DrawLine(LinesPen, Pt3, Pt4)
                    g.DrawLine(LinesPen, Pt4, Pt5)
                    g.DrawLine(LinesPen, Pt1_, Pt2_)
                    g.DrawLine(LinesPen, Pt2_, Pt3_)
                    g.DrawLine(LinesPen, Pt3_, Pt4_)
                    g.DrawLine(LinesPen, Pt4_, Pt5_)
                    Select Case MarkerStyle
                        Case 0
                            ' Pt1 to Pt5 were moved 3 px up for the upper stroke. The extra +3
                            ' moves each marker back onto the nominal point, between the two
                            ' strokes. For Pos.Y = 180, Pt1.Y is 127 and the box top is 127 - 6 +
                            ' 3 = 124, the same as in LineStyle 0.
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 3, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 3, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 3, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 3, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 3, 12, 12)
                            g.DrawRectangle(MarkerPen, MK1)
                            g.DrawRectangle(MarkerPen, MK2)
                            g.DrawRectangle(MarkerPen, MK3)
                            g.DrawRectangle(MarkerPen, MK4)
                            g.DrawRectangle(MarkerPen, MK5)
                            g.FillRectangle(MarkerBrush, MK1)
                            g.FillRectangle(MarkerBrush, MK2)
                            g.FillRectangle(MarkerBrush, MK3)
                            g.FillRectangle(MarkerBrush, MK4)
                            g.FillRectangle(MarkerBrush, MK5)
                        Case 1
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 3, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 3, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 3, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 3, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 3, 12, 12)
                            g.DrawEllipse(MarkerPen, MK1)
                            g.DrawEllipse(MarkerPen, MK2)
                            g.DrawEllipse(MarkerPen, MK3)
                            g.DrawEllipse(MarkerPen, MK4)
                            g.DrawEllipse(MarkerPen, MK5)
                            g.FillEllipse(MarkerBrush, MK1)
                            g.FillEllipse(MarkerBrush, MK2)
                            g.FillEllipse(MarkerBrush, MK3)
                            g.FillEllipse(MarkerBrush, MK4)
                            g.FillEllipse(MarkerBrush, MK5)
                        Case 2
                            ' The +3 on every vertex cancels the 3 px lift of Pt1 to Pt5, so the
                            ' triangles have the same shape and position as in LineStyle 0.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 7 + 3)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 7 + 3)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 3)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 7 + 3)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 7 + 3)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 3)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 7 + 3)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 7 + 3)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 3)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 7 + 3)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 7 + 3)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 3)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 7 + 3)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 7 + 3)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 3)
                            Dim ML1() As Point = {MK1_1, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                        Case 3
                            ' Same diamond as in LineStyle 0; each tip gets +3 to undo the upward
                            ' shift of the upper stroke's points.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 3)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 3)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 3)
                            Dim MK1_4 As New Point(Pt1.X, Pt1.Y + 7 + 3)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 3)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 3)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 3)
                            Dim MK2_4 As New Point(Pt2.X, Pt2.Y + 7 + 3)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 3)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 3)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 3)
                            Dim MK3_4 As New Point(Pt3.X, Pt3.Y + 7 + 3)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 3)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 3)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 3)
                            Dim MK4_4 As New Point(Pt4.X, Pt4.Y + 7 + 3)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 3)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 3)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 3)
                            Dim MK5_4 As New Point(Pt5.X, Pt5.Y + 7 + 3)
                            Dim ML1() As Point = {MK1_1, MK1_4, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_4, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_4, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_4, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_4, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                    End Select
                ' LineStyle 2 puts a heavy 3 px stroke 4 px above the nominal points and a thin
                ' 1.5 px stroke 2 px below them.
                Case 2
                    Dim Pt1 As New Point(Pos.X + 20, Pos.Y - 50 - 4)
                    Dim Pt2 As New Point(Pos.X + 65, Pos.Y - 70 - 4)
                    Dim Pt3 As New Point(Pos.X + 110, Pos.Y - 60 - 4)
                    Dim Pt4 As New Point(Pos.X + 155, Pos.Y - 80 - 4)
                    Dim Pt5 As New Point(Pos.X + 200, Pos.Y - 110 - 4)
                    Dim Pt1_ As New Point(Pos.X + 20, Pos.Y - 50 + 2)
                    Dim Pt2_ As New Point(Pos.X + 65, Pos.Y - 70 + 2)
                    Dim Pt3_ As New Point(Pos.X + 110, Pos.Y - 60 + 2)
                    Dim Pt4_ As New Point(Pos.X + 155, Pos.Y - 80 + 2)
                    Dim Pt5_ As New Point(Pos.X + 200, Pos.Y - 110 + 2)
                    ' LinePen draws the upper line and LinesPen the lower one, so the heavy stroke
                    ' is on top; LineStyle 3 reverses this.
                    g.DrawLine(LinePen, Pt1, Pt2)
                    g.DrawLine(LinePen, Pt2, Pt3)
                    g.DrawLine(LinePen, Pt3, Pt4)
                    g.DrawLine(LinePen, Pt4, Pt5)
                    g.DrawLine(LinesPen, Pt1_, Pt2_)
                    g.DrawLine(LinesPen, Pt2_, Pt3_)
                    g.DrawLine(LinesPen, Pt3_, Pt4_)
                    g.DrawLine(LinesPen, Pt4_, Pt5_)
                    Select Case MarkerStyle
                        Case 0
                            ' The lift here is 4 px, so the markers add 4 back. A change to the
                            ' upper stroke's offset must be matched in all four marker branches of
                            ' this case.
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 4, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 4, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 4, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 4, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 4, 12, 12)
                            g.DrawRectangle(MarkerPen, MK1)
                            g.DrawRectangle(MarkerPen, MK2)
                            g.DrawRectangle(MarkerPen, MK3)
                            g.DrawRectangle(MarkerPen, MK4)
                            g.DrawRectangle(MarkerPen, MK5)
                            g.FillRectangle(MarkerBrush, MK1)
                            g.FillRectangle(MarkerBrush, MK2)
                            g.FillRectangle(MarkerBrush, MK3)
                            g.FillRectangle(MarkerBrush, MK4)
                            g.FillRectangle(MarkerBrush, MK5)
                        Case 1
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 4, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 4, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 4, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 4, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 4, 12, 12)
                            g.DrawEllipse(MarkerPen, MK1)
                            g.DrawEllipse(MarkerPen, MK2)
                            g.DrawEllipse(MarkerPen, MK3)
                            g.DrawEllipse(MarkerPen, MK4)
                            g.DrawEllipse(MarkerPen, MK5)
                            g.FillEllipse(MarkerBrush, MK1)
                            g.FillEllipse(MarkerBrush, MK2)
                            g.FillEllipse(MarkerBrush, MK3)
                            g.FillEllipse(MarkerBrush, MK4)
                            g.FillEllipse(MarkerBrush, MK5)
                        Case 2
                            ' The triangle vertices get +4, matching the 4 px lift of Pt1 to Pt5,
                            ' so the triangles sit on the nominal points.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 7 + 4)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 7 + 4)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 4)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 7 + 4)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 7 + 4)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 4)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 7 + 4)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 7 + 4)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 4)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 7 + 4)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 7 + 4)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 4)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 7 + 4)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 7 + 4)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 4)
                            Dim ML1() As Point = {MK1_1, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                        Case 3
                            ' The diamond tips get +4 for the same reason, which keeps the diamond
                            ' centered on the nominal point.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 4)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 4)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 4)
                            Dim MK1_4 As New Point(Pt1.X, Pt1.Y + 7 + 4)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 4)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 4)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 4)
                            Dim MK2_4 As New Point(Pt2.X, Pt2.Y + 7 + 4)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 4)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 4)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 4)
                            Dim MK3_4 As New Point(Pt3.X, Pt3.Y + 7 + 4)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 4)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 4)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 4)
                            Dim MK4_4 As New Point(Pt4.X, Pt4.Y + 7 + 4)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 4)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 4)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 4)
                            Dim MK5_4 As New Point(Pt5.X, Pt5.Y + 7 + 4)
                            Dim ML1() As Point = {MK1_1, MK1_4, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_4, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_4, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_4, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_4, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                    End Select
                ' LineStyle 3 uses the same spacing for both strokes, 3 px above and 3 px below
                ' the nominal points. This makes the thin and heavy strokes symmetric around the
                ' markers.
                Case 3
                    Dim Pt1 As New Point(Pos.X + 20, Pos.Y - 50 - 3)
                    Dim Pt2 As New Point(Pos.X + 65, Pos.Y - 70 - 3)
                    Dim Pt3 As New Point(Pos.X + 110, Pos.Y - 60 - 3)
                    Dim Pt4 As New Point(Pos.X + 155, Pos.Y - 80 - 3)
                    Dim Pt5 As New Point(Pos.X + 200, Pos.Y - 110 - 3)
                    Dim Pt1_ As New Point(Pos.X + 20, Pos.Y - 50 + 3)
                    Dim Pt2_ As New Point(Pos.X + 65, Pos.Y - 70 + 3)
                    Dim Pt3_ As New Point(Pos.X + 110, Pos.Y - 60 + 3)
                    Dim Pt4_ As New Point(Pos.X + 155, Pos.Y - 80 + 3)
                    Dim Pt5_ As New Point(Pos.X + 200, Pos.Y - 110 + 3)
                    ' Thin LinesPen on the upper stroke and heavy LinePen on the lower one, the
                    ' reverse of LineStyle 2.
                    g.DrawLine(LinesPen, Pt1, Pt2)
                    g.DrawLine(LinesPen, Pt2, Pt3)
                    g.DrawLine(LinesPen, Pt3, Pt4)
                    g.DrawLine(LinesPen, Pt4, Pt5)
                    g.DrawLine(LinePen, Pt1_, Pt2_)
                    g.DrawLine(LinePen, Pt2_, Pt3_)
                    g.DrawLine(LinePen, Pt3_, Pt4_)
                    g.DrawLine(LinePen, Pt4_, Pt5_)
                    Select Case MarkerStyle
                        Case 0
                            ' +3 again cancels the 3 px lift of the upper points, so each square
                            ' is centered on the nominal point, midway between the two strokes.
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 3, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 3, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 3, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 3, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 3, 12, 12)
                            g.DrawRectangle(MarkerPen, MK1)
                            g.DrawRectangle(MarkerPen, MK2)
                            g.DrawRectangle(MarkerPen, MK3)
                            g.DrawRectangle(MarkerPen, MK4)
                            g.DrawRectangle(MarkerPen, MK5)
                            g.FillRectangle(MarkerBrush, MK1)
                            g.FillRectangle(MarkerBrush, MK2)
                            g.FillRectangle(MarkerBrush, MK3)
                            g.FillRectangle(MarkerBrush, MK4)
                            g.FillRectangle(MarkerBrush, MK5)
                        Case 1
                            Dim MK1 As New Rectangle(Pt1.X - 6, Pt1.Y - 6 + 3, 12, 12)
                            Dim MK2 As New Rectangle(Pt2.X - 6, Pt2.Y - 6 + 3, 12, 12)
                            Dim MK3 As New Rectangle(Pt3.X - 6, Pt3.Y - 6 + 3, 12, 12)
                            Dim MK4 As New Rectangle(Pt4.X - 6, Pt4.Y - 6 + 3, 12, 12)
                            Dim MK5 As New Rectangle(Pt5.X - 6, Pt5.Y - 6 + 3, 12, 12)
                            g.DrawEllipse(MarkerPen, MK1)
                            g.DrawEllipse(MarkerPen, MK2)
                            g.DrawEllipse(MarkerPen, MK3)
                            g.DrawEllipse(MarkerPen, MK4)
                            g.DrawEllipse(MarkerPen, MK5)
                            g.FillEllipse(MarkerBrush, MK1)
                            g.FillEllipse(MarkerBrush, MK2)
                            g.FillEllipse(MarkerBrush, MK3)
                            g.FillEllipse(MarkerBrush, MK4)
                            g.FillEllipse(MarkerBrush, MK5)
                        Case 2
                            ' The triangles are corrected by +3 like the squares, so they match
                            ' the LineStyle 0 geometry.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 7 + 3)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 7 + 3)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 3)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 7 + 3)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 7 + 3)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 3)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 7 + 3)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 7 + 3)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 3)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 7 + 3)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 7 + 3)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 3)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 7 + 3)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 7 + 3)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 3)
                            Dim ML1() As Point = {MK1_1, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                        Case 3
                            ' The diamonds are corrected by +3, giving the same tips as in
                            ' LineStyle 0.
                            Dim MK1_1 As New Point(Pt1.X - 7, Pt1.Y + 3)
                            Dim MK1_2 As New Point(Pt1.X + 7, Pt1.Y + 3)
                            Dim MK1_3 As New Point(Pt1.X, Pt1.Y - 7 + 3)
                            Dim MK1_4 As New Point(Pt1.X, Pt1.Y + 7 + 3)
                            Dim MK2_1 As New Point(Pt2.X - 7, Pt2.Y + 3)
                            Dim MK2_2 As New Point(Pt2.X + 7, Pt2.Y + 3)
                            Dim MK2_3 As New Point(Pt2.X, Pt2.Y - 7 + 3)
                            Dim MK2_4 As New Point(Pt2.X, Pt2.Y + 7 + 3)
                            Dim MK3_1 As New Point(Pt3.X - 7, Pt3.Y + 3)
                            Dim MK3_2 As New Point(Pt3.X + 7, Pt3.Y + 3)
                            Dim MK3_3 As New Point(Pt3.X, Pt3.Y - 7 + 3)
                            Dim MK3_4 As New Point(Pt3.X, Pt3.Y + 7 + 3)
                            Dim MK4_1 As New Point(Pt4.X - 7, Pt4.Y + 3)
                            Dim MK4_2 As New Point(Pt4.X + 7, Pt4.Y + 3)
                            Dim MK4_3 As New Point(Pt4.X, Pt4.Y - 7 + 3)
                            Dim MK4_4 As New Point(Pt4.X, Pt4.Y + 7 + 3)
                            Dim MK5_1 As New Point(Pt5.X - 7, Pt5.Y + 3)
                            Dim MK5_2 As New Point(Pt5.X + 7, Pt5.Y + 3)
                            Dim MK5_3 As New Point(Pt5.X, Pt5.Y - 7 + 3)
                            Dim MK5_4 As New Point(Pt5.X, Pt5.Y + 7 + 3)
                            Dim ML1() As Point = {MK1_1, MK1_4, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_4, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_4, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_4, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_4, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                    End Select
                ' LineStyle 4 draws three strokes: thin at 4 px above, heavy on the nominal
                ' points, and thin at 4 px below.
                Case 4
                    Dim Pt1 As New Point(Pos.X + 20, Pos.Y - 50 - 4)
                    Dim Pt2 As New Point(Pos.X + 65, Pos.Y - 70 - 4)
                    Dim Pt3 As New Point(Pos.X + 110, Pos.Y - 60 - 4)
                    Dim Pt4 As New Point(Pos.X + 155, Pos.Y - 80 - 4)
                    Dim Pt5 As New Point(Pos.X + 200, Pos.Y - 110 - 4)
                    ' The middle points carry an explicit +0, so this row is exactly the nominal
                    ' points.
                    Dim Pt1_ As New Point(Pos.X + 20, Pos.Y - 50 + 0)
                    Dim Pt2_ As New Point(Pos.X + 65, Pos.Y - 70 + 0)
                    Dim Pt3_ As New Point(Pos.X + 110, Pos.Y - 60 + 0)
                    Dim Pt4_ As New Point(Pos.X + 155, Pos.Y - 80 + 0)
                    Dim Pt5_ As New Point(Pos.X + 200, Pos.Y - 110 + 0)
                    Dim Pt1__ As New Point(Pos.X + 20, Pos.Y - 50 + 4)
                    Dim Pt2__ As New Point(Pos.X + 65, Pos.Y - 70 + 4)
                    Dim Pt3__ As New Point(Pos.X + 110, Pos.Y - 60 + 4)
                    Dim Pt4__ As New Point(Pos.X + 155, Pos.Y - 80 + 4)
                    Dim Pt5__ As New Point(Pos.X + 200, Pos.Y - 110 + 4)
                    ' The thin outer strokes and the heavy middle one are drawn in order top,
                    ' middle, bottom. Each later stroke is drawn over any overlap with the one
                    ' before it.
                    g.DrawLine(LinesPen, Pt1, Pt2)
                    g.DrawLine(LinesPen, Pt2, Pt3)
                    g.DrawLine(LinesPen, Pt3, Pt4)
                    g.DrawLine(LinesPen, Pt4, Pt5)
                    g.DrawLine(LinePen, Pt1_, Pt2_)
                    g.DrawLine(LinePen, Pt2_, Pt3_)
                    g.DrawLine(LinePen, Pt3_, Pt4_)
                    g.DrawLine(LinePen, Pt4_, Pt5_)
                    g.DrawLine(LinesPen, Pt1__, Pt2__)
                    g.DrawLine(LinesPen, Pt2__, Pt3__)
                    g.DrawLine(LinesPen, Pt3__, Pt4__)
                    g.DrawLine(LinesPen, Pt4__, Pt5__)
                    Select Case MarkerStyle
                        Case 0
                            ' The markers use the unshifted middle points Pt1_ to Pt5_ directly,
                            ' so they need no offset correction, unlike LineStyles 1 to 3.
                            Dim MK1 As New Rectangle(Pt1_.X - 6, Pt1_.Y - 6, 12, 12)
                            Dim MK2 As New Rectangle(Pt2_.X - 6, Pt2_.Y - 6, 12, 12)
                            Dim MK3 As New Rectangle(Pt3_.X - 6, Pt3_.Y - 6, 12, 12)
                            Dim MK4 As New Rectangle(Pt4_.X - 6, Pt4_.Y - 6, 12, 12)
                            Dim MK5 As New Rectangle(Pt5_.X - 6, Pt5_.Y - 6, 12, 12)
                            g.DrawRectangle(MarkerPen, MK1)
                            g.DrawRectangle(MarkerPen, MK2)
                            g.DrawRectangle(MarkerPen, MK3)
                            g.DrawRectangle(MarkerPen, MK4)
                            g.DrawRectangle(MarkerPen, MK5)
                            g.FillRectangle(MarkerBrush, MK1)
                            g.FillRectangle(MarkerBrush, MK2)
                            g.FillRectangle(MarkerBrush, MK3)
                            g.FillRectangle(MarkerBrush, MK4)
                            g.FillRectangle(MarkerBrush, MK5)
                        Case 1
                            Dim MK1 As New Rectangle(Pt1_.X - 6, Pt1_.Y - 6, 12, 12)
                            Dim MK2 As New Rectangle(Pt2_.X - 6, Pt2_.Y - 6, 12, 12)
                            Dim MK3 As New Rectangle(Pt3_.X - 6, Pt3_.Y - 6, 12, 12)
                            Dim MK4 As New Rectangle(Pt4_.X - 6, Pt4_.Y - 6, 12, 12)
                            Dim MK5 As New Rectangle(Pt5_.X - 6, Pt5_.Y - 6, 12, 12)
                            g.DrawEllipse(MarkerPen, MK1)
                            g.DrawEllipse(MarkerPen, MK2)
                            g.DrawEllipse(MarkerPen, MK3)
                            g.DrawEllipse(MarkerPen, MK4)
                            g.DrawEllipse(MarkerPen, MK5)
                            g.FillEllipse(MarkerBrush, MK1)
                            g.FillEllipse(MarkerBrush, MK2)
                            g.FillEllipse(MarkerBrush, MK3)
                            g.FillEllipse(MarkerBrush, MK4)
                            g.FillEllipse(MarkerBrush, MK5)
                        Case 2
                            ' Triangle vertices are taken around the middle points with the same
                            ' ±7 geometry as in LineStyle 0.
                            Dim MK1_1 As New Point(Pt1_.X - 7, Pt1_.Y + 7)
                            Dim MK1_2 As New Point(Pt1_.X + 7, Pt1_.Y + 7)
                            Dim MK1_3 As New Point(Pt1_.X, Pt1_.Y - 7)
                            Dim MK2_1 As New Point(Pt2_.X - 7, Pt2_.Y + 7)
                            Dim MK2_2 As New Point(Pt2_.X + 7, Pt2_.Y + 7)
                            Dim MK2_3 As New Point(Pt2_.X, Pt2_.Y - 7)
                            Dim MK3_1 As New Point(Pt3_.X - 7, Pt3_.Y + 7)
                            Dim MK3_2 As New Point(Pt3_.X + 7, Pt3_.Y + 7)
                            Dim MK3_3 As New Point(Pt3_.X, Pt3_.Y - 7)
                            Dim MK4_1 As New Point(Pt4_.X - 7, Pt4_.Y + 7)
                            Dim MK4_2 As New Point(Pt4_.X + 7, Pt4_.Y + 7)
                            Dim MK4_3 As New Point(Pt4_.X, Pt4_.Y - 7)
                            Dim MK5_1 As New Point(Pt5_.X - 7, Pt5_.Y + 7)
                            Dim MK5_2 As New Point(Pt5_.X + 7, Pt5_.Y + 7)
                            Dim MK5_3 As New Point(Pt5_.X, Pt5_.Y - 7)
                            Dim ML1() As Point = {MK1_1, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                        Case 3
                            ' The diamond is built around the middle points and listed in the same
                            ' left, bottom, right, top perimeter order as the other cases.
                            Dim MK1_1 As New Point(Pt1_.X - 7, Pt1_.Y)
                            Dim MK1_2 As New Point(Pt1_.X + 7, Pt1_.Y)
                            Dim MK1_3 As New Point(Pt1_.X, Pt1_.Y - 7)
                            Dim MK1_4 As New Point(Pt1_.X, Pt1_.Y + 7)
                            Dim MK2_1 As New Point(Pt2_.X - 7, Pt2_.Y)
                            Dim MK2_2 As New Point(Pt2_.X + 7, Pt2_.Y)
                            Dim MK2_3 As New Point(Pt2_.X, Pt2_.Y - 7)
                            Dim MK2_4 As New Point(Pt2_.X, Pt2_.Y + 7)
                            Dim MK3_1 As New Point(Pt3_.X - 7, Pt3_.Y)
                            Dim MK3_2 As New Point(Pt3_.X + 7, Pt3_.Y)
                            Dim MK3_3 As New Point(Pt3_.X, Pt3_.Y - 7)
                            Dim MK3_4 As New Point(Pt3_.X, Pt3_.Y + 7)
                            Dim MK4_1 As New Point(Pt4_.X - 7, Pt4_.Y)
                            Dim MK4_2 As New Point(Pt4_.X + 7, Pt4_.Y)
                            Dim MK4_3 As New Point(Pt4_.X, Pt4_.Y - 7)
                            Dim MK4_4 As New Point(Pt4_.X, Pt4_.Y + 7)
                            Dim MK5_1 As New Point(Pt5_.X - 7, Pt5_.Y)
                            Dim MK5_2 As New Point(Pt5_.X + 7, Pt5_.Y)
                            Dim MK5_3 As New Point(Pt5_.X, Pt5_.Y - 7)
                            Dim MK5_4 As New Point(Pt5_.X, Pt5_.Y + 7)
                            Dim ML1() As Point = {MK1_1, MK1_4, MK1_2, MK1_3}
                            Dim ML2() As Point = {MK2_1, MK2_4, MK2_2, MK2_3}
                            Dim ML3() As Point = {MK3_1, MK3_4, MK3_2, MK3_3}
                            Dim ML4() As Point = {MK4_1, MK4_4, MK4_2, MK4_3}
                            Dim ML5() As Point = {MK5_1, MK5_4, MK5_2, MK5_3}
                            g.DrawPolygon(MarkerPen, ML1)
                            g.DrawPolygon(MarkerPen, ML2)
                            g.DrawPolygon(MarkerPen, ML3)
                            g.DrawPolygon(MarkerPen, ML4)
                            g.DrawPolygon(MarkerPen, ML5)
                            g.FillPolygon(MarkerBrush, ML1)
                            g.FillPolygon(MarkerBrush, ML2)
                            g.FillPolygon(MarkerBrush, ML3)
                            g.FillPolygon(MarkerBrush, ML4)
                            g.FillPolygon(MarkerBrush, ML5)
                    End Select
            End Select
            ' Captions go 5 px below the baseline, 10 to 15 px left of each point's X (20, 65,
            ' 110, 155, 200 versus 10, 53, 97, 142, 185). With Pos = (40, 180), "Jan" has its
            ' top-left corner at (50, 185). They are drawn after the markers, so text appears on
            ' top of any overlap.
            g.DrawString(Cat, xlFont, xlBrush, Pos.X + 10, Pos.Y + 5, sf)
            g.DrawString(Cat2, xlFont, xlBrush, Pos.X + 53, Pos.Y + 5, sf)
            g.DrawString(Cat3, xlFont, xlBrush, Pos.X + 97, Pos.Y + 5, sf)
            g.DrawString(Cat4, xlFont, xlBrush, Pos.X + 142, Pos.Y + 5, sf)
            g.DrawString(Cat5, xlFont, xlBrush, Pos.X + 185, Pos.Y + 5, sf)
            ' Each value label's top edge is 25 px above its point: 50 → -75, 70 → -95, 60 → -85,
            ' 80 → -105, 110 → -135. Each label also starts 10 px left of its point, except the
            ' last, which starts 15 px left. With Pos = (40, 180), "110" starts at (225, 45) above
            ' the point at (240, 70).
            g.DrawString(DLVal, ydFont, ydBrush, Pos.X + 10, Pos.Y - 75, sf)
            g.DrawString(DLVal2, ydFont, ydBrush, Pos.X + 55, Pos.Y - 95, sf)
            g.DrawString(DLVal3, ydFont, ydBrush, Pos.X + 100, Pos.Y - 85, sf)
            g.DrawString(DLVal4, ydFont, ydBrush, Pos.X + 145, Pos.Y - 105, sf)
            g.DrawString(DLVal5, ydFont, ydBrush, Pos.X + 185, Pos.Y - 135, sf)
        Catch ex As Exception
            ' The exception is passed to Log.Error and not rethrown. The caller gets a normal
            ' return with whatever was drawn before the failure still on g; for a font failure
            ' that is only the white background and the baseline.
            Log.Error(ex, "Error while drawing line chart")
        Finally
            ' Every pen, brush, font and string format created in this method is released here,
            ' also when drawing fails. The Graphics belongs to the caller and is left open.
            If MarkerPen IsNot Nothing Then MarkerPen.Dispose()
            ' MarkerBrush holds either a SolidBrush or a HatchBrush. It is declared as Brush, so
            ' this one Dispose call covers both kinds.
            If MarkerBrush IsNot Nothing Then MarkerBrush.Dispose()
            If LinePen IsNot Nothing Then LinePen.Dispose()
            If LinesPen IsNot Nothing Then LinesPen.Dispose()
            If baselinePen IsNot Nothing Then baselinePen.Dispose()
            ' The fonts disposed here are the ones returned by VELBENO_DPI.DPI_SetFont, which the
            ' labels were drawn with.
            If ydFont IsNot Nothing Then ydFont.Dispose()
            If ydBrush IsNot Nothing Then ydBrush.Dispose()
            If xlFont IsNot Nothing Then xlFont.Dispose()
            If xlBrush IsNot Nothing Then xlBrush.Dispose()
            If sf IsNot Nothing Then sf.Dispose()
        End Try
    End Sub

End Class
