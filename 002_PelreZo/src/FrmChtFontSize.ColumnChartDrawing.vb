' Draws a fixed five-month sample column chart onto a given Graphics surface so the form can
' preview a fill color, a fill pattern and the fonts chosen for data labels and category labels. A
' single method does the work in order: it maps a pattern number to a hatch style, builds two font
' styles from bold, italic, underline and strikeout flags, then draws five bars with their value
' labels and month labels, and finally a baseline. Each GDI+ object it creates is held in a local
' declared before the Try, so the Finally block can dispose it even when drawing stops partway.
Imports NLog
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class FrmChtFontSize
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pos is the left end of the baseline. Bars grow upward from Pos.Y and month labels sit below
    ''' it. The drawing reaches from 148 px above Pos.Y to below Pos.Y+5, and from Pos.X to
    ''' Pos.X+220, so the caller must place Pos with that much room inside the surface.
    ''' </summary>
    Private Sub DrawChart_Column(ByVal g As Graphics, ByVal Pos As Point, ByVal FillColor As Color, ByVal FillPatternInteger As Integer, ByVal DLFontColor As Color, ByVal DLFontName As String, ByVal DLFontBold As Boolean, ByVal DLFontItalic As Boolean, ByVal DLFontUnderline As Boolean, ByVal DLFontStrike As Boolean, ByVal CATFontColor As Color, ByVal CATFontName As String, ByVal CATFontBold As Boolean, ByVal CATFontItalic As Boolean, ByVal CATFontUnderline As Boolean, ByVal CATFontStrike As Boolean)
        ' These start as Nothing outside the Try so the Finally block can see them and skip any
        ' object that was never created because an exception came first.
        Dim sf As StringFormat = Nothing
        Dim myFontDL As Font = Nothing
        Dim mySolidBrushDL As SolidBrush = Nothing
        Dim myFontCAT As Font = Nothing
        Dim mySolidBrushCAT As SolidBrush = Nothing
        Dim p As Pen = Nothing
        Dim b As Brush = Nothing
        Dim myPen As Pen = Nothing
        Try
            Dim rect As Rectangle
            Dim htch As HatchStyle
            ' The whole surface is wiped to white first, so an earlier preview never shows
            ' through. White is also the hatch background and the pattern 1 fill, so bars blend
            ' with the page where they are not colored.
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias

            ' Numbers 2 to 49 each pick one hatch style. There are no cases for 0 and 1 because
            ' those get solid brushes further down. Any other value leaves htch at its default,
            ' HatchStyle value zero (Horizontal). For example, 50 or -1 still draws a horizontal
            ' hatch and does not fail.
            Select Case FillPatternInteger
                Case 2
                    htch = HatchStyle.DarkDownwardDiagonal
                Case 3
                    htch = HatchStyle.DarkHorizontal
                Case 4
                    htch = HatchStyle.DarkUpwardDiagonal
                Case 5
                    htch = HatchStyle.DarkVertical
                Case 6
                    htch = HatchStyle.DashedDownwardDiagonal
                Case 7
                    htch = HatchStyle.DashedHorizontal
                Case 8
                    htch = HatchStyle.DashedUpwardDiagonal
                Case 9
                    htch = HatchStyle.DashedVertical
                Case 10
                    htch = HatchStyle.DiagonalBrick
                Case 11
                    htch = HatchStyle.Divot
                Case 12
                    htch = HatchStyle.DottedDiamond
                Case 13
                    htch = HatchStyle.DottedGrid
                Case 14
                    htch = HatchStyle.Horizontal
                Case 15
                    htch = HatchStyle.HorizontalBrick
                Case 16
                    htch = HatchStyle.LargeCheckerBoard
                Case 17
                    htch = HatchStyle.LargeConfetti
                Case 18
                    htch = HatchStyle.Cross
                Case 19
                    htch = HatchStyle.LightDownwardDiagonal
                Case 20
                    htch = HatchStyle.LightUpwardDiagonal
                Case 21
                    htch = HatchStyle.NarrowHorizontal
                Case 22
                    htch = HatchStyle.NarrowVertical
                Case 23
                    htch = HatchStyle.OutlinedDiamond
                Case 24
                    htch = HatchStyle.Percent05
                Case 25
                    htch = HatchStyle.Percent10
                Case 26
                    htch = HatchStyle.Percent20
                Case 27
                    htch = HatchStyle.Percent25
                Case 28
                    htch = HatchStyle.Percent30
                Case 29
                    htch = HatchStyle.Percent40
                Case 30
                    htch = HatchStyle.Percent50
                Case 31
                    htch = HatchStyle.Percent60
                Case 32
                    htch = HatchStyle.Percent70
                Case 33
                    htch = HatchStyle.Percent75
                Case 34
                    htch = HatchStyle.Percent80
                Case 35
                    htch = HatchStyle.Percent90
                Case 36
                    htch = HatchStyle.Plaid
                Case 37
                    htch = HatchStyle.Shingle
                Case 38
                    htch = HatchStyle.SmallCheckerBoard
                Case 39
                    htch = HatchStyle.SmallConfetti
                Case 40
                    htch = HatchStyle.SmallGrid
                Case 41
                    htch = HatchStyle.SolidDiamond
                Case 42
                    htch = HatchStyle.Sphere
                Case 43
                    htch = HatchStyle.Trellis
                Case 44
                    htch = HatchStyle.Vertical
                Case 45
                    htch = HatchStyle.Wave
                Case 46
                    htch = HatchStyle.Weave
                Case 47
                    htch = HatchStyle.WideDownwardDiagonal
                Case 48
                    htch = HatchStyle.WideUpwardDiagonal
                Case 49
                    htch = HatchStyle.ZigZag

            End Select


            ' Each value label equals the pixel height of its bar below. For example, "130" sits
            ' over a bar 130 px tall. Labels and bar rectangles must be changed together or the
            ' preview will contradict itself.
            Dim DLjan As String = "130"
            Dim DLfeb As String = "90"
            Dim DLmar As String = "100"
            Dim DLapr As String = "60"
            Dim DLmay As String = "110"

            Dim jan As String = "Jan"
            Dim feb As String = "Feb"
            Dim mar As String = "Mar"
            Dim apr As String = "Apr"
            Dim may As String = "May"
            ' A default StringFormat with no alignment set, so every DrawString call below treats
            ' its x,y as the top-left corner of the text.
            sf = New StringFormat

            ' The nested Ifs cover all 16 combinations of the four flags, and each branch ORs
            ' together the matching FontStyle bits. For example, bold false, italic true,
            ' underline false and strike true gives Italic Or Strikeout. All four false gives
            ' Regular.
            Dim DLfS As FontStyle
            If DLFontBold = True Then
                If DLFontItalic = True Then
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If DLFontItalic = True Then
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Underline Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Italic
                        End If
                    End If
                Else
                    If DLFontUnderline = True Then
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Underline
                        End If
                    Else
                        If DLFontStrike = True Then
                            DLfS = FontStyle.Strikeout
                        Else
                            DLfS = FontStyle.Regular
                        End If
                    End If
                End If
            End If

            ' The data-label font is built at 10 points and passed with the form's DPI value to
            ' DPI_SetFont. The returned font is the one drawn with and disposed in Finally.
            myFontDL = DPI_SetFont(New Font(DLFontName, 10, DLfS), DPI)
            mySolidBrushDL = New SolidBrush(DLFontColor)

            ' The same 16-way choice is made for the category labels, independently of the
            ' data-label flags, so the two label kinds can differ in style.
            Dim CATfS As FontStyle
            If CATFontBold = True Then
                If CATFontItalic = True Then
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If CATFontItalic = True Then
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Italic
                        End If
                    End If
                Else
                    If CATFontUnderline = True Then
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Underline
                        End If
                    Else
                        If CATFontStrike = True Then
                            CATfS = FontStyle.Strikeout
                        Else
                            CATfS = FontStyle.Regular
                        End If
                    End If
                End If
            End If

            ' The category font is also 10 points and goes through DPI_SetFont the same way, so
            ' both label kinds share one size and differ only in name, style and color.
            myFontCAT = DPI_SetFont(New Font(CATFontName, 10, CATfS), DPI)
            mySolidBrushCAT = New SolidBrush(CATFontColor)

            ' A 1 px outline pen in the fill color keeps each bar's edge visible in FillColor even
            ' when pattern 1 fills the inside white.
            p = New Pen(FillColor, 1)

            ' 0 fills with solid FillColor, and 1 fills white so only the colored outline shows.
            ' Everything else uses a hatch with FillColor lines over a white background.
            If FillPatternInteger = 0 Then
                b = New SolidBrush(FillColor)
            ElseIf FillPatternInteger = 1 Then
                b = New SolidBrush(Color.White)
            Else
                b = New HatchBrush(htch, FillColor, Color.White)
            End If

            ' Top is Pos.Y minus the bar height, so every bar's bottom rests on the baseline at
            ' Pos.Y. Bars are 30 px wide and start at offsets 15, 55, 95, 135 and 175, a step of
            ' 40. The last bar ends at Pos.X+205, inside the 220 px baseline.
            rect = New Rectangle(Pos.X + 15, Pos.Y - 130, 30, 130)
            g.DrawRectangle(p, rect)
            g.FillRectangle(b, rect)
            ' The outline is drawn again after the fill because FillRectangle paints over the edge
            ' pixels the first outline shared. Drawing it last is what keeps the border visible on
            ' top of the pattern.
            g.DrawRectangle(p, rect)
            ' Month labels sit 5 px below the baseline and 2 px right of the bar's left edge.
            g.DrawString(jan, myFontCAT, mySolidBrushCAT, Pos.X + 17, Pos.Y + 5, sf)
            ' Value labels sit 18 px above the bar top: 148 = 130 + 18. This makes Pos.Y-148 the
            ' highest point drawn.
            g.DrawString(DLjan, myFontDL, mySolidBrushDL, Pos.X + 17, Pos.Y - 148, sf)

            rect = New Rectangle(Pos.X + 55, Pos.Y - 90, 30, 90)
            g.DrawRectangle(p, rect)
            g.FillRectangle(b, rect)
            g.DrawRectangle(p, rect)
            g.DrawString(feb, myFontCAT, mySolidBrushCAT, Pos.X + 57, Pos.Y + 5, sf)
            ' Two-digit values start at +61, 6 px into the bar instead of 2, which shifts the
            ' shorter text right to look roughly centered. The same offset is used for April
            ' below.
            g.DrawString(DLfeb, myFontDL, mySolidBrushDL, Pos.X + 61, Pos.Y - 108, sf)

            rect = New Rectangle(Pos.X + 95, Pos.Y - 100, 30, 100)
            g.DrawRectangle(p, rect)
            g.FillRectangle(b, rect)
            g.DrawRectangle(p, rect)
            g.DrawString(mar, myFontCAT, mySolidBrushCAT, Pos.X + 97, Pos.Y + 5, sf)
            ' Three-digit values use the 2 px offset like January, and the label is again 18 px
            ' above the bar: 118 = 100 + 18.
            g.DrawString(DLmar, myFontDL, mySolidBrushDL, Pos.X + 97, Pos.Y - 118, sf)

            rect = New Rectangle(Pos.X + 135, Pos.Y - 60, 30, 60)
            g.DrawRectangle(p, rect)
            g.FillRectangle(b, rect)
            g.DrawRectangle(p, rect)
            g.DrawString(apr, myFontCAT, mySolidBrushCAT, Pos.X + 137, Pos.Y + 5, sf)
            ' April's bar is the shortest, so its label is the lowest, at Pos.Y-78 (60 + 18), and
            ' takes the two-digit 6 px shift.
            g.DrawString(DLapr, myFontDL, mySolidBrushDL, Pos.X + 141, Pos.Y - 78, sf)

            rect = New Rectangle(Pos.X + 175, Pos.Y - 110, 30, 110)
            g.DrawRectangle(p, rect)
            g.FillRectangle(b, rect)
            g.DrawRectangle(p, rect)
            g.DrawString(may, myFontCAT, mySolidBrushCAT, Pos.X + 177, Pos.Y + 5, sf)
            ' May's label at Pos.Y-128 follows the same rule: 110 + 18.
            g.DrawString(DLmay, myFontDL, mySolidBrushDL, Pos.X + 177, Pos.Y - 128, sf)

            ' A 2 px black baseline is drawn last so it lies over the bars' bottom edges and hides
            ' their 1 px colored outlines there. It runs from Pos to Pos.X+220, 15 px past the
            ' last bar.
            myPen = New Pen(Color.Black, 2)
            myPen.DashStyle = Drawing2D.DashStyle.Solid
            g.DrawLine(myPen, Pos, New Point(Pos.X + 220, Pos.Y))
        Catch ex As Exception
            ' The exception is logged and not rethrown, so a failed preview leaves a partly drawn
            ' chart. The Finally block still disposes whatever was created before the failure.
            Log.Error(ex, "Error while drawing column chart")
        Finally
            ' Each object is checked before disposal because an exception may have left later ones
            ' unassigned. Disposal order does not matter here, since nothing is drawn after this
            ' point.
            If myPen IsNot Nothing Then myPen.Dispose()
            If p IsNot Nothing Then p.Dispose()
            If b IsNot Nothing Then b.Dispose()
            If myFontDL IsNot Nothing Then myFontDL.Dispose()
            If mySolidBrushDL IsNot Nothing Then mySolidBrushDL.Dispose()
            If myFontCAT IsNot Nothing Then myFontCAT.Dispose()
            If mySolidBrushCAT IsNot Nothing Then mySolidBrushCAT.Dispose()
            If sf IsNot Nothing Then sf.Dispose()
        End Try

    End Sub

End Class
