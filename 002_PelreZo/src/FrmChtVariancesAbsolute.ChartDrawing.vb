' Draws four small preview charts, one per scenario picture box, each with two bars in the
' positive color rising above a horizontal axis and two bars in the negative color hanging below
' it. RefreshCharts reads each scenario's style combo boxes plus the shared positive and negative
' color buttons, then hands them to DrawChart. DrawChart clears the bitmap, builds pens and
' brushes from those indices, draws the bars and then the axis over them, and disposes what it
' made. PatternsLoad turns combo boxes into owner-drawn image pickers whose item index equals the
' image index, and the DrawItem and MeasureItem handlers paint those images. The color button
' handlers pick colors through one shared dialog and save its custom colors to settings.
Imports System.Drawing.Drawing2D

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

#Region "Custom Code"
    'Update charts
    Private Sub RefreshCharts()
        ' Each block draws straight into the bitmap already held by one picture box, so every
        ' PbScenario image must be assigned before this runs. Only the positive and negative
        ' colors are shared by all four scenarios; every other style comes from that scenario's
        ' own controls. All four blocks share one Try, so a failure while creating the Graphics
        ' for an earlier scenario skips the later ones and is only logged.
        Try
            Using myScGCht1 As Graphics = Graphics.FromImage(PbScenario1.Image)
                ' Point(0, 65) is the left end of the axis baseline. Bars above it reach up to y 2
                ' (Budget's widest outline, 65 - 60 - 3), and bars below it reach y 128
                ' (Forecast's widest outline, 65 + 63). Across, the axis runs from x 0 to 165.
                DrawChart(myScGCht1,
                          New Point(0, 65),
                          CbxColumnLinePattern1.SelectedIndex,
                          CbxColumnLineStyle1.SelectedIndex,
                          BtnFillPositive.BackColor,
                          BtnFillNegative.BackColor,
                          CbxFillPattern1.SelectedIndex,
                          BtnAxisColor1.BackColor,
                          CbxLinePattern1.SelectedIndex,
                          CbxLineStyle1.SelectedIndex)
                ' Drawing into the Image does not repaint the PictureBox by itself, so Refresh is
                ' needed to show the new pixels.
                PbScenario1.Refresh()
            End Using

            Using myScGCht2 As Graphics = Graphics.FromImage(PbScenario2.Image)
                DrawChart(myScGCht2,
                          New Point(0, 65),
                          CbxColumnLinePattern2.SelectedIndex,
                          CbxColumnLineStyle2.SelectedIndex,
                          BtnFillPositive.BackColor,
                          BtnFillNegative.BackColor,
                          CbxFillPattern2.SelectedIndex,
                          BtnAxisColor2.BackColor,
                          CbxLinePattern2.SelectedIndex,
                          CbxLineStyle2.SelectedIndex)
                PbScenario2.Refresh()
            End Using

            Using myScGCht3 As Graphics = Graphics.FromImage(PbScenario3.Image)
                DrawChart(myScGCht3,
                          New Point(0, 65),
                          CbxColumnLinePattern3.SelectedIndex,
                          CbxColumnLineStyle3.SelectedIndex,
                          BtnFillPositive.BackColor,
                          BtnFillNegative.BackColor,
                          CbxFillPattern3.SelectedIndex,
                          BtnAxisColor3.BackColor,
                          CbxLinePattern3.SelectedIndex,
                          CbxLineStyle3.SelectedIndex)
                PbScenario3.Refresh()
            End Using

            Using myScGCht4 As Graphics = Graphics.FromImage(PbScenario4.Image)
                DrawChart(myScGCht4,
                          New Point(0, 65),
                          CbxColumnLinePattern4.SelectedIndex,
                          CbxColumnLineStyle4.SelectedIndex,
                          BtnFillPositive.BackColor,
                          BtnFillNegative.BackColor,
                          CbxFillPattern4.SelectedIndex,
                          BtnAxisColor4.BackColor,
                          CbxLinePattern4.SelectedIndex,
                          CbxLineStyle4.SelectedIndex)
                PbScenario4.Refresh()
            End Using
        Catch ex As Exception
            ' DrawChart logs its own drawing errors, so the errors that reach this handler come
            ' from the steps around the call, such as creating the Graphics.
            Log.Error(ex, "Error while refreshing charts")
        End Try
    End Sub
    ''' <summary>
    ''' Every integer argument is a combo box SelectedIndex. LinePattern and AxisPattern 0 to 4 pick
    ''' Solid, Dot, Dash, DashDot or DashDotDot. LineStyle and AxisStyle 0 to 4 pick how many
    ''' parallel lines make up an outline or the axis and which of them is heavy. FillPatternInteger
    ''' picks the fill. An index outside the handled cases leaves the pens solid, and a LineStyle or
    ''' AxisStyle outside 0 to 4 draws no outlines or no axis at all.
    ''' </summary>
    Private Sub DrawChart(ByVal g As Graphics,
                          ByVal Pos As Point,
                          ByVal LinePattern As Integer,
                          ByVal LineStyle As Integer,
                          ByVal PosColor As Color,
                          ByVal NegColor As Color,
                          ByVal FillPatternInteger As Integer,
                          ByVal AxisLineColor As Color,
                          ByVal AxisPattern As Integer,
                          ByVal AxisStyle As Integer)
        Try
            'Draw chart area
            g.Clear(Color.White)
            ' Antialiasing is set before anything is drawn, so it smooths both the bar outlines
            ' and the axis lines.
            g.SmoothingMode = SmoothingMode.AntiAlias

            'Fill patterns
            Dim FillPattern As HatchStyle
            ' Indices 2 to 49 each pick one HatchStyle. 0 and 1 pick nothing because they become
            ' solid-color and white fills below. Any other value, including -1 when nothing is
            ' selected, also leaves FillPattern at its default. So an index such as 50 reaches the
            ' hatch branch with HatchStyle value 0, which is Horizontal.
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
                Case 0
                Case 1
            End Select

            ' There are three pens per sign. The _1 set uses PosColor for the bars above the axis
            ' and the _2 set uses NegColor for the bars below. The primeronda pens are 2 px and
            ' serve as the heavy line. The segundaonda pens are 1 px and serve as the thin line.
            ' The terceraonda pens draw the single outline of LineStyle 0, and their width depends
            ' on LinePattern.
            Dim primeronda_1 As New Pen(PosColor, 2)
            Dim segundaonda_1 As New Pen(PosColor, 1)
            Dim terceraonda_1 As New Pen(PosColor, 1)
            Dim primeronda_2 As New Pen(NegColor, 2)
            Dim segundaonda_2 As New Pen(NegColor, 1)
            Dim terceraonda_2 As New Pen(NegColor, 1)

            'Fill color
            Dim FillColorForBrushPos As Brush
            Dim FillColorForBrushNeg As Brush
            ' -1 is the SelectedIndex of a combo with no selection, so an untouched fill combo
            ' gets the same solid sign-colored fill as index 0. Index 1 fills with white, which
            ' leaves only the outlines visible. Every other index uses a hatch in the sign color
            ' over a white background.
            If FillPatternInteger = 0 Or FillPatternInteger = -1 Then
                FillColorForBrushPos = New SolidBrush(PosColor)
                FillColorForBrushNeg = New SolidBrush(NegColor)
            ElseIf FillPatternInteger = 1 Then
                FillColorForBrushPos = New SolidBrush(Color.White)
                FillColorForBrushNeg = New SolidBrush(Color.White)
            Else
                FillColorForBrushPos = New HatchBrush(FillPattern, PosColor, Color.White)
                FillColorForBrushNeg = New HatchBrush(FillPattern, NegColor, Color.White)
            End If

            'Draw line pattern
            Select Case LinePattern
                ' The single-outline pens are 1 px for a solid pattern and are widened to 2 px for
                ' every broken pattern (cases 1 to 4). The other pens keep the widths they were
                ' created with. A LinePattern outside 0 to 4 leaves all six pens solid.
                Case 0
                    primeronda_1.DashStyle = DashStyle.Solid
                    segundaonda_1.DashStyle = DashStyle.Solid
                    terceraonda_1.DashStyle = DashStyle.Solid
                    terceraonda_1.Width = 1
                    primeronda_2.DashStyle = DashStyle.Solid
                    segundaonda_2.DashStyle = DashStyle.Solid
                    terceraonda_2.DashStyle = DashStyle.Solid
                    terceraonda_2.Width = 1
                Case 1
                    primeronda_1.DashStyle = DashStyle.Dot
                    segundaonda_1.DashStyle = DashStyle.Dot
                    terceraonda_1.DashStyle = DashStyle.Dot
                    terceraonda_1.Width = 2
                    primeronda_2.DashStyle = DashStyle.Dot
                    segundaonda_2.DashStyle = DashStyle.Dot
                    terceraonda_2.DashStyle = DashStyle.Dot
                    terceraonda_2.Width = 2
                Case 2
                    primeronda_1.DashStyle = DashStyle.Dash
                    segundaonda_1.DashStyle = DashStyle.Dash
                    terceraonda_1.DashStyle = DashStyle.Dash
                    terceraonda_1.Width = 2
                    primeronda_2.DashStyle = DashStyle.Dash
                    segundaonda_2.DashStyle = DashStyle.Dash
                    terceraonda_2.DashStyle = DashStyle.Dash
                    terceraonda_2.Width = 2
                Case 3
                    primeronda_1.DashStyle = DashStyle.DashDot
                    segundaonda_1.DashStyle = DashStyle.DashDot
                    terceraonda_1.DashStyle = DashStyle.DashDot
                    terceraonda_1.Width = 2
                    primeronda_2.DashStyle = DashStyle.DashDot
                    segundaonda_2.DashStyle = DashStyle.DashDot
                    terceraonda_2.DashStyle = DashStyle.DashDot
                    terceraonda_2.Width = 2
                Case 4
                    primeronda_1.DashStyle = DashStyle.DashDotDot
                    segundaonda_1.DashStyle = DashStyle.DashDotDot
                    terceraonda_1.DashStyle = DashStyle.DashDotDot
                    terceraonda_1.Width = 2
                    primeronda_2.DashStyle = DashStyle.DashDotDot
                    segundaonda_2.DashStyle = DashStyle.DashDotDot
                    terceraonda_2.DashStyle = DashStyle.DashDotDot
                    terceraonda_2.Width = 2
            End Select

            'Actual
            Dim rect As New Rectangle(Pos.X + 10, Pos.Y - 40, 25, 40)
            ' The Actual bar is 25 wide and 40 tall, and its top sits 40 above the axis, so its
            ' bottom lands exactly on the baseline. With Pos at (0, 65) it covers x 10 to 35 and y
            ' 25 to 65. The fill is drawn before the outlines so the outlines stay on top.
            g.FillRectangle(FillColorForBrushPos, rect)

            ' Cases 1 to 3 draw an outer rectangle 2 px out to the left and top and an inner one 1
            ' px in. Case 1 uses two thin pens, case 2 makes the outer one heavy, and case 3 makes
            ' the inner one heavy. Their heights are chosen so every bottom ends on the axis: the
            ' outer one starts at 23 and is 42 tall, ending at 65, and the inner one starts at 26
            ' and is 39 tall, also ending at 65. Case 4 adds a third line, with thin rectangles 3
            ' px outside and 3 px inside and a heavy one on the bar edge.
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(terceraonda_1, rect)
                Case 1
                    Dim rect1 As New Rectangle(Pos.X + 10 - 2, Pos.Y - 40 - 2, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 10 + 1, Pos.Y - 40 + 1, 23, 39)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(segundaonda_1, rect2)
                Case 2
                    Dim rect1 As New Rectangle(Pos.X + 10 - 2, Pos.Y - 40 - 2, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 10 + 1, Pos.Y - 40 + 1, 23, 39)
                    g.DrawRectangle(primeronda_1, rect1)
                    g.DrawRectangle(segundaonda_1, rect2)
                Case 3
                    Dim rect1 As New Rectangle(Pos.X + 10 - 2, Pos.Y - 40 - 2, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 10 + 1, Pos.Y - 40 + 1, 23, 39)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(primeronda_1, rect2)
                Case 4
                    Dim rect1 As New Rectangle(Pos.X + 10 - 3, Pos.Y - 40 - 3, 31, 43)
                    Dim rect2 As New Rectangle(Pos.X + 10 + 3, Pos.Y - 40 + 3, 19, 37)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(primeronda_1, rect)
                    g.DrawRectangle(segundaonda_1, rect2)
            End Select

            'Budget
            rect = New Rectangle(Pos.X + 50, Pos.Y - 60, 25, 60)
            ' The Budget bar uses the same scheme at x 50 with a height of 60, so with Pos at (0,
            ' 65) it spans y 5 to 65. The outline heights 62, 59, 63 and 57 are the Actual values
            ' plus 20, which keeps every bottom on the baseline.
            g.FillRectangle(FillColorForBrushPos, rect)

            Select Case LineStyle
                Case 0
                    g.DrawRectangle(terceraonda_1, rect)
                Case 1
                    Dim rect1 As New Rectangle(Pos.X + 50 - 2, Pos.Y - 60 - 2, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 50 + 1, Pos.Y - 60 + 1, 23, 59)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(segundaonda_1, rect2)
                Case 2
                    Dim rect1 As New Rectangle(Pos.X + 50 - 2, Pos.Y - 60 - 2, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 50 + 1, Pos.Y - 60 + 1, 23, 59)
                    g.DrawRectangle(primeronda_1, rect1)
                    g.DrawRectangle(segundaonda_1, rect2)
                Case 3
                    Dim rect1 As New Rectangle(Pos.X + 50 - 2, Pos.Y - 60 - 2, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 50 + 1, Pos.Y - 60 + 1, 23, 59)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(primeronda_1, rect2)
                Case 4
                    Dim rect1 As New Rectangle(Pos.X + 50 - 3, Pos.Y - 60 - 3, 31, 63)
                    Dim rect2 As New Rectangle(Pos.X + 50 + 3, Pos.Y - 60 + 3, 19, 57)
                    g.DrawRectangle(segundaonda_1, rect1)
                    g.DrawRectangle(primeronda_1, rect)
                    g.DrawRectangle(segundaonda_1, rect2)
            End Select

            'Last year
            rect = New Rectangle(Pos.X + 90, Pos.Y, 25, 40)
            ' The Last year bar starts at the axis and hangs 40 px down using the negative brush.
            ' With Pos at (0, 65) it covers x 90 to 115 and y 65 to 105.
            g.FillRectangle(FillColorForBrushNeg, rect)

            ' Below the axis the outline rectangles keep their top at Pos.Y rather than shifting
            ' up or down, so every line starts on the baseline. Only x shifts, and the extra
            ' height shows at the bottom. For case 1 the outer rectangle spans x 88 to 117 and y
            ' 65 to 107, while the inner one spans x 91 to 114 and y 65 to 104.
            Select Case LineStyle
                Case 0
                    g.DrawRectangle(terceraonda_2, rect)
                Case 1
                    Dim rect1 As New Rectangle(Pos.X + 90 - 2, Pos.Y, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 90 + 1, Pos.Y, 23, 39)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(segundaonda_2, rect2)
                Case 2
                    Dim rect1 As New Rectangle(Pos.X + 90 - 2, Pos.Y, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 90 + 1, Pos.Y, 23, 39)
                    g.DrawRectangle(primeronda_2, rect1)
                    g.DrawRectangle(segundaonda_2, rect2)
                Case 3
                    Dim rect1 As New Rectangle(Pos.X + 90 - 2, Pos.Y, 29, 42)
                    Dim rect2 As New Rectangle(Pos.X + 90 + 1, Pos.Y, 23, 39)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(primeronda_2, rect2)
                Case 4
                    Dim rect1 As New Rectangle(Pos.X + 90 - 3, Pos.Y, 31, 43)
                    Dim rect2 As New Rectangle(Pos.X + 90 + 3, Pos.Y, 19, 37)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(primeronda_2, rect)
                    g.DrawRectangle(segundaonda_2, rect2)
            End Select

            'Forecast
            rect = New Rectangle(Pos.X + 130, Pos.Y, 25, 60)
            ' The Forecast bar at x 130 hangs 60 px below the axis, reaching y 125 with Pos at (0,
            ' 65). Its case 4 outer outline ends at x 158, which is still inside the 165 px axis.
            g.FillRectangle(FillColorForBrushNeg, rect)

            Select Case LineStyle
                Case 0
                    g.DrawRectangle(terceraonda_2, rect)
                Case 1
                    Dim rect1 As New Rectangle(Pos.X + 130 - 2, Pos.Y, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 130 + 1, Pos.Y, 23, 59)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(segundaonda_2, rect2)
                Case 2
                    Dim rect1 As New Rectangle(Pos.X + 130 - 2, Pos.Y, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 130 + 1, Pos.Y, 23, 59)
                    g.DrawRectangle(primeronda_2, rect1)
                    g.DrawRectangle(segundaonda_2, rect2)
                Case 3
                    Dim rect1 As New Rectangle(Pos.X + 130 - 2, Pos.Y, 29, 62)
                    Dim rect2 As New Rectangle(Pos.X + 130 + 1, Pos.Y, 23, 59)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(primeronda_2, rect2)
                Case 4
                    Dim rect1 As New Rectangle(Pos.X + 130 - 3, Pos.Y, 31, 63)
                    Dim rect2 As New Rectangle(Pos.X + 130 + 3, Pos.Y, 19, 57)
                    g.DrawRectangle(segundaonda_2, rect1)
                    g.DrawRectangle(primeronda_2, rect)
                    g.DrawRectangle(segundaonda_2, rect2)
            End Select

            'Axes
            Dim axis1 As New Pen(AxisLineColor, 3)
            ' axis2 is the 1.5 px thin partner of the 3 px axis1 pen, and the axis styles below
            ' combine the two. Both take the same dash pattern, and an AxisPattern outside 0 to 4
            ' leaves them solid.
            Dim axis2 As New Pen(AxisLineColor, 1.5)

            Select Case AxisPattern
                Case 0
                    axis1.DashStyle = DashStyle.Solid
                    axis2.DashStyle = DashStyle.Solid
                Case 1
                    axis1.DashStyle = DashStyle.Dot
                    axis2.DashStyle = DashStyle.Dot
                Case 2
                    axis1.DashStyle = DashStyle.Dash
                    axis2.DashStyle = DashStyle.Dash
                Case 3
                    axis1.DashStyle = DashStyle.DashDot
                    axis2.DashStyle = DashStyle.DashDot
                Case 4
                    axis1.DashStyle = DashStyle.DashDotDot
                    axis2.DashStyle = DashStyle.DashDotDot
            End Select

            ' The axis is drawn after all the bars, so it paints over where their outlines meet
            ' the baseline. Case 0 is one heavy line on Pos.Y. Cases 1 to 3 draw two lines, at
            ' Pos.Y - 2 and Pos.Y + 3: case 1 makes both heavy, case 2 puts the heavy line on top,
            ' and case 3 puts it below. Case 4 draws three lines at Pos.Y - 4, Pos.Y and Pos.Y +
            ' 4, with the heavy line in the middle.
            Select Case AxisStyle
                Case 0
                    Dim P1 As New Point(Pos.X, Pos.Y)
                    Dim P2 As New Point(Pos.X + 165, Pos.Y)
                    g.DrawLine(axis1, P1, P2)
                Case 1
                    Dim P1a As New Point(Pos.X, Pos.Y - 2)
                    Dim P1b As New Point(Pos.X, Pos.Y + 3)
                    Dim P2a As New Point(Pos.X + 165, Pos.Y - 2)
                    Dim P2b As New Point(Pos.X + 165, Pos.Y + 3)
                    g.DrawLine(axis1, P1a, P2a)
                    g.DrawLine(axis1, P1b, P2b)
                Case 2
                    Dim P1a As New Point(Pos.X, Pos.Y - 2)
                    Dim P1b As New Point(Pos.X, Pos.Y + 3)
                    Dim P2a As New Point(Pos.X + 165, Pos.Y - 2)
                    Dim P2b As New Point(Pos.X + 165, Pos.Y + 3)
                    g.DrawLine(axis1, P1a, P2a)
                    g.DrawLine(axis2, P1b, P2b)
                Case 3
                    Dim P1a As New Point(Pos.X, Pos.Y - 2)
                    Dim P1b As New Point(Pos.X, Pos.Y + 3)
                    Dim P2a As New Point(Pos.X + 165, Pos.Y - 2)
                    Dim P2b As New Point(Pos.X + 165, Pos.Y + 3)
                    g.DrawLine(axis2, P1a, P2a)
                    g.DrawLine(axis1, P1b, P2b)
                Case 4
                    Dim P1a As New Point(Pos.X, Pos.Y)
                    Dim P1b As New Point(Pos.X, Pos.Y + 4)
                    Dim P1c As New Point(Pos.X, Pos.Y - 4)
                    Dim P2a As New Point(Pos.X + 165, Pos.Y)
                    Dim P2b As New Point(Pos.X + 165, Pos.Y + 4)
                    Dim P2c As New Point(Pos.X + 165, Pos.Y - 4)
                    g.DrawLine(axis2, P1b, P2b)
                    g.DrawLine(axis1, P1a, P2a)
                    g.DrawLine(axis2, P1c, P2c)
            End Select

            'Dispose objects
            axis1.Dispose()
            axis2.Dispose()
            primeronda_1.Dispose()
            segundaonda_1.Dispose()
            terceraonda_1.Dispose()
            primeronda_2.Dispose()
            segundaonda_2.Dispose()
            terceraonda_2.Dispose()
            FillColorForBrushPos.Dispose()
            FillColorForBrushNeg.Dispose()
        Catch ex As Exception
            ' The error is only logged. The caller still refreshes the picture box, so it shows
            ' whatever was drawn before the failure.
            Log.Error(ex, "Error while chart drawing")
        End Try
    End Sub
    ''' <summary>
    ''' Adds one placeholder text item per image ("Item 0", "Item 1", and so on), so that item index
    ''' i always corresponds to image i when the DrawItem handlers paint. With an empty ImageList
    ''' the array has zero length, no items are added, and the combo is still switched to owner
    ''' drawing. Calling this twice on the same combo adds the items again.
    ''' </summary>
    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)
        Try
            'Create the combo box array
            Dim myItems(img.Images.Count - 1) As String
            For i = 0 To img.Images.Count - 1
                myItems(i) = "Item " & i.ToString
            Next

            'achieve to fill the combo box we made before with the array
            With cbx
                .Items.AddRange(myItems)
                ' DropDownList stops free text entry, so SelectedIndex is either -1 or a valid
                ' image index. OwnerDrawVariable makes the combo raise MeasureItem and DrawItem
                ' for each item.
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DrawMode = DrawMode.OwnerDrawVariable
                ' With line set, the combo is exactly one image wide; otherwise it is 25 px wider.
                ' The item height and drop-down width always follow the image size, so each row
                ' shows one whole image.
                If line Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If
                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                .MaxDropDownItems = 5
            End With
        Catch ex As Exception
            Log.Error(ex, "Error while pattern loading")
        End Try
    End Sub
#End Region

#Region "Control Events"
    'Custom colors
    Private Sub BtnFillPositive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFillPositive.Click
        Try
            ' All color buttons share MyDialog, so its custom colors carry over from one button to
            ' the next. They are saved to settings even when the dialog is cancelled, because that
            ' line sits outside the If. The charts are redrawn afterwards because this color is
            ' passed to every DrawChart call.
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFillPositive.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillPositive_Click event")
        End Try
    End Sub
    Private Sub BtnFillNegative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFillNegative.Click
        Try
            ' The negative color fills and outlines the two bars below the axis in all four
            ' previews, so picking it also triggers a full redraw.
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFillNegative.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
            RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillNegative_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' This color is not used by DrawChart, so the handler only stores it on the button and saves
    ''' the custom colors, without redrawing.
    ''' </summary>
    Private Sub BtnFillNeutral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFillNeutral.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFillNeutral.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillNeutral_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Like the neutral button, the area color is kept only as the button's BackColor, and no chart
    ''' is redrawn.
    ''' </summary>
    Private Sub BtnFillArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFillArea.Click
        Try
            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnFillArea.BackColor = MyDialog.Color
            End If
            My.Settings.CustomColors = MyDialog.CustomColors
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFillArea_Click event")
        End Try
    End Sub
    Private Sub CbxFillPattern1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CbxFillPattern1.DrawItem
        Try
            ' An index of -1 means there is no item to paint, for example the closed box with
            ' nothing selected, and it would be out of range for the image list. The image is
            ' drawn at the item's top-left corner with no background or focus drawing, and it
            ' relies on PatternsLoad having kept item order equal to image order.
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_DrawItem event")
        End Try
    End Sub
    Private Sub CbxFillPattern1_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxFillPattern1.MeasureItem
        Try
            ' Each row is sized to exactly one pattern image. This works together with ItemHeight
            ' set in PatternsLoad, so the drop-down shows whole images.
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_MeasureItem event")
        End Try
    End Sub
    ''' <summary>
    ''' This does the same as the scenario 1 handler and reads from the same shared
    ''' ImageListPatterns, so all the fill combos show the same pattern images.
    ''' </summary>
    Private Sub CbxFillPattern2_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CbxFillPattern2.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_DrawItem event")
        End Try
    End Sub
    ''' <summary>
    ''' This matches the scenario 1 sizing, so the pattern rows are the same height in every
    ''' scenario's drop-down.
    ''' </summary>
    Private Sub CbxFillPattern2_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxFillPattern2.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_MeasureItem event")
        End Try
    End Sub
    ''' <summary>
    ''' This is the same painting rule as scenarios 1 and 2: it skips index -1 and otherwise draws
    ''' image e.Index from the shared pattern list.
    ''' </summary>
    Private Sub CbxFillPattern3_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CbxFillPattern3.DrawItem
        Try
            If e.Index <> -1 Then
                e.Graphics.DrawImage(ImageListPatterns.Images(e.Index), e.Bounds.Left, e.Bounds.Top)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_DrawItem event")
        End Try
    End Sub
    ''' <summary>
    ''' This sizes scenario 3's rows to the shared pattern image size, the same as the other
    ''' scenarios.
    ''' </summary>
    Private Sub CbxFillPattern3_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles CbxFillPattern3.MeasureItem
        Try
            e.ItemHeight = ImageListPatterns.ImageSize.Height
            e.ItemWidth = ImageListPatterns.ImageSize.Width
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_MeasureItem event")
        End Try
    End Sub
#End Region
End Class
