' Renders a preview of a comment box onto a Graphics surface from numeric and boolean style
' settings. DrawComment turns a fill-pattern code and a line-style code into GDI+ hatch and dash
' styles, combines the font flags into one style, and paints an outlined box holding fixed sample
' text at a given position. When rounded corners are requested, it passes the box bounds to
' DrawRoundedRectangle for the outline and to FillRoundedRectangle for the interior. Both helpers
' trace the same four 90-degree corner arcs joined by straight edges. Each method catches and logs
' its own exceptions, so a drawing failure never reaches the caller.
Imports PelreZo.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Microsoft.Office.Core
Imports NLog
Imports Control = System.Windows.Forms.Control
Imports System.Windows.Forms.VisualStyles

Partial Public Class FrmChtComments
    Inherits Form

#Region "DrawComment"
    ''' <summary>
    ''' Pos is the top-left reference point of the box. FillPatternInteger selects solid fill (0),
    ''' plain white (1) or a hatch (2 to 49). LineStyleInteger selects the outline dash (0 to 4).
    ''' The four font booleans are combined into a single FontStyle.
    ''' </summary>
    Private Sub DrawComment(g As Drawing.Graphics, Pos As Drawing.Point, RounderCorners As Boolean, FillColor As Color, FillPatternInteger As Integer, LineColor As Color, LineStyleInteger As Integer,
                            FontColor As Color, FontName As String, FontBold As Boolean, FontItalic As Boolean, FontUnderline As Boolean, FontStrike As Boolean)
        Try
            ' The whole surface is cleared to white first, so each call repaints the preview from
            ' scratch rather than drawing over an earlier one.
            g.Clear(System.Drawing.Color.White)
            g.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
            Dim FillPattern As Drawing2D.HatchStyle

            ' Codes 2 to 49 map one-to-one onto hatch styles. Codes 0 and 1 deliberately set
            ' nothing here because the brush chosen further down does not use FillPattern for
            ' them.
            Select Case FillPatternInteger
                Case 2
                    FillPattern = HatchStyle.DarkDownwardDiagonal
                Case 3
                    FillPattern = HatchStyle.DarkHorizontal
                Case 4
                    FillPattern = HatchStyle.DarkUpwardDiagonal
                Case 5
                    FillPattern = HatchStyle.DarkVertical
                Case 6
                    FillPattern = HatchStyle.DashedDownwardDiagonal
                Case 7
                    FillPattern = HatchStyle.DashedHorizontal
                Case 8
                    FillPattern = HatchStyle.DashedUpwardDiagonal
                Case 9
                    FillPattern = HatchStyle.DashedVertical
                Case 10
                    FillPattern = HatchStyle.DiagonalBrick
                Case 11
                    FillPattern = HatchStyle.Divot
                Case 12
                    FillPattern = HatchStyle.DottedDiamond
                Case 13
                    FillPattern = HatchStyle.DottedGrid
                Case 14
                    FillPattern = HatchStyle.Horizontal
                Case 15
                    FillPattern = HatchStyle.HorizontalBrick
                Case 16
                    FillPattern = HatchStyle.LargeCheckerBoard
                Case 17
                    FillPattern = HatchStyle.LargeConfetti
                Case 18
                    FillPattern = HatchStyle.Cross
                Case 19
                    FillPattern = HatchStyle.LightDownwardDiagonal
                Case 20
                    FillPattern = HatchStyle.LightUpwardDiagonal
                Case 21
                    FillPattern = HatchStyle.NarrowHorizontal
                Case 22
                    FillPattern = HatchStyle.NarrowVertical
                Case 23
                    FillPattern = HatchStyle.OutlinedDiamond
                Case 24
                    FillPattern = HatchStyle.Percent05
                Case 25
                    FillPattern = HatchStyle.Percent10
                Case 26
                    FillPattern = HatchStyle.Percent20
                Case 27
                    FillPattern = HatchStyle.Percent25
                Case 28
                    FillPattern = HatchStyle.Percent30
                Case 29
                    FillPattern = HatchStyle.Percent40
                Case 30
                    FillPattern = HatchStyle.Percent50
                Case 31
                    FillPattern = HatchStyle.Percent60
                Case 32
                    FillPattern = HatchStyle.Percent70
                Case 33
                    FillPattern = HatchStyle.Percent75
                Case 34
                    FillPattern = HatchStyle.Percent80
                Case 35
                    FillPattern = HatchStyle.Percent90
                Case 36
                    FillPattern = HatchStyle.Plaid
                Case 37
                    FillPattern = HatchStyle.Shingle
                Case 38
                    FillPattern = HatchStyle.SmallCheckerBoard
                Case 39
                    FillPattern = HatchStyle.SmallConfetti
                Case 40
                    FillPattern = HatchStyle.SmallGrid
                Case 41
                    FillPattern = HatchStyle.SolidDiamond
                Case 42
                    FillPattern = HatchStyle.Sphere
                Case 43
                    FillPattern = HatchStyle.Trellis
                Case 44
                    FillPattern = HatchStyle.Vertical
                Case 45
                    FillPattern = HatchStyle.Wave
                Case 46
                    FillPattern = HatchStyle.Weave
                Case 47
                    FillPattern = HatchStyle.WideDownwardDiagonal
                Case 48
                    FillPattern = HatchStyle.WideUpwardDiagonal
                Case 49
                    FillPattern = HatchStyle.ZigZag
                ' Empty cases for 0 and 1 keep these codes out of the hatch table; they are
                ' handled by the solid-brush branches when MyBrush is created.
                Case 0
                Case 1

            End Select

            Dim LinePen As Pen
            ' The outline is always 3 pixels wide; only its colour and dash style vary.
            LinePen = New Drawing.Pen(LineColor, 3)

            ' A code outside 0 to 4 leaves the pen at its default solid dash style, so the result
            ' matches code 0.
            Select Case LineStyleInteger
                Case 0
                    LinePen.DashStyle = DashStyle.Solid
                Case 1
                    LinePen.DashStyle = Drawing.Drawing2D.DashStyle.Dot
                Case 2
                    LinePen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                Case 3
                    LinePen.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
                Case 4
                    LinePen.DashStyle = Drawing.Drawing2D.DashStyle.DashDotDot

            End Select

            Dim FontStyle As FontStyle

            ' The nested branches produce the bitwise Or of whichever of Bold, Italic, Underline
            ' and Strikeout are True, falling back to Regular when none are. For example,
            ' FontItalic and FontStrike alone give Italic Or Strikeout.
            If FontBold Then
                If FontItalic Then
                    If FontUnderline Then
                        If FontStrike Then
                            FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline Or Drawing.FontStyle.Strikeout
                        Else
                            FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline
                        End If
                    ElseIf FontStrike Then
                        FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic Or Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic
                    End If
                ElseIf FontUnderline Then
                    If FontStrike Then
                        FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline Or Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline
                    End If
                ElseIf FontStrike Then
                    FontStyle = Drawing.FontStyle.Bold Or Drawing.FontStyle.Strikeout
                Else
                    FontStyle = Drawing.FontStyle.Bold
                End If
            ElseIf FontItalic Then
                If FontUnderline Then
                    If FontStrike Then
                        FontStyle = Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline Or Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline
                    End If
                ElseIf FontStrike Then
                    FontStyle = Drawing.FontStyle.Italic Or Drawing.FontStyle.Strikeout
                Else
                    FontStyle = Drawing.FontStyle.Italic
                End If
            ElseIf FontUnderline Then
                If FontStrike Then
                    FontStyle = Drawing.FontStyle.Underline Or Drawing.FontStyle.Strikeout
                Else
                    FontStyle = Drawing.FontStyle.Underline
                End If
            ElseIf FontStrike Then
                FontStyle = Drawing.FontStyle.Strikeout
            Else
                FontStyle = Drawing.FontStyle.Regular
            End If


            Dim Text As String
            ' Fixed sample text is long enough to wrap over several lines, so the chosen font,
            ' size and styles are visible across the whole box.
            Text = "Lorem ipsum dolor sit amet, consectetur adipiscing elit. Nam vestibulum ex sed quam semper blandit. Praesent commodo, purus nec rhoncus luctus, arcu tortor maximus augue, id iaculis eros sapien et velit. Curabitur consectetur tellus quis elit vehicula vestibulum. Donec est risus, viverra vitae nisl sed."

            Dim MyFont As System.Drawing.Font

            ' The 11-point font is passed through VELBENO_DPI.DPI_SetFont together with the DPI
            ' value, and the returned font is the one drawn with and disposed at the end.
            MyFont = VELBENO_DPI.DPI_SetFont(New System.Drawing.Font(FontName, 11, FontStyle), DPI)
            Dim TextBrush As System.Drawing.Brush
            TextBrush = New SolidBrush(FontColor)

            Dim Format As New StringFormat
            Dim MyBrush As System.Drawing.Brush

            ' The fill code chooses the brush: 0 fills solidly with FillColor, 1 fills solidly
            ' with white regardless of FillColor, and any other code uses the mapped hatch.
            If FillPatternInteger = 0 Then
                MyBrush = New SolidBrush(FillColor)
            ElseIf FillPatternInteger = 1 Then
                MyBrush = New SolidBrush(Color.White)
            Else
                ' The hatch uses FillColor as its foreground and white as its background, so the
                ' pattern lines take the user's colour.
                MyBrush = New HatchBrush(FillPattern, FillColor, Color.White)
            End If

            Dim MyRectangle As System.Drawing.Rectangle
            ' The outer box is offset 2 pixels from Pos and is 408 by 138, so its right and bottom
            ' edges lie at Pos.X + 410 and Pos.Y + 140.
            MyRectangle = New System.Drawing.Rectangle(Pos.X + 2, Pos.Y + 2, 408, 138)

            Dim MyRectangle2 As System.Drawing.Rectangle
            ' The text area starts 4 pixels inside the outer box and ends at Pos.X + 408 and Pos.Y
            ' + 138. That leaves a 4-pixel margin on the left and top and 2 pixels on the right
            ' and bottom, keeping the wrapped text off the outline.
            MyRectangle2 = New System.Drawing.Rectangle(Pos.X + 6, Pos.Y + 6, 402, 132)

            ' In both branches the text is drawn last so that it sits on top of the fill.
            If RounderCorners = False Then
                g.DrawRectangle(LinePen, MyRectangle)
                g.FillRectangle(MyBrush, MyRectangle)
                g.DrawString(Text, MyFont, TextBrush, MyRectangle2, Format)

            Else
                ' A rounding of 20 gives 20 by 20 corner arcs, which is a corner radius of 10
                ' pixels. The outline and the fill are given identical bounds and rounding so
                ' their curves coincide.
                DrawRoundedRectangle(g, MyRectangle.X, MyRectangle.Y, MyRectangle.Width, MyRectangle.Height, 20, LinePen)

                FillRoundedRectangle(g, MyRectangle.X, MyRectangle.Y, MyRectangle.Width, MyRectangle.Height, 20, MyBrush)
                g.DrawString(Text, MyFont, TextBrush, MyRectangle2, Format)

            End If

            ' The GDI objects created in this method are released here once drawing has completed.
            LinePen.Dispose()
            MyBrush.Dispose()
            MyFont.Dispose()
            TextBrush.Dispose()
            Format.Dispose()

        Catch ex As Exception
            ' The failure is only logged; the caller is not told, and the surface is left with
            ' whatever was drawn before the exception.
            Log.Error(ex, "Error while drawing comments")
        End Try


    End Sub

#End Region
#Region "DrawRoundedRectangle"
    'AxisX and AxisY are co-ordinates
    Public Sub DrawRoundedRectangle(ByVal graph As Drawing.Graphics, ByVal AxisX As Integer, ByVal AxisY As Integer, ByVal chtWidth As Integer, ByVal chtHeight As Integer, Rounding As Integer, ByVal MyPen As Pen)
        Try
            ' Rounding is the width and height of each corner's arc box. Each straight edge is
            ' shortened by Rounding / 2 at both ends so that it meets the arcs.
            Dim rctangle As New System.Drawing.RectangleF(AxisX, AxisY, chtWidth, chtHeight)

            Dim rctArc As New System.Drawing.RectangleF(rctangle.Location, New SizeF(Rounding, Rounding))

            ' Angles are measured clockwise from the positive x-axis, so starting at 180 and
            ' sweeping 90 draws the top-left corner. The later calls at 270, 0 and 90 draw the
            ' top-right, bottom-right and bottom-left corners.
            graph.DrawArc(MyPen, rctArc, 180, 90)
            ' Worked example: with AxisX 12, chtWidth 408 and Rounding 20, the top edge runs from
            ' x 22 to x 410. CInt rounds halves to even, so an odd Rounding such as 15 gives an
            ' inset of 8, not 7.
            graph.DrawLine(MyPen, AxisX + CInt(Rounding / 2), AxisY, AxisX + chtWidth - CInt(Rounding / 2), AxisY)

            ' The arc box is moved rather than rebuilt, so the order matters. Setting X to the
            ' right edge, then Y to the bottom edge, then X back to the left edge visits the
            ' corners clockwise while each step keeps the coordinate set before it.
            rctArc.X = rctangle.Right - Rounding
            graph.DrawArc(MyPen, rctArc, 270, 90)
            graph.DrawLine(MyPen, AxisX + chtWidth, AxisY + CInt(Rounding / 2), AxisX + chtWidth, AxisY + chtHeight - CInt(Rounding / 2))

            ' Keeps the right-hand X from the previous step and moves the arc box down to the
            ' bottom-right corner.
            rctArc.Y = rctangle.Bottom - Rounding
            graph.DrawArc(MyPen, rctArc, 0, 90)
            graph.DrawLine(MyPen, AxisX + CInt(Rounding / 2), AxisY + chtHeight, AxisX + chtWidth - CInt(Rounding / 2), AxisY + chtHeight)

            ' Keeps the bottom Y and moves the arc box back to the left edge for the bottom-left
            ' corner.
            rctArc.X = rctangle.Left
            graph.DrawArc(MyPen, rctArc, 90, 90)
            graph.DrawLine(MyPen, AxisX, AxisY + CInt(Rounding / 2), AxisX, AxisY + chtHeight - CInt(Rounding / 2))

        Catch ex As Exception
            ' The error is logged and swallowed, so some edges may already be drawn when a later
            ' call fails.
            Log.Error(ex, "Error while drawing rounded rectangle")
        End Try
    End Sub

#End Region
#Region "FillRoundedRectangle"
    ''' <summary>
    ''' Fills the region that DrawRoundedRectangle outlines by adding the same arcs and edges, in
    ''' the same clockwise order, to a GraphicsPath. The path then forms one connected figure that
    ''' FillPath can fill as a closed shape.
    ''' </summary>
    Private Sub FillRoundedRectangle(ByVal graph As Drawing.Graphics, ByVal AxisX As Integer, ByVal AxisY As Integer, ByVal chtWidth As Integer, ByVal chtHeight As Integer, Rounding As Integer, ByVal MyBrush As Brush)
        Try
            ' The segments added in turn join into a single figure, so the gaps between each arc
            ' and the following line are bridged automatically.
            Dim MyPath As New Drawing2D.GraphicsPath

            'Rounded rectangle co-ordinates
            Dim rctangle As New System.Drawing.RectangleF(AxisX, AxisY, chtWidth, chtHeight)

            ' As in the outline, this one arc box is repositioned corner by corner, so the order
            ' of the X and Y updates below must stay in step with DrawRoundedRectangle.
            Dim rctArc As New System.Drawing.RectangleF(rctangle.Location, New SizeF(Rounding, Rounding))

            'Add(draw) the arc to path
            MyPath.AddArc(rctArc, 180, 90)
            'Add(draw) the line to path
            MyPath.AddLine(AxisX + CInt(Rounding / 2), AxisY, AxisX + chtWidth - CInt(Rounding / 2), AxisY)

            ' Moves the arc box to the top-right corner before adding the next quarter arc and the
            ' right edge.
            rctArc.X = rctangle.Right - Rounding
            MyPath.AddArc(rctArc, 270, 90)
            MyPath.AddLine(AxisX + chtWidth, AxisY + CInt(Rounding / 2), AxisX + chtWidth, AxisY + chtHeight - CInt(Rounding / 2))

            rctArc.Y = rctangle.Bottom - Rounding
            MyPath.AddArc(rctArc, 0, 90)
            MyPath.AddLine(AxisX + CInt(Rounding / 2), AxisY + chtHeight, AxisX + chtWidth - CInt(Rounding / 2), AxisY + chtHeight)

            rctArc.X = rctangle.Left
            MyPath.AddArc(rctArc, 90, 90)
            MyPath.AddLine(AxisX, AxisY + CInt(Rounding / 2), AxisX, AxisY + chtHeight - CInt(Rounding / 2))

            'fill the rounded rectangle path on the graphics canvas
            graph.FillPath(MyBrush, MyPath)
            ' The path is disposed only after FillPath, since the fill reads the path.
            MyPath.Dispose()
        Catch ex As Exception
            Log.Error(ex, "Error while filling rounded rectangle")
        End Try
    End Sub

#End Region
End Class
