' Draws a small, fixed preview of a variance line chart onto a Graphics surface supplied by the
' caller. The preview has four sample values: two sit above a horizontal axis and two sit below
' it, and each is shown as vertical drop lines from a marker down or up to the axis. The surface
' is cleared to white, then the axis is drawn, then the drop lines, then the markers, so each
' later layer paints over the earlier ones. Integer codes choose the dash patterns, the axis
' layout, the line layout, the marker shape and the marker fill. Each code maps to a DashStyle or
' HatchStyle from System.Drawing.Drawing2D, or to a fixed pixel geometry. Every pen and brush is
' created and released inside the one call, and any exception is logged rather than raised.
Imports System.Drawing.Drawing2D

Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form


#Region "Pictures buttond drawing"

    ''' <summary>
    ''' Pos is the left end of the axis line, and every coordinate below is a pixel offset from it.
    ''' The drawing covers X from Pos.X to Pos.X+165 and Y from Pos.Y-57 to Pos.Y+57. That is the 50
    ''' px tallest value plus 7 px of marker half-size. The caller must leave that area free inside
    ''' g. LineColorPos is used for the two values drawn above the axis and LineColorNeg for the two
    ''' below. Codes outside the ranges handled below draw nothing for that part and do not raise an
    ''' error.
    ''' </summary>
    Private Sub DrawChart_Line(ByVal g As Graphics, ByVal Pos As Point, _
                               ByVal LineColorPos As Color, ByVal LineColorNeg As Color, ByVal LinePattern As Integer, ByVal LineStyle As Integer, _
                               ByVal MarkerColor As Color, ByVal MarkerPattern As Integer, ByVal MarkerStyle As Integer, _
                               ByVal AxisColor As Color, ByVal AxisPattern As Integer, ByVal AxisStyle As Integer)

        ' Assigned only when MarkerPattern is between 2 and 49. For any other value it keeps the
        ' zero value of the HatchStyle enum, and it is read only by the hatch branch of the fill
        ' brush below.
        Dim HatchStyle1 As HatchStyle

        ' The whole drawing runs inside this block. A failure at any step is logged by the handler
        ' at the end and not passed on, so the caller may be left with a partly drawn preview and
        ' no signal.
        Try

            ' Clearing must come first, because it would erase anything drawn before it. It fills
            ' the whole surface of g with white, not just the preview area.
            g.Clear(Color.White)
            ' The smoothing mode is set on the caller's Graphics object, so it stays set on g
            ' after this method returns.
            g.SmoothingMode = SmoothingMode.AntiAlias

            'axisline styles
            Dim PenAxisH As Pen
            ' Two axis pens of different weights: a heavy 3 px pen and a thin 1.5 px pen. They let
            ' the double and triple axis layouts mix weights.
            Dim PenAxisV As Pen

            PenAxisH = New Pen(AxisColor, 3)
            PenAxisV = New Pen(AxisColor, 1.5)

            ' AxisPattern 0 to 4 map to Solid, Dot, Dash, DashDot and DashDotDot, and are applied
            ' to both axis pens together. Any other value leaves both pens with the default solid
            ' dash. The same mapping is used for the line pens further down.
            Select Case AxisPattern
                Case 0
                    PenAxisH.DashStyle = DashStyle.Solid
                    PenAxisV.DashStyle = DashStyle.Solid
                Case 1
                    PenAxisH.DashStyle = DashStyle.Dot
                    PenAxisV.DashStyle = DashStyle.Dot
                Case 2
                    PenAxisH.DashStyle = DashStyle.Dash
                    PenAxisV.DashStyle = DashStyle.Dash
                Case 3
                    PenAxisH.DashStyle = DashStyle.DashDot
                    PenAxisV.DashStyle = DashStyle.DashDot
                Case 4
                    PenAxisH.DashStyle = DashStyle.DashDotDot
                    PenAxisV.DashStyle = DashStyle.DashDotDot
            End Select


            ' AxisStyle picks the axis layout, and every variant spans 165 px to the right of
            ' Pos.X. Values outside 0 to 4 draw no axis at all, but the drop lines still end on
            ' Pos.Y as if an axis were there.
            Select Case AxisStyle
                Case 0
                    ' A single heavy line exactly on Pos.Y, which is the row where every drop line
                    ' ends.
                    g.DrawLine(PenAxisH, Pos, New Point(Pos.X + 165, Pos.Y))
                Case 1
                    ' Two heavy lines, at Pos.Y-2 and Pos.Y+3, 5 px apart, with the baseline
                    ' between them.
                    g.DrawLine(PenAxisH, New Point(Pos.X, Pos.Y - 2), New Point(Pos.X + 165, Pos.Y - 2))
                    g.DrawLine(PenAxisH, New Point(Pos.X, Pos.Y + 3), New Point(Pos.X + 165, Pos.Y + 3))
                Case 2
                    g.DrawLine(PenAxisH, New Point(Pos.X, Pos.Y - 2), New Point(Pos.X + 165, Pos.Y - 2))
                    ' The heavy line goes above the baseline at Pos.Y-2 and the thin line below it
                    ' at Pos.Y+3.
                    g.DrawLine(PenAxisV, New Point(Pos.X, Pos.Y + 3), New Point(Pos.X + 165, Pos.Y + 3))
                Case 3
                    ' The mirror of the previous layout: the thin line goes above at Pos.Y-2 and
                    ' the heavy line below at Pos.Y+3.
                    g.DrawLine(PenAxisV, New Point(Pos.X, Pos.Y - 2), New Point(Pos.X + 165, Pos.Y - 2))
                    g.DrawLine(PenAxisH, New Point(Pos.X, Pos.Y + 3), New Point(Pos.X + 165, Pos.Y + 3))
                Case 4
                    ' Three lines: thin, heavy, thin. The heavy one sits on the baseline and the
                    ' thin ones are 4 px to each side. For Pos.Y = 80 they land on rows 84, 80 and
                    ' 76.
                    g.DrawLine(PenAxisV, New Point(Pos.X, Pos.Y + 4), New Point(Pos.X + 165, Pos.Y + 4))
                    g.DrawLine(PenAxisH, New Point(Pos.X, Pos.Y), New Point(Pos.X + 165, Pos.Y))
                    g.DrawLine(PenAxisV, New Point(Pos.X, Pos.Y - 4), New Point(Pos.X + 165, Pos.Y - 4))
            End Select


            'line styles
            Dim PenLine As Pen
            ' Four line pens in two colours and two weights. PenLine (positive colour) and PenNeg
            ' (negative colour) are 2 px wide; PenPos (positive colour) and PenNegThin (negative
            ' colour) are 1.5 px wide. The line layout chosen below decides which pen draws which
            ' parallel line.
            Dim PenPos As Pen
            Dim PenNeg As Pen
            Dim PenNegThin As Pen
            PenLine = New Pen(LineColorPos, 2)
            PenPos = New Pen(LineColorPos, 1.5)
            PenNeg = New Pen(LineColorNeg, 2)
            PenNegThin = New Pen(LineColorNeg, 1.5)

            'marker
            Dim p As Pen

            ' MarkerPattern codes 2 to 49 each select one hatch style for the marker fill. Codes 0
            ' and 1 are handled without a hatch when the brush is built below.
            Select Case MarkerPattern
                Case 2
                    HatchStyle1 = HatchStyle.DarkDownwardDiagonal
                Case 3
                    HatchStyle1 = HatchStyle.DarkHorizontal

                Case 4
                    HatchStyle1 = HatchStyle.DarkUpwardDiagonal
                Case 5
                    HatchStyle1 = HatchStyle.DarkVertical
                Case 6
                    HatchStyle1 = HatchStyle.DashedDownwardDiagonal
                Case 7
                    HatchStyle1 = HatchStyle.DashedHorizontal

                Case 8
                    HatchStyle1 = HatchStyle.DashedUpwardDiagonal
                Case 9
                    HatchStyle1 = HatchStyle.DashedVertical
                Case 10
                    HatchStyle1 = HatchStyle.DiagonalBrick
                Case 11
                    HatchStyle1 = HatchStyle.Divot
                Case 12
                    HatchStyle1 = HatchStyle.DottedDiamond
                Case 13
                    HatchStyle1 = HatchStyle.DottedGrid
                Case 14
                    HatchStyle1 = HatchStyle.Horizontal
                Case 15
                    HatchStyle1 = HatchStyle.HorizontalBrick
                Case 16
                    HatchStyle1 = HatchStyle.LargeCheckerBoard
                Case 17
                    HatchStyle1 = HatchStyle.LargeConfetti
                Case 18
                    HatchStyle1 = HatchStyle.Cross
                Case 19
                    HatchStyle1 = HatchStyle.LightDownwardDiagonal
                Case 20
                    HatchStyle1 = HatchStyle.LightUpwardDiagonal
                Case 21
                    HatchStyle1 = HatchStyle.NarrowHorizontal
                Case 22
                    HatchStyle1 = HatchStyle.NarrowVertical
                Case 23
                    HatchStyle1 = HatchStyle.OutlinedDiamond
                Case 24
                    HatchStyle1 = HatchStyle.Percent05
                Case 25
                    HatchStyle1 = HatchStyle.Percent10
                Case 26
                    HatchStyle1 = HatchStyle.Percent20
                Case 27
                    HatchStyle1 = HatchStyle.Percent25
                Case 28
                    HatchStyle1 = HatchStyle.Percent30
                Case 29
                    HatchStyle1 = HatchStyle.Percent40
                Case 30
                    HatchStyle1 = HatchStyle.Percent50
                Case 31
                    HatchStyle1 = HatchStyle.Percent60
                Case 32
                    HatchStyle1 = HatchStyle.Percent70
                Case 33
                    HatchStyle1 = HatchStyle.Percent75
                Case 34
                    HatchStyle1 = HatchStyle.Percent80
                Case 35
                    HatchStyle1 = HatchStyle.Percent90
                Case 36
                    HatchStyle1 = HatchStyle.Plaid
                Case 37
                    HatchStyle1 = HatchStyle.Shingle
                Case 38
                    HatchStyle1 = HatchStyle.SmallCheckerBoard
                Case 39
                    HatchStyle1 = HatchStyle.SmallConfetti
                Case 40
                    HatchStyle1 = HatchStyle.SmallGrid
                Case 41
                    HatchStyle1 = HatchStyle.SolidDiamond
                Case 42
                    HatchStyle1 = HatchStyle.Sphere
                Case 43
                    HatchStyle1 = HatchStyle.Trellis
                Case 44
                    HatchStyle1 = HatchStyle.Vertical
                Case 45
                    HatchStyle1 = HatchStyle.Wave
                Case 46
                    HatchStyle1 = HatchStyle.Weave
                Case 47
                    HatchStyle1 = HatchStyle.WideDownwardDiagonal
                Case 48
                    HatchStyle1 = HatchStyle.WideUpwardDiagonal
                Case 49
                    HatchStyle1 = HatchStyle.ZigZag
            End Select

            ' One 1 px outline pen in MarkerColor is shared by every marker shape, whatever the
            ' fill pattern. With pattern 0 the outline and the fill are the same colour.
            p = New Pen(MarkerColor, 1)

            Dim br2 As Brush
            ' The fill brush is shared by all marker shapes. Pattern 0 fills solid in MarkerColor.
            ' Pattern 1 fills white, so only the outline shows colour. Any other value fills with
            ' MarkerColor hatch lines on a white background.
            If MarkerPattern = 0 Then
                br2 = New SolidBrush(MarkerColor)
            ElseIf MarkerPattern = 1 Then
                ' A white fill gives a hollow-looking marker on the white background. It also
                ' hides the part of the drop line that runs under the marker.
                br2 = New SolidBrush(Color.White)
            Else
                ' The hatch uses MarkerColor as the foreground and white as the background, so it
                ' matches the cleared surface.
                br2 = New HatchBrush(HatchStyle1, MarkerColor, Color.White)
            End If

            ' The same dash pattern is applied to all four line pens, so layouts that mix heavy
            ' and thin lines still share one pattern. Codes outside 0 to 4 leave every line solid.
            Select Case LinePattern
                Case 0
                    PenLine.DashStyle = DashStyle.Solid
                    PenPos.DashStyle = DashStyle.Solid
                    PenNeg.DashStyle = DashStyle.Solid
                    PenNegThin.DashStyle = DashStyle.Solid
                Case 1
                    PenLine.DashStyle = DashStyle.Dot
                    PenPos.DashStyle = DashStyle.Dot
                    PenNeg.DashStyle = DashStyle.Dot
                    PenNegThin.DashStyle = DashStyle.Dot
                Case 2
                    PenLine.DashStyle = DashStyle.Dash
                    PenPos.DashStyle = DashStyle.Dash
                    PenNeg.DashStyle = DashStyle.Dash
                    PenNegThin.DashStyle = DashStyle.Dash
                Case 3
                    PenLine.DashStyle = DashStyle.DashDot
                    PenPos.DashStyle = DashStyle.DashDot
                    PenNeg.DashStyle = DashStyle.DashDot
                    PenNegThin.DashStyle = DashStyle.DashDot
                Case 4
                    PenLine.DashStyle = DashStyle.DashDotDot
                    PenPos.DashStyle = DashStyle.DashDotDot
                    PenNeg.DashStyle = DashStyle.DashDotDot
                    PenNegThin.DashStyle = DashStyle.DashDotDot
            End Select


            Select Case LineStyle
                Case 0
                    ' The four sample values sit at X offsets 15, 60, 105 and 150, 45 px apart,
                    ' with heights -30, -50, +30 and +50. Screen Y grows downward, so the first
                    ' two are above the axis and the last two below. With Pos = (10, 80) the
                    ' markers land at (25,50), (70,30), (115,110) and (160,130).
                    Dim PointM1 As Point = New Point(Pos.X + 15, Pos.Y - 30)
                    Dim PointM2 As Point = New Point(Pos.X + 60, Pos.Y - 50)
                    Dim PointM3 As Point = New Point(Pos.X + 105, Pos.Y + 30)
                    Dim PointM4 As Point = New Point(Pos.X + 150, Pos.Y + 50)

                    Dim Point1 As Point
                    ' Point1 to Point4 are the feet of the drop lines on the baseline. They share
                    ' their marker's X, so every drop line is vertical.
                    Point1 = New Point(Pos.X + 15, Pos.Y)
                    Dim Point2 As Point = New Point(Pos.X + 60, Pos.Y)
                    Dim Point3 As Point = New Point(Pos.X + 105, Pos.Y)
                    Dim Point4 As Point = New Point(Pos.X + 150, Pos.Y)

                    ' Colour follows position rather than data: the two values above the axis use
                    ' the positive pen and the two below use the negative pen.
                    g.DrawLine(PenLine, PointM1, Point1)
                    g.DrawLine(PenLine, PointM2, Point2)
                    g.DrawLine(PenNeg, PointM3, Point3)
                    g.DrawLine(PenNeg, PointM4, Point4)


                    ' MarkerStyle 0 draws squares, 1 circles, 2 upward triangles and 3 diamonds.
                    ' Other values draw no markers. Markers are drawn after the lines, so they
                    ' cover the marker end of each drop line.
                    Select Case MarkerStyle
                        Case 0
                            ' A 12 by 12 box whose corner is 6 px up and left of the marker point
                            ' is centred on that point. For example, PointM1 at (25,50) gives a
                            ' box from (19,44) to (31,56).
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 6, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 6, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 6, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 6, PointM4.Y - 6, 12, 12)

                            ' Outlines are drawn before fills, so each fill paints over whatever
                            ' part of the outline falls inside the shape.
                            g.DrawRectangle(p, rectMarker1)
                            g.DrawRectangle(p, rectMarker2)
                            g.DrawRectangle(p, rectMarker3)
                            g.DrawRectangle(p, rectMarker4)

                            g.FillRectangle(br2, rectMarker1)
                            g.FillRectangle(br2, rectMarker2)
                            g.FillRectangle(br2, rectMarker3)
                            g.FillRectangle(br2, rectMarker4)

                        Case 1
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 6, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 6, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 6, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 6, PointM4.Y - 6, 12, 12)

                            ' Each circle is inscribed in the same 12 px box that the square style
                            ' uses, so both shapes have the same centre and size.
                            g.DrawEllipse(p, rectMarker1)
                            g.DrawEllipse(p, rectMarker2)
                            g.DrawEllipse(p, rectMarker3)
                            g.DrawEllipse(p, rectMarker4)

                            g.FillEllipse(br2, rectMarker1)
                            g.FillEllipse(br2, rectMarker2)
                            g.FillEllipse(br2, rectMarker3)
                            g.FillEllipse(br2, rectMarker4)


                        Case 2
                            ' Each triangle has a 14 px base 7 px below the marker point and an
                            ' apex 7 px above it. It points up on screen for all four values,
                            ' including the two below the axis.
                            Dim tr1a As Point = New Point(PointM1.X - 7, PointM1.Y + 7)
                            Dim tr1b As Point = New Point(PointM1.X + 7, PointM1.Y + 7)
                            Dim tr1c As Point = New Point(PointM1.X, PointM1.Y - 7)
                            Dim tr2a As Point = New Point(PointM2.X - 7, PointM2.Y + 7)
                            Dim tr2b As Point = New Point(PointM2.X + 7, PointM2.Y + 7)
                            Dim tr2c As Point = New Point(PointM2.X, PointM2.Y - 7)
                            Dim tr3a As Point = New Point(PointM3.X - 7, PointM3.Y + 7)
                            Dim tr3b As Point = New Point(PointM3.X + 7, PointM3.Y + 7)
                            Dim tr3c As Point = New Point(PointM3.X, PointM3.Y - 7)
                            Dim tr4a As Point = New Point(PointM4.X - 7, PointM4.Y + 7)
                            Dim tr4b As Point = New Point(PointM4.X + 7, PointM4.Y + 7)
                            Dim tr4c As Point = New Point(PointM4.X, PointM4.Y - 7)

                            ' The vertex order is left base corner, right base corner, apex. Any
                            ' order of three points traces the same triangle.
                            Dim Trian1() As Point = {tr1a, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)
                        Case 3
                            ' Each diamond has four points 7 px from the marker point: left (a),
                            ' right (b), top (c) and bottom (d).
                            Dim tr1a As Point = New Point(PointM1.X - 7, PointM1.Y)
                            Dim tr1b As Point = New Point(PointM1.X + 7, PointM1.Y)
                            Dim tr1c As Point = New Point(PointM1.X, PointM1.Y - 7)
                            Dim tr1d As Point = New Point(PointM1.X, PointM1.Y + 7)

                            Dim tr2a As Point = New Point(PointM2.X - 7, PointM2.Y)
                            Dim tr2b As Point = New Point(PointM2.X + 7, PointM2.Y)
                            Dim tr2c As Point = New Point(PointM2.X, PointM2.Y - 7)
                            Dim tr2d As Point = New Point(PointM2.X, PointM2.Y + 7)

                            Dim tr3a As Point = New Point(PointM3.X - 7, PointM3.Y)
                            Dim tr3b As Point = New Point(PointM3.X + 7, PointM3.Y)
                            Dim tr3c As Point = New Point(PointM3.X, PointM3.Y - 7)
                            Dim tr3d As Point = New Point(PointM3.X, PointM3.Y + 7)

                            Dim tr4a As Point = New Point(PointM4.X - 7, PointM4.Y)
                            Dim tr4b As Point = New Point(PointM4.X + 7, PointM4.Y)
                            Dim tr4c As Point = New Point(PointM4.X, PointM4.Y - 7)
                            Dim tr4d As Point = New Point(PointM4.X, PointM4.Y + 7)

                            ' The points are listed as left, bottom, right, top so the polygon
                            ' walks around the outline. Listing them in a, b, c, d order would
                            ' join left to right and then top to bottom, giving crossed edges
                            ' instead of a diamond.
                            Dim Trian1() As Point = {tr1a, tr1d, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2d, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3d, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4d, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)

                    End Select
                Case 1
                    ' Two drop lines per value, at the base X plus 1 and the base X minus 2, which
                    ' puts them 3 px apart. PointM1 to PointM4 carry the +1 shift and also serve
                    ' as the marker anchors.
                    Dim PointM1 As Point = New Point(Pos.X + 15 + 1, Pos.Y - 30)
                    Dim PointM2 As Point = New Point(Pos.X + 60 + 1, Pos.Y - 50)
                    Dim PointM3 As Point = New Point(Pos.X + 105 + 1, Pos.Y + 30)
                    Dim PointM4 As Point = New Point(Pos.X + 150 + 1, Pos.Y + 50)

                    Dim Point1 As Point
                    ' Feet of the right-hand drop lines, at the same shifted X as PointM1 to
                    ' PointM4.
                    Point1 = New Point(Pos.X + 15 + 1, Pos.Y)
                    Dim Point2 As Point = New Point(Pos.X + 60 + 1, Pos.Y)
                    Dim Point3 As Point = New Point(Pos.X + 105 + 1, Pos.Y)
                    Dim Point4 As Point = New Point(Pos.X + 150 + 1, Pos.Y)

                    ' PointM5 to PointM8 and Point5 to Point8 form the left-hand line of each
                    ' pair, 2 px left of the base X.
                    Dim PointM5 As Point = New Point(Pos.X + 15 - 2, Pos.Y - 30)
                    Dim PointM6 As Point = New Point(Pos.X + 60 - 2, Pos.Y - 50)
                    Dim PointM7 As Point = New Point(Pos.X + 105 - 2, Pos.Y + 30)
                    Dim PointM8 As Point = New Point(Pos.X + 150 - 2, Pos.Y + 50)

                    Dim Point5 As Point
                    Point5 = New Point(Pos.X + 15 - 2, Pos.Y)
                    Dim Point6 As Point = New Point(Pos.X + 60 - 2, Pos.Y)
                    Dim Point7 As Point = New Point(Pos.X + 105 - 2, Pos.Y)
                    Dim Point8 As Point = New Point(Pos.X + 150 - 2, Pos.Y)

                    ' The right-hand line of each pair uses the 2 px pens.
                    g.DrawLine(PenLine, PointM1, Point1)
                    g.DrawLine(PenLine, PointM2, Point2)
                    g.DrawLine(PenNeg, PointM3, Point3)
                    g.DrawLine(PenNeg, PointM4, Point4)

                    ' The left-hand line also uses the 2 px pens, so both lines in this layout
                    ' have the same weight.
                    g.DrawLine(PenLine, PointM5, Point5)
                    g.DrawLine(PenLine, PointM6, Point6)
                    g.DrawLine(PenNeg, PointM7, Point7)
                    g.DrawLine(PenNeg, PointM8, Point8)

                    Select Case MarkerStyle
                        Case 0
                            ' The box offset is -7 rather than -6 to undo the +1 shift in PointM1.
                            ' With PointM1.X = Pos.X+16, the box spans Pos.X+9 to Pos.X+21, so it
                            ' is centred on Pos.X+15 just as in layout 0. Vertically it is still
                            ' centred on the marker point.
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawRectangle(p, rectMarker1)
                            g.DrawRectangle(p, rectMarker2)
                            g.DrawRectangle(p, rectMarker3)
                            g.DrawRectangle(p, rectMarker4)

                            g.FillRectangle(br2, rectMarker1)
                            g.FillRectangle(br2, rectMarker2)
                            g.FillRectangle(br2, rectMarker3)
                            g.FillRectangle(br2, rectMarker4)

                        Case 1
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawEllipse(p, rectMarker1)
                            g.DrawEllipse(p, rectMarker2)
                            g.DrawEllipse(p, rectMarker3)
                            g.DrawEllipse(p, rectMarker4)

                            g.FillEllipse(br2, rectMarker1)
                            g.FillEllipse(br2, rectMarker2)
                            g.FillEllipse(br2, rectMarker3)
                            g.FillEllipse(br2, rectMarker4)

                        Case 2
                            ' The triangle offsets -8, +6 and -1 are the layout-0 offsets moved
                            ' one pixel left, again cancelling the +1 anchor shift so the apex
                            ' stays on the Pos.X+15 column.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y + 7)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y + 7)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)
                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y + 7)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y + 7)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)
                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y + 7)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y + 7)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)
                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y + 7)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y + 7)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)

                            Dim Trian1() As Point = {tr1a, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)
                        Case 3

                            ' The diamond is moved one pixel left in the same way, so its centre
                            ' column stays on the base X despite the shifted anchor.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)
                            Dim tr1d As Point = New Point(PointM1.X - 1, PointM1.Y + 7)

                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)
                            Dim tr2d As Point = New Point(PointM2.X - 1, PointM2.Y + 7)

                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)
                            Dim tr3d As Point = New Point(PointM3.X - 1, PointM3.Y + 7)

                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)
                            Dim tr4d As Point = New Point(PointM4.X - 1, PointM4.Y + 7)

                            ' Same left, bottom, right, top winding as the unshifted diamond,
                            ' which keeps the edges from crossing.
                            Dim Trian1() As Point = {tr1a, tr1d, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2d, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3d, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4d, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)

                    End Select
                Case 2
                    ' Uses the same line and marker positions as the two-line layout; only the pen
                    ' weights differ.
                    Dim PointM1 As Point = New Point(Pos.X + 15 + 1, Pos.Y - 30)
                    Dim PointM2 As Point = New Point(Pos.X + 60 + 1, Pos.Y - 50)
                    Dim PointM3 As Point = New Point(Pos.X + 105 + 1, Pos.Y + 30)
                    Dim PointM4 As Point = New Point(Pos.X + 150 + 1, Pos.Y + 50)

                    Dim Point1 As Point
                    Point1 = New Point(Pos.X + 15 + 1, Pos.Y)
                    Dim Point2 As Point = New Point(Pos.X + 60 + 1, Pos.Y)
                    Dim Point3 As Point = New Point(Pos.X + 105 + 1, Pos.Y)
                    Dim Point4 As Point = New Point(Pos.X + 150 + 1, Pos.Y)

                    Dim PointM5 As Point = New Point(Pos.X + 15 - 2, Pos.Y - 30)
                    Dim PointM6 As Point = New Point(Pos.X + 60 - 2, Pos.Y - 50)
                    Dim PointM7 As Point = New Point(Pos.X + 105 - 2, Pos.Y + 30)
                    Dim PointM8 As Point = New Point(Pos.X + 150 - 2, Pos.Y + 50)

                    Dim Point5 As Point
                    Point5 = New Point(Pos.X + 15 - 2, Pos.Y)
                    Dim Point6 As Point = New Point(Pos.X + 60 - 2, Pos.Y)
                    Dim Point7 As Point = New Point(Pos.X + 105 - 2, Pos.Y)
                    Dim Point8 As Point = New Point(Pos.X + 150 - 2, Pos.Y)

                    ' The right-hand line of each pair, at +1, is drawn with the 2 px pens.
                    g.DrawLine(PenLine, PointM1, Point1)
                    g.DrawLine(PenLine, PointM2, Point2)
                    g.DrawLine(PenNeg, PointM3, Point3)
                    g.DrawLine(PenNeg, PointM4, Point4)

                    ' The left-hand line, at -2, is drawn with the 1.5 px pens: PenPos for the two
                    ' values above the axis and PenNegThin for the two below.
                    g.DrawLine(PenPos, PointM5, Point5)
                    g.DrawLine(PenPos, PointM6, Point6)
                    g.DrawLine(PenNegThin, PointM7, Point7)
                    g.DrawLine(PenNegThin, PointM8, Point8)

                    Select Case MarkerStyle
                        Case 0
                            ' The marker geometry is identical to the two-line layout, centred on
                            ' the unshifted base X.
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawRectangle(p, rectMarker1)
                            g.DrawRectangle(p, rectMarker2)
                            g.DrawRectangle(p, rectMarker3)
                            g.DrawRectangle(p, rectMarker4)

                            g.FillRectangle(br2, rectMarker1)
                            g.FillRectangle(br2, rectMarker2)
                            g.FillRectangle(br2, rectMarker3)
                            g.FillRectangle(br2, rectMarker4)
                        Case 1
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawEllipse(p, rectMarker1)
                            g.DrawEllipse(p, rectMarker2)
                            g.DrawEllipse(p, rectMarker3)
                            g.DrawEllipse(p, rectMarker4)

                            g.FillEllipse(br2, rectMarker1)
                            g.FillEllipse(br2, rectMarker2)
                            g.FillEllipse(br2, rectMarker3)
                            g.FillEllipse(br2, rectMarker4)
                        Case 2
                            ' Triangles are moved one pixel left to cancel the +1 anchor shift,
                            ' exactly as in the two-line layout.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y + 7)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y + 7)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)
                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y + 7)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y + 7)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)
                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y + 7)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y + 7)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)
                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y + 7)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y + 7)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)

                            Dim Trian1() As Point = {tr1a, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)
                        Case 3

                            ' Diamonds use the same one-pixel leftward correction and the same
                            ' non-crossing vertex order.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)
                            Dim tr1d As Point = New Point(PointM1.X - 1, PointM1.Y + 7)

                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)
                            Dim tr2d As Point = New Point(PointM2.X - 1, PointM2.Y + 7)

                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)
                            Dim tr3d As Point = New Point(PointM3.X - 1, PointM3.Y + 7)

                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)
                            Dim tr4d As Point = New Point(PointM4.X - 1, PointM4.Y + 7)

                            Dim Trian1() As Point = {tr1a, tr1d, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2d, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3d, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4d, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)

                    End Select
                Case 3
                    ' Same positions as the previous layout, with the heavy and thin pens swapped
                    ' between the two lines.
                    Dim PointM1 As Point = New Point(Pos.X + 15 + 1, Pos.Y - 30)
                    Dim PointM2 As Point = New Point(Pos.X + 60 + 1, Pos.Y - 50)
                    Dim PointM3 As Point = New Point(Pos.X + 105 + 1, Pos.Y + 30)
                    Dim PointM4 As Point = New Point(Pos.X + 150 + 1, Pos.Y + 50)

                    Dim Point1 As Point
                    Point1 = New Point(Pos.X + 15 + 1, Pos.Y)
                    Dim Point2 As Point = New Point(Pos.X + 60 + 1, Pos.Y)
                    Dim Point3 As Point = New Point(Pos.X + 105 + 1, Pos.Y)
                    Dim Point4 As Point = New Point(Pos.X + 150 + 1, Pos.Y)

                    Dim PointM5 As Point = New Point(Pos.X + 15 - 2, Pos.Y - 30)
                    Dim PointM6 As Point = New Point(Pos.X + 60 - 2, Pos.Y - 50)
                    Dim PointM7 As Point = New Point(Pos.X + 105 - 2, Pos.Y + 30)
                    Dim PointM8 As Point = New Point(Pos.X + 150 - 2, Pos.Y + 50)

                    Dim Point5 As Point
                    Point5 = New Point(Pos.X + 15 - 2, Pos.Y)
                    Dim Point6 As Point = New Point(Pos.X + 60 - 2, Pos.Y)
                    Dim Point7 As Point = New Point(Pos.X + 105 - 2, Pos.Y)
                    Dim Point8 As Point = New Point(Pos.X + 150 - 2, Pos.Y)

                    ' This time the right-hand line, at +1, gets the 1.5 px pens.
                    g.DrawLine(PenPos, PointM1, Point1)
                    g.DrawLine(PenPos, PointM2, Point2)
                    g.DrawLine(PenNegThin, PointM3, Point3)
                    g.DrawLine(PenNegThin, PointM4, Point4)

                    ' The left-hand line, at -2, gets the 2 px pens, which mirrors the weight
                    ' order of the previous layout.
                    g.DrawLine(PenLine, PointM5, Point5)
                    g.DrawLine(PenLine, PointM6, Point6)
                    g.DrawLine(PenNeg, PointM7, Point7)
                    g.DrawLine(PenNeg, PointM8, Point8)

                    Select Case MarkerStyle
                        Case 0
                            ' Markers use the shifted-anchor geometry shared by the layouts with
                            ' two parallel lines.
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawRectangle(p, rectMarker1)
                            g.DrawRectangle(p, rectMarker2)
                            g.DrawRectangle(p, rectMarker3)
                            g.DrawRectangle(p, rectMarker4)

                            g.FillRectangle(br2, rectMarker1)
                            g.FillRectangle(br2, rectMarker2)
                            g.FillRectangle(br2, rectMarker3)
                            g.FillRectangle(br2, rectMarker4)
                        Case 1
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 7, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 7, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 7, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 7, PointM4.Y - 6, 12, 12)

                            g.DrawEllipse(p, rectMarker1)
                            g.DrawEllipse(p, rectMarker2)
                            g.DrawEllipse(p, rectMarker3)
                            g.DrawEllipse(p, rectMarker4)

                            g.FillEllipse(br2, rectMarker1)
                            g.FillEllipse(br2, rectMarker2)
                            g.FillEllipse(br2, rectMarker3)
                            g.FillEllipse(br2, rectMarker4)
                        Case 2
                            ' Same one-pixel-left triangle as the other layouts with two parallel
                            ' lines.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y + 7)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y + 7)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)

                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y + 7)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y + 7)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)

                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y + 7)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y + 7)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)

                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y + 7)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y + 7)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)

                            Dim Trian1() As Point = {tr1a, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)
                        Case 3

                            ' Same one-pixel-left diamond, keeping the left, bottom, right, top
                            ' vertex order.
                            Dim tr1a As Point = New Point(PointM1.X - 8, PointM1.Y)
                            Dim tr1b As Point = New Point(PointM1.X + 6, PointM1.Y)
                            Dim tr1c As Point = New Point(PointM1.X - 1, PointM1.Y - 7)
                            Dim tr1d As Point = New Point(PointM1.X - 1, PointM1.Y + 7)

                            Dim tr2a As Point = New Point(PointM2.X - 8, PointM2.Y)
                            Dim tr2b As Point = New Point(PointM2.X + 6, PointM2.Y)
                            Dim tr2c As Point = New Point(PointM2.X - 1, PointM2.Y - 7)
                            Dim tr2d As Point = New Point(PointM2.X - 1, PointM2.Y + 7)

                            Dim tr3a As Point = New Point(PointM3.X - 8, PointM3.Y)
                            Dim tr3b As Point = New Point(PointM3.X + 6, PointM3.Y)
                            Dim tr3c As Point = New Point(PointM3.X - 1, PointM3.Y - 7)
                            Dim tr3d As Point = New Point(PointM3.X - 1, PointM3.Y + 7)

                            Dim tr4a As Point = New Point(PointM4.X - 8, PointM4.Y)
                            Dim tr4b As Point = New Point(PointM4.X + 6, PointM4.Y)
                            Dim tr4c As Point = New Point(PointM4.X - 1, PointM4.Y - 7)
                            Dim tr4d As Point = New Point(PointM4.X - 1, PointM4.Y + 7)

                            Dim Trian1() As Point = {tr1a, tr1d, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2d, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3d, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4d, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)

                    End Select
                Case 4


                    ' The centre line sits on the unshifted base X, so the markers go back to the
                    ' symmetric offsets of layout 0.
                    Dim PointM1 As Point = New Point(Pos.X + 15, Pos.Y - 30)
                    Dim PointM2 As Point = New Point(Pos.X + 60, Pos.Y - 50)
                    Dim PointM3 As Point = New Point(Pos.X + 105, Pos.Y + 30)
                    Dim PointM4 As Point = New Point(Pos.X + 150, Pos.Y + 50)

                    Dim Point1 As Point
                    Point1 = New Point(Pos.X + 15, Pos.Y)
                    Dim Point2 As Point = New Point(Pos.X + 60, Pos.Y)
                    Dim Point3 As Point = New Point(Pos.X + 105, Pos.Y)
                    Dim Point4 As Point = New Point(Pos.X + 150, Pos.Y)

                    ' The left companion lines are 3 px left of each centre line.
                    Dim PointM5 As Point = New Point(Pos.X + 15 - 3, Pos.Y - 30)
                    Dim PointM6 As Point = New Point(Pos.X + 60 - 3, Pos.Y - 50)
                    Dim PointM7 As Point = New Point(Pos.X + 105 - 3, Pos.Y + 30)
                    Dim PointM8 As Point = New Point(Pos.X + 150 - 3, Pos.Y + 50)

                    Dim Point5 As Point
                    Point5 = New Point(Pos.X + 15 - 3, Pos.Y)
                    Dim Point6 As Point = New Point(Pos.X + 60 - 3, Pos.Y)
                    Dim Point7 As Point = New Point(Pos.X + 105 - 3, Pos.Y)
                    Dim Point8 As Point = New Point(Pos.X + 150 - 3, Pos.Y)

                    ' The right companion lines are 3 px right of each centre line. For Pos.X =
                    ' 10, the first value's three lines fall on X = 22, 25 and 28.
                    Dim PointM9 As Point = New Point(Pos.X + 15 + 3, Pos.Y - 30)
                    Dim PointM10 As Point = New Point(Pos.X + 60 + 3, Pos.Y - 50)
                    Dim PointM11 As Point = New Point(Pos.X + 105 + 3, Pos.Y + 30)
                    Dim PointM12 As Point = New Point(Pos.X + 150 + 3, Pos.Y + 50)

                    Dim Point9 As Point
                    Point9 = New Point(Pos.X + 15 + 3, Pos.Y)
                    Dim Point10 As Point = New Point(Pos.X + 60 + 3, Pos.Y)
                    Dim Point11 As Point = New Point(Pos.X + 105 + 3, Pos.Y)
                    Dim Point12 As Point = New Point(Pos.X + 150 + 3, Pos.Y)

                    ' The centre line of each triple uses the 2 px pens.
                    g.DrawLine(PenLine, PointM1, Point1)
                    g.DrawLine(PenLine, PointM2, Point2)
                    g.DrawLine(PenNeg, PointM3, Point3)
                    g.DrawLine(PenNeg, PointM4, Point4)

                    ' The left companions use the 1.5 px pens in the positive or negative colour.
                    g.DrawLine(PenPos, PointM5, Point5)
                    g.DrawLine(PenPos, PointM6, Point6)
                    g.DrawLine(PenNegThin, PointM7, Point7)
                    g.DrawLine(PenNegThin, PointM8, Point8)

                    ' The right companions use the same 1.5 px pens, so the triple is symmetric
                    ' about the centre line.
                    g.DrawLine(PenPos, PointM9, Point9)
                    g.DrawLine(PenPos, PointM10, Point10)
                    g.DrawLine(PenNegThin, PointM11, Point11)
                    g.DrawLine(PenNegThin, PointM12, Point12)

                    Select Case MarkerStyle
                        Case 0
                            ' Markers reuse the layout-0 geometry centred on the unshifted centre
                            ' line. For example, PointM1 at (Pos.X+15, Pos.Y-30) gets a box from
                            ' Pos.X+9 to Pos.X+21.
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 6, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 6, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 6, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 6, PointM4.Y - 6, 12, 12)

                            g.DrawRectangle(p, rectMarker1)
                            g.DrawRectangle(p, rectMarker2)
                            g.DrawRectangle(p, rectMarker3)
                            g.DrawRectangle(p, rectMarker4)

                            g.FillRectangle(br2, rectMarker1)
                            g.FillRectangle(br2, rectMarker2)
                            g.FillRectangle(br2, rectMarker3)
                            g.FillRectangle(br2, rectMarker4)
                        Case 1
                            Dim rectMarker1 As Rectangle = New Rectangle(PointM1.X - 6, PointM1.Y - 6, 12, 12)
                            Dim rectMarker2 As Rectangle = New Rectangle(PointM2.X - 6, PointM2.Y - 6, 12, 12)
                            Dim rectMarker3 As Rectangle = New Rectangle(PointM3.X - 6, PointM3.Y - 6, 12, 12)
                            Dim rectMarker4 As Rectangle = New Rectangle(PointM4.X - 6, PointM4.Y - 6, 12, 12)

                            g.DrawEllipse(p, rectMarker1)
                            g.DrawEllipse(p, rectMarker2)
                            g.DrawEllipse(p, rectMarker3)
                            g.DrawEllipse(p, rectMarker4)

                            g.FillEllipse(br2, rectMarker1)
                            g.FillEllipse(br2, rectMarker2)
                            g.FillEllipse(br2, rectMarker3)
                            g.FillEllipse(br2, rectMarker4)

                        Case 2
                            ' The triangle uses the unshifted layout-0 offsets: base corners 7 px
                            ' to each side and the apex straight above the centre line.
                            Dim tr1a As Point = New Point(PointM1.X - 7, PointM1.Y + 7)
                            Dim tr1b As Point = New Point(PointM1.X + 7, PointM1.Y + 7)
                            Dim tr1c As Point = New Point(PointM1.X, PointM1.Y - 7)
                            Dim tr2a As Point = New Point(PointM2.X - 7, PointM2.Y + 7)
                            Dim tr2b As Point = New Point(PointM2.X + 7, PointM2.Y + 7)
                            Dim tr2c As Point = New Point(PointM2.X, PointM2.Y - 7)
                            Dim tr3a As Point = New Point(PointM3.X - 7, PointM3.Y + 7)
                            Dim tr3b As Point = New Point(PointM3.X + 7, PointM3.Y + 7)
                            Dim tr3c As Point = New Point(PointM3.X, PointM3.Y - 7)
                            Dim tr4a As Point = New Point(PointM4.X - 7, PointM4.Y + 7)
                            Dim tr4b As Point = New Point(PointM4.X + 7, PointM4.Y + 7)
                            Dim tr4c As Point = New Point(PointM4.X, PointM4.Y - 7)

                            Dim Trian1() As Point = {tr1a, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)
                        Case 3
                            ' The diamond uses the unshifted layout-0 points, with the same left,
                            ' bottom, right, top vertex order so the edges do not cross.
                            Dim tr1a As Point = New Point(PointM1.X - 7, PointM1.Y)
                            Dim tr1b As Point = New Point(PointM1.X + 7, PointM1.Y)
                            Dim tr1c As Point = New Point(PointM1.X, PointM1.Y - 7)
                            Dim tr1d As Point = New Point(PointM1.X, PointM1.Y + 7)

                            Dim tr2a As Point = New Point(PointM2.X - 7, PointM2.Y)
                            Dim tr2b As Point = New Point(PointM2.X + 7, PointM2.Y)
                            Dim tr2c As Point = New Point(PointM2.X, PointM2.Y - 7)
                            Dim tr2d As Point = New Point(PointM2.X, PointM2.Y + 7)

                            Dim tr3a As Point = New Point(PointM3.X - 7, PointM3.Y)
                            Dim tr3b As Point = New Point(PointM3.X + 7, PointM3.Y)
                            Dim tr3c As Point = New Point(PointM3.X, PointM3.Y - 7)
                            Dim tr3d As Point = New Point(PointM3.X, PointM3.Y + 7)

                            Dim tr4a As Point = New Point(PointM4.X - 7, PointM4.Y)
                            Dim tr4b As Point = New Point(PointM4.X + 7, PointM4.Y)
                            Dim tr4c As Point = New Point(PointM4.X, PointM4.Y - 7)
                            Dim tr4d As Point = New Point(PointM4.X, PointM4.Y + 7)

                            Dim Trian1() As Point = {tr1a, tr1d, tr1b, tr1c}
                            Dim Trian2() As Point = {tr2a, tr2d, tr2b, tr2c}
                            Dim Trian3() As Point = {tr3a, tr3d, tr3b, tr3c}
                            Dim Trian4() As Point = {tr4a, tr4d, tr4b, tr4c}

                            g.DrawPolygon(p, Trian1)
                            g.DrawPolygon(p, Trian2)
                            g.DrawPolygon(p, Trian3)
                            g.DrawPolygon(p, Trian4)

                            g.FillPolygon(br2, Trian1)
                            g.FillPolygon(br2, Trian2)
                            g.FillPolygon(br2, Trian3)
                            g.FillPolygon(br2, Trian4)

                    End Select
            End Select

            ' The pens and brush created in this call are released here, after all drawing. This
            ' runs only when drawing finishes without an exception. g came in as a parameter, so
            ' it is not disposed here.
            PenAxisH.Dispose()
            PenAxisV.Dispose()
            p.Dispose()
            br2.Dispose()
            PenLine.Dispose()
            PenPos.Dispose()
            PenNeg.Dispose()
            PenNegThin.Dispose()
            PenAxisH.Dispose()

        Catch ex As Exception
            ' The exception is logged with a fixed message and not rethrown. The method returns
            ' normally, and the preview may be partly drawn.
            Log.Error(ex, "Error while ChartLine drawing")
        End Try

    End Sub


#End Region


End Class
