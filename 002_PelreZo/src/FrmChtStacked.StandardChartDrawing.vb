' Draws a fixed stacked-column chart onto a Graphics supplied by the caller. The chart has five
' columns, each a stack of eight series segments, plus value labels, a row of labels above the
' stacks and a black base line. The look of each series comes from eight numbered parameter
' groups: fill color, fill pattern code, border style code, border pattern code, border color and
' label color. The label font is read from My.Settings, while the values and geometry are
' constants. The work runs in fixed stages: build pens, decode pattern codes, build brushes, apply
' dash styles, build font and text brushes, paint the segments bottom series first, draw labels
' and base line, then dispose everything created.
Option Explicit On

Imports System.Threading.Thread
Imports System.Drawing.Drawing2D

Partial Public Class FrmChtStacked
    Inherits Form

    ''' <summary>
    ''' Pos is the anchor of the chart. It is the left end of the base line, and every shape is
    ''' placed right of Pos.X and above Pos.Y, so smaller Y means higher on the chart. Series 1 is
    ''' the bottom segment of every column and series 8 the top one, each with its own group of
    ''' numbered parameters. The method creates and disposes all its own pens, brushes, fonts and
    ''' StringFormat. The Graphics g stays owned by the caller, but its SmoothingMode is left set to
    ''' AntiAlias after return.
    ''' </summary>
    Private Sub DrawChartStandard(g As Graphics, Pos As Point, FillColor1 As Color, FillColor2 As Color, FillColor3 As Color, FillColor4 As Color, FillColor5 As Color, FillColor6 As Color, FillColor7 As Color, FillColor8 As Color, FillPattern1 As Integer, FillPattern2 As Integer, FillPattern3 As Integer, FillPattern4 As Integer, FillPattern5 As Integer, FillPattern6 As Integer, FillPattern7 As Integer, FillPattern8 As Integer, BorderStyle1 As Integer, BorderStyle2 As Integer, BorderStyle3 As Integer, BorderStyle4 As Integer, BorderStyle5 As Integer, BorderStyle6 As Integer, BorderStyle7 As Integer, BorderStyle8 As Integer, BorderPattern1 As Integer, BorderPattern2 As Integer, BorderPattern3 As Integer, BorderPattern4 As Integer, BorderPattern5 As Integer, BorderPattern6 As Integer, BorderPattern7 As Integer, BorderPattern8 As Integer, BorderColor1 As Color, BorderColor2 As Color, BorderColor3 As Color, BorderColor4 As Color, BorderColor5 As Color, BorderColor6 As Color, BorderColor7 As Color, BorderColor8 As Color, FontColor1 As Color, FontColor2 As Color, FontColor3 As Color, FontColor4 As Color, FontColor5 As Color, FontColor6 As Color, FontColor7 As Color, FontColor8 As Color)

        ' *********************************************************************************
        ' ***** Apply CHART DESIGN - actually draw the chart.
        ' *********************************************************************************

        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' One fill brush per series. Whether each becomes a SolidBrush or a HatchBrush is decided
        ' later from its FillPattern code. All eight are disposed at the very end of the method.
        Dim Brush1 As Drawing.Brush
        Dim Brush2 As Drawing.Brush
        Dim Brush3 As Drawing.Brush
        Dim Brush4 As Drawing.Brush
        Dim Brush5 As Drawing.Brush
        Dim Brush6 As Drawing.Brush
        Dim Brush7 As Drawing.Brush
        Dim Brush8 As Drawing.Brush

        ' One hatch style per series. It is set only for pattern codes 2 to 49 and read only when
        ' that series' brush is built as a HatchBrush, so codes 0 and 1 leave it untouched.
        Dim FillPatternSel1 As Drawing2D.HatchStyle
        Dim FillPatternSel2 As Drawing2D.HatchStyle
        Dim FillPatternSel3 As Drawing2D.HatchStyle
        Dim FillPatternSel4 As Drawing2D.HatchStyle
        Dim FillPatternSel5 As Drawing2D.HatchStyle
        Dim FillPatternSel6 As Drawing2D.HatchStyle
        Dim FillPatternSel7 As Drawing2D.HatchStyle
        Dim FillPatternSel8 As Drawing2D.HatchStyle

        ' for border style
        Dim Pen1 As Pen
        ' Each series gets three pens in its border color. The unsuffixed pen is the 2 px heavy
        ' line and the "a" pen is the 1 px light line. The "b" pen is the single outline used by
        ' border style 0, and its width is changed later by the border-pattern Select.
        Dim Pen1a As Pen
        Dim Pen1b As Pen
        Dim Pen2 As Pen
        Dim Pen2a As Pen
        Dim Pen2b As Pen
        Dim Pen3 As Pen
        Dim Pen3a As Pen
        Dim Pen3b As Pen
        Dim Pen4 As Pen
        Dim Pen4a As Pen
        Dim Pen4b As Pen
        Dim Pen5 As Pen
        Dim Pen5a As Pen
        Dim Pen5b As Pen
        Dim Pen6 As Pen
        Dim Pen6a As Pen
        Dim Pen6b As Pen
        Dim Pen7 As Pen
        Dim Pen7a As Pen
        Dim Pen7b As Pen
        Dim Pen8 As Pen
        Dim Pen8a As Pen
        Dim Pen8b As Pen

        ' *********************************************************************************
        ' *** border styles
        ' *********************************************************************************
        Pen1 = New Pen(BorderColor1, 2)
        ' Widths set here are final for the heavy and light pens: 2 and 1. Only the "b" pens are
        ' resized below, back to 1 for a solid pattern or up to 2 for dashed and dotted patterns.
        Pen1a = New Pen(BorderColor1, 1)
        Pen1b = New Pen(BorderColor1, 1)
        Pen2 = New Pen(BorderColor2, 2)
        Pen2a = New Pen(BorderColor2, 1)
        Pen2b = New Pen(BorderColor2, 1)
        Pen3 = New Pen(BorderColor3, 2)
        Pen3a = New Pen(BorderColor3, 1)
        Pen3b = New Pen(BorderColor3, 1)
        Pen4 = New Pen(BorderColor4, 2)
        Pen4a = New Pen(BorderColor4, 1)
        Pen4b = New Pen(BorderColor4, 1)
        Pen5 = New Pen(BorderColor5, 2)
        Pen5a = New Pen(BorderColor5, 1)
        Pen5b = New Pen(BorderColor5, 1)
        Pen6 = New Pen(BorderColor6, 2)
        Pen6a = New Pen(BorderColor6, 1)
        Pen6b = New Pen(BorderColor6, 1)
        Pen7 = New Pen(BorderColor7, 2)
        Pen7a = New Pen(BorderColor7, 1)
        Pen7b = New Pen(BorderColor7, 1)
        ' A new Pen starts with a solid dash style. A border pattern code outside 0 to 4 therefore
        ' leaves all three pens of that series solid, at the widths set here.
        Pen8 = New Pen(BorderColor8, 2)
        Pen8a = New Pen(BorderColor8, 1)
        Pen8b = New Pen(BorderColor8, 1)

        ' *********************************************************************************
        ' *** fill patterns

        ' *** fill pattern for series 1
        Select Case FillPattern1
            ' Codes 0 and 1 need no hatch style because both produce solid brushes further down.
            ' Codes 2 to 49 map one-to-one onto HatchStyle members in a fixed order. The same
            ' order is repeated in all eight Select blocks, so a code means the same pattern in
            ' every series.
            Case 0, 1
                ' do nothing
            Case 2
                ' Worked example: FillPattern1 = 2 selects DarkDownwardDiagonal. The list then
                ' runs through the dark, dashed, brick and other styles up to code 49, ZigZag, at
                ' the end of the block.
                FillPatternSel1 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel1 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel1 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel1 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel1 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel1 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel1 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel1 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel1 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel1 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel1 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel1 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel1 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel1 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel1 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel1 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                ' Code 18 maps to Cross, placed between LargeConfetti and LightDownwardDiagonal
                ' rather than in name order. Any producer of these codes depends on this exact
                ' numbering, so inserting or reordering a case shifts the meaning of stored codes.
                FillPatternSel1 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel1 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel1 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel1 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel1 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel1 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                ' Codes 24 to 35 are the Percent hatches in rising density. For example, 24 gives
                ' Percent05, 30 gives Percent50 and 35 gives Percent90. Higher codes in this range
                ' put more foreground (series color) into the fill.
                FillPatternSel1 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel1 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel1 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel1 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel1 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel1 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel1 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel1 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel1 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel1 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel1 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel1 = Drawing2D.HatchStyle.Percent90
            Case 36
                ' Codes 36 to 49 are the decorative patterns, from Plaid through ZigZag, each used
                ' as foreground-on-white by the brush built below.
                FillPatternSel1 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel1 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel1 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel1 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel1 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel1 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel1 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel1 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel1 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel1 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel1 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel1 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel1 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel1 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 2
        Select Case FillPattern2
            ' Series 2 decodes with a table identical to series 1. A change to one mapping has to
            ' be made in all eight Select blocks, or the same code would look different from one
            ' series to another.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel2 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel2 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel2 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel2 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel2 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel2 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel2 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel2 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel2 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel2 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel2 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel2 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel2 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel2 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel2 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel2 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel2 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel2 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel2 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel2 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel2 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel2 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                ' Example for series 2: FillPattern2 = 24 gives Percent05, a sparse dotting of
                ' FillColor2 over white, since the brush built below always uses white as the
                ' hatch background.
                FillPatternSel2 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel2 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel2 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel2 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel2 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel2 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel2 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel2 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel2 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel2 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel2 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel2 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel2 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel2 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel2 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel2 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel2 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel2 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel2 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel2 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel2 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel2 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel2 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel2 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel2 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel2 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 3
        Select Case FillPattern3
            ' Series 3 uses the same table. For instance, code 41 gives SolidDiamond here just as
            ' it does for series 1 and 2.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel3 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel3 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel3 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel3 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel3 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel3 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel3 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel3 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel3 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel3 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel3 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel3 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel3 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel3 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel3 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel3 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel3 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel3 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel3 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel3 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel3 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel3 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel3 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel3 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel3 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel3 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel3 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel3 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel3 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel3 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel3 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel3 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel3 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel3 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel3 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel3 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel3 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel3 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel3 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel3 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel3 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel3 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel3 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel3 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel3 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel3 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel3 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel3 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 4
        Select Case FillPattern4
            ' Series 4 uses the same table. For instance, code 13 gives DottedGrid and code 40
            ' gives SmallGrid.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel4 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel4 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel4 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel4 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel4 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel4 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel4 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel4 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel4 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel4 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel4 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel4 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel4 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel4 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel4 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel4 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel4 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel4 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel4 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel4 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel4 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel4 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel4 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel4 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel4 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel4 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel4 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel4 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel4 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel4 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel4 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel4 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel4 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel4 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel4 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel4 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel4 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel4 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel4 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel4 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel4 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel4 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel4 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel4 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel4 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel4 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel4 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel4 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 5
        Select Case FillPattern5
            ' Series 5 uses the same table. For instance, code 45 gives Wave and code 46 gives
            ' Weave.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel5 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel5 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel5 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel5 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel5 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel5 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel5 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel5 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel5 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel5 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel5 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel5 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel5 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel5 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel5 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel5 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel5 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel5 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel5 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel5 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel5 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel5 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel5 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel5 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel5 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel5 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel5 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel5 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel5 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel5 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel5 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel5 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel5 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel5 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel5 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel5 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel5 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel5 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel5 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel5 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel5 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel5 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel5 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel5 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel5 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel5 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel5 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel5 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 6
        Select Case FillPattern6
            ' Series 6 uses the same table. For instance, code 16 gives LargeCheckerBoard and code
            ' 38 gives SmallCheckerBoard.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel6 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel6 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel6 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel6 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel6 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel6 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel6 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel6 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel6 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel6 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel6 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel6 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel6 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel6 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel6 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel6 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel6 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel6 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel6 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel6 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel6 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel6 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel6 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel6 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel6 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel6 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel6 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel6 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel6 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel6 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel6 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel6 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel6 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel6 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel6 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel6 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel6 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel6 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel6 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel6 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel6 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel6 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel6 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel6 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel6 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel6 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel6 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel6 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 7
        Select Case FillPattern7
            ' Series 7 uses the same table. For instance, code 10 gives DiagonalBrick and code 15
            ' gives HorizontalBrick.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel7 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel7 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel7 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel7 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel7 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel7 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel7 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel7 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel7 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel7 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel7 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel7 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel7 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel7 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel7 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel7 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel7 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel7 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel7 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel7 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel7 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel7 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel7 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel7 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel7 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel7 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel7 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel7 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel7 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel7 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel7 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel7 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel7 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel7 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel7 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel7 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel7 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel7 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel7 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel7 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel7 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel7 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel7 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel7 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel7 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel7 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel7 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel7 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *** fill pattern for series 8
        Select Case FillPattern8
            ' Series 8, the top segment of every stack, uses the same table. For instance, code 47
            ' gives WideDownwardDiagonal and code 48 gives WideUpwardDiagonal.
            Case 0, 1
                ' do nothing
            Case 2
                FillPatternSel8 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case 3
                FillPatternSel8 = Drawing2D.HatchStyle.DarkHorizontal
            Case 4
                FillPatternSel8 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case 5
                FillPatternSel8 = Drawing2D.HatchStyle.DarkVertical
            Case 6
                FillPatternSel8 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case 7
                FillPatternSel8 = Drawing2D.HatchStyle.DashedHorizontal
            Case 8
                FillPatternSel8 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case 9
                FillPatternSel8 = Drawing2D.HatchStyle.DashedVertical
            Case 10
                FillPatternSel8 = Drawing2D.HatchStyle.DiagonalBrick
            Case 11
                FillPatternSel8 = Drawing2D.HatchStyle.Divot
            Case 12
                FillPatternSel8 = Drawing2D.HatchStyle.DottedDiamond
            Case 13
                FillPatternSel8 = Drawing2D.HatchStyle.DottedGrid
            Case 14
                FillPatternSel8 = Drawing2D.HatchStyle.Horizontal
            Case 15
                FillPatternSel8 = Drawing2D.HatchStyle.HorizontalBrick
            Case 16
                FillPatternSel8 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case 17
                FillPatternSel8 = Drawing2D.HatchStyle.LargeConfetti
            Case 18
                FillPatternSel8 = Drawing2D.HatchStyle.Cross
            Case 19
                FillPatternSel8 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case 20
                FillPatternSel8 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case 21
                FillPatternSel8 = Drawing2D.HatchStyle.NarrowHorizontal
            Case 22
                FillPatternSel8 = Drawing2D.HatchStyle.NarrowVertical
            Case 23
                FillPatternSel8 = Drawing2D.HatchStyle.OutlinedDiamond
            Case 24
                FillPatternSel8 = Drawing2D.HatchStyle.Percent05
            Case 25
                FillPatternSel8 = Drawing2D.HatchStyle.Percent10
            Case 26
                FillPatternSel8 = Drawing2D.HatchStyle.Percent20
            Case 27
                FillPatternSel8 = Drawing2D.HatchStyle.Percent25
            Case 28
                FillPatternSel8 = Drawing2D.HatchStyle.Percent30
            Case 29
                FillPatternSel8 = Drawing2D.HatchStyle.Percent40
            Case 30
                FillPatternSel8 = Drawing2D.HatchStyle.Percent50
            Case 31
                FillPatternSel8 = Drawing2D.HatchStyle.Percent60
            Case 32
                FillPatternSel8 = Drawing2D.HatchStyle.Percent70
            Case 33
                FillPatternSel8 = Drawing2D.HatchStyle.Percent75
            Case 34
                FillPatternSel8 = Drawing2D.HatchStyle.Percent80
            Case 35
                FillPatternSel8 = Drawing2D.HatchStyle.Percent90
            Case 36
                FillPatternSel8 = Drawing2D.HatchStyle.Plaid
            Case 37
                FillPatternSel8 = Drawing2D.HatchStyle.Shingle
            Case 38
                FillPatternSel8 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case 39
                FillPatternSel8 = Drawing2D.HatchStyle.SmallConfetti
            Case 40
                FillPatternSel8 = Drawing2D.HatchStyle.SmallGrid
            Case 41
                FillPatternSel8 = Drawing2D.HatchStyle.SolidDiamond
            Case 42
                FillPatternSel8 = Drawing2D.HatchStyle.Sphere
            Case 43
                FillPatternSel8 = Drawing2D.HatchStyle.Trellis
            Case 44
                FillPatternSel8 = Drawing2D.HatchStyle.Vertical
            Case 45
                FillPatternSel8 = Drawing2D.HatchStyle.Wave
            Case 46
                FillPatternSel8 = Drawing2D.HatchStyle.Weave
            Case 47
                FillPatternSel8 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case 48
                FillPatternSel8 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case 49
                FillPatternSel8 = Drawing2D.HatchStyle.ZigZag
        End Select

        ' *********************************************************************************
        ' *** fill colors
        If FillPattern1 = 0 Or FillPattern1 = -1 Then
            ' Codes 0 and -1 both give a plain fill in the series color. Code -1 is not handled by
            ' the Select above and only gets a defined brush because it is caught here first.
            ' Example: FillPattern1 = 0 with a red FillColor1 paints solid red segments.
            Brush1 = New SolidBrush(FillColor1)    ' no fill pattern selected
        Else
            ' Code 1 ignores FillColor1 and paints the segment white. The series then shows only
            ' through its border and label colors.
            If FillPattern1 = 1 Then
                Brush1 = New SolidBrush(Color.White)
            Else
                ' For codes 2 to 49 the series color is the hatch foreground over a white
                ' background. Example: code 30 selects Percent50 above, giving an even mix of
                ' FillColor1 and white across each segment of series 1.
                Brush1 = New Drawing2D.HatchBrush(FillPatternSel1, FillColor1, Color.White)    ' fill pattern selected
            End If
        End If
        ' Brushes 2 to 8 follow the same three-way rule, each with its own color and code. The
        ' branches must stay identical for equal codes to look the same across series.
        If FillPattern2 = 0 Or FillPattern2 = -1 Then
            Brush2 = New SolidBrush(FillColor2)    ' no fill pattern selected
        Else
            If FillPattern2 = 1 Then
                Brush2 = New SolidBrush(Color.White)
            Else
                Brush2 = New Drawing2D.HatchBrush(FillPatternSel2, FillColor2, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern3 = 0 Or FillPattern3 = -1 Then
            Brush3 = New SolidBrush(FillColor3)    ' no fill pattern selected
        Else
            If FillPattern3 = 1 Then
                Brush3 = New SolidBrush(Color.White)
            Else
                Brush3 = New Drawing2D.HatchBrush(FillPatternSel3, FillColor3, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern4 = 0 Or FillPattern4 = -1 Then
            Brush4 = New SolidBrush(FillColor4)    ' no fill pattern selected
        Else
            If FillPattern4 = 1 Then
                Brush4 = New SolidBrush(Color.White)
            Else
                Brush4 = New Drawing2D.HatchBrush(FillPatternSel4, FillColor4, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern5 = 0 Or FillPattern5 = -1 Then
            Brush5 = New SolidBrush(FillColor5)    ' no fill pattern selected
        Else
            If FillPattern5 = 1 Then
                Brush5 = New SolidBrush(Color.White)
            Else
                Brush5 = New Drawing2D.HatchBrush(FillPatternSel5, FillColor5, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern6 = 0 Or FillPattern6 = -1 Then
            Brush6 = New SolidBrush(FillColor6)    ' no fill pattern selected
        Else
            If FillPattern6 = 1 Then
                Brush6 = New SolidBrush(Color.White)
            Else
                Brush6 = New Drawing2D.HatchBrush(FillPatternSel6, FillColor6, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern7 = 0 Or FillPattern7 = -1 Then
            Brush7 = New SolidBrush(FillColor7)    ' no fill pattern selected
        Else
            If FillPattern7 = 1 Then
                Brush7 = New SolidBrush(Color.White)
            Else
                Brush7 = New Drawing2D.HatchBrush(FillPatternSel7, FillColor7, Color.White)    ' fill pattern selected
            End If
        End If
        If FillPattern8 = 0 Or FillPattern8 = -1 Then
            Brush8 = New SolidBrush(FillColor8)    ' no fill pattern selected
        Else
            If FillPattern8 = 1 Then
                Brush8 = New SolidBrush(Color.White)
            Else
                Brush8 = New Drawing2D.HatchBrush(FillPatternSel8, FillColor8, Color.White)    ' fill pattern selected
            End If
        End If

        ' Border pattern codes 0 to 4 set the same dash style on all three pens of a series:
        ' Solid, Dot, Dash, DashDot and DashDotDot.
        Select Case BorderPattern1
            Case 0
                Pen1.DashStyle = Drawing2D.DashStyle.Solid
                Pen1a.DashStyle = Drawing2D.DashStyle.Solid
                ' For the solid pattern the single-outline pen stays at 1 px. Every dotted or
                ' dashed code in the cases below widens it to 2 px, so a border style 0 outline is
                ' thicker whenever it is not solid.
                Pen1b.DashStyle = Drawing2D.DashStyle.Solid : Pen1b.Width = 1
            Case 1
                ' Worked example: BorderPattern1 = 1 makes Pen1, Pen1a and Pen1b dotted. With
                ' border style 0 the series-1 segments then get a 2 px dotted outline. With style
                ' 2 they get a 2 px dotted outer line and a 1 px dotted inner line.
                Pen1.DashStyle = Drawing2D.DashStyle.Dot
                Pen1a.DashStyle = Drawing2D.DashStyle.Dot
                Pen1b.DashStyle = Drawing2D.DashStyle.Dot : Pen1b.Width = 2
            Case 2
                Pen1.DashStyle = Drawing2D.DashStyle.Dash
                Pen1a.DashStyle = Drawing2D.DashStyle.Dash
                Pen1b.DashStyle = Drawing2D.DashStyle.Dash : Pen1b.Width = 2
            Case 3
                Pen1.DashStyle = Drawing2D.DashStyle.DashDot
                Pen1a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen1b.DashStyle = Drawing2D.DashStyle.DashDot : Pen1b.Width = 2
            Case 4
                Pen1.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen1a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen1b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen1b.Width = 2
        End Select

        ' Series 2 to 8 repeat the same five-case table on their own pens. Because every series
        ' has separate pen objects, each series can carry a different dash style and width without
        ' affecting the others.
        Select Case BorderPattern2
            Case 0
                Pen2.DashStyle = Drawing2D.DashStyle.Solid
                Pen2a.DashStyle = Drawing2D.DashStyle.Solid
                Pen2b.DashStyle = Drawing2D.DashStyle.Solid : Pen2b.Width = 1
            Case 1
                Pen2.DashStyle = Drawing2D.DashStyle.Dot
                Pen2a.DashStyle = Drawing2D.DashStyle.Dot
                Pen2b.DashStyle = Drawing2D.DashStyle.Dot : Pen2b.Width = 2
            Case 2
                Pen2.DashStyle = Drawing2D.DashStyle.Dash
                Pen2a.DashStyle = Drawing2D.DashStyle.Dash
                Pen2b.DashStyle = Drawing2D.DashStyle.Dash : Pen2b.Width = 2
            Case 3
                Pen2.DashStyle = Drawing2D.DashStyle.DashDot
                Pen2a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen2b.DashStyle = Drawing2D.DashStyle.DashDot : Pen2b.Width = 2
            Case 4
                Pen2.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen2a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen2b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen2b.Width = 2
        End Select

        ' Example for series 3: BorderPattern3 = 2 gives dashed lines on all three series-3 pens,
        ' and widens Pen3b to 2 px.
        Select Case BorderPattern3
            Case 0
                Pen3.DashStyle = Drawing2D.DashStyle.Solid
                Pen3a.DashStyle = Drawing2D.DashStyle.Solid
                Pen3b.DashStyle = Drawing2D.DashStyle.Solid : Pen3b.Width = 1
            Case 1
                Pen3.DashStyle = Drawing2D.DashStyle.Dot
                Pen3a.DashStyle = Drawing2D.DashStyle.Dot
                Pen3b.DashStyle = Drawing2D.DashStyle.Dot : Pen3b.Width = 2
            Case 2
                Pen3.DashStyle = Drawing2D.DashStyle.Dash
                Pen3a.DashStyle = Drawing2D.DashStyle.Dash
                Pen3b.DashStyle = Drawing2D.DashStyle.Dash : Pen3b.Width = 2
            Case 3
                Pen3.DashStyle = Drawing2D.DashStyle.DashDot
                Pen3a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen3b.DashStyle = Drawing2D.DashStyle.DashDot : Pen3b.Width = 2
            Case 4
                Pen3.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen3a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen3b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen3b.Width = 2
        End Select

        ' Example for series 4: BorderPattern4 = 3 gives DashDot on all series-4 pens, with Pen4b
        ' at 2 px.
        Select Case BorderPattern4
            Case 0
                Pen4.DashStyle = Drawing2D.DashStyle.Solid
                Pen4a.DashStyle = Drawing2D.DashStyle.Solid
                Pen4b.DashStyle = Drawing2D.DashStyle.Solid : Pen4b.Width = 1
            Case 1
                Pen4.DashStyle = Drawing2D.DashStyle.Dot
                Pen4a.DashStyle = Drawing2D.DashStyle.Dot
                Pen4b.DashStyle = Drawing2D.DashStyle.Dot : Pen4b.Width = 2
            Case 2
                Pen4.DashStyle = Drawing2D.DashStyle.Dash
                Pen4a.DashStyle = Drawing2D.DashStyle.Dash
                Pen4b.DashStyle = Drawing2D.DashStyle.Dash : Pen4b.Width = 2
            Case 3
                Pen4.DashStyle = Drawing2D.DashStyle.DashDot
                Pen4a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen4b.DashStyle = Drawing2D.DashStyle.DashDot : Pen4b.Width = 2
            Case 4
                Pen4.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen4a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen4b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen4b.Width = 2
        End Select

        ' Example for series 5: BorderPattern5 = 4 gives DashDotDot on all series-5 pens, with
        ' Pen5b at 2 px.
        Select Case BorderPattern5
            Case 0
                Pen5.DashStyle = Drawing2D.DashStyle.Solid
                Pen5a.DashStyle = Drawing2D.DashStyle.Solid
                Pen5b.DashStyle = Drawing2D.DashStyle.Solid : Pen5b.Width = 1
            Case 1
                Pen5.DashStyle = Drawing2D.DashStyle.Dot
                Pen5a.DashStyle = Drawing2D.DashStyle.Dot
                Pen5b.DashStyle = Drawing2D.DashStyle.Dot : Pen5b.Width = 2
            Case 2
                Pen5.DashStyle = Drawing2D.DashStyle.Dash
                Pen5a.DashStyle = Drawing2D.DashStyle.Dash
                Pen5b.DashStyle = Drawing2D.DashStyle.Dash : Pen5b.Width = 2
            Case 3
                Pen5.DashStyle = Drawing2D.DashStyle.DashDot
                Pen5a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen5b.DashStyle = Drawing2D.DashStyle.DashDot : Pen5b.Width = 2
            Case 4
                Pen5.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen5a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen5b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen5b.Width = 2
        End Select

        ' Example for series 6: BorderPattern6 = 0 keeps all pens solid and Pen6b at 1 px, the
        ' width it was created with.
        Select Case BorderPattern6
            Case 0
                Pen6.DashStyle = Drawing2D.DashStyle.Solid
                Pen6a.DashStyle = Drawing2D.DashStyle.Solid
                Pen6b.DashStyle = Drawing2D.DashStyle.Solid : Pen6b.Width = 1
            Case 1
                Pen6.DashStyle = Drawing2D.DashStyle.Dot
                Pen6a.DashStyle = Drawing2D.DashStyle.Dot
                Pen6b.DashStyle = Drawing2D.DashStyle.Dot : Pen6b.Width = 2
            Case 2
                Pen6.DashStyle = Drawing2D.DashStyle.Dash
                Pen6a.DashStyle = Drawing2D.DashStyle.Dash
                Pen6b.DashStyle = Drawing2D.DashStyle.Dash : Pen6b.Width = 2
            Case 3
                Pen6.DashStyle = Drawing2D.DashStyle.DashDot
                Pen6a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen6b.DashStyle = Drawing2D.DashStyle.DashDot : Pen6b.Width = 2
            Case 4
                Pen6.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen6a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen6b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen6b.Width = 2
        End Select

        ' Series 7 follows the same table. Pen7 and Pen7a keep their widths of 2 and 1 whatever
        ' the code; only Pen7b changes.
        Select Case BorderPattern7
            Case 0
                Pen7.DashStyle = Drawing2D.DashStyle.Solid
                Pen7a.DashStyle = Drawing2D.DashStyle.Solid
                Pen7b.DashStyle = Drawing2D.DashStyle.Solid : Pen7b.Width = 1
            Case 1
                Pen7.DashStyle = Drawing2D.DashStyle.Dot
                Pen7a.DashStyle = Drawing2D.DashStyle.Dot
                Pen7b.DashStyle = Drawing2D.DashStyle.Dot : Pen7b.Width = 2
            Case 2
                Pen7.DashStyle = Drawing2D.DashStyle.Dash
                Pen7a.DashStyle = Drawing2D.DashStyle.Dash
                Pen7b.DashStyle = Drawing2D.DashStyle.Dash : Pen7b.Width = 2
            Case 3
                Pen7.DashStyle = Drawing2D.DashStyle.DashDot
                Pen7a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen7b.DashStyle = Drawing2D.DashStyle.DashDot : Pen7b.Width = 2
            Case 4
                Pen7.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen7a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen7b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen7b.Width = 2
        End Select

        ' Series 8 follows the same table. A code such as 5 or -1 matches no case and leaves the
        ' series-8 pens solid at 2, 1 and 1 px.
        Select Case BorderPattern8
            Case 0
                Pen8.DashStyle = Drawing2D.DashStyle.Solid
                Pen8a.DashStyle = Drawing2D.DashStyle.Solid
                Pen8b.DashStyle = Drawing2D.DashStyle.Solid : Pen8b.Width = 1
            Case 1
                Pen8.DashStyle = Drawing2D.DashStyle.Dot
                Pen8a.DashStyle = Drawing2D.DashStyle.Dot
                Pen8b.DashStyle = Drawing2D.DashStyle.Dot : Pen8b.Width = 2
            Case 2
                Pen8.DashStyle = Drawing2D.DashStyle.Dash
                Pen8a.DashStyle = Drawing2D.DashStyle.Dash
                Pen8b.DashStyle = Drawing2D.DashStyle.Dash : Pen8b.Width = 2
            Case 3
                Pen8.DashStyle = Drawing2D.DashStyle.DashDot
                Pen8a.DashStyle = Drawing2D.DashStyle.DashDot
                Pen8b.DashStyle = Drawing2D.DashStyle.DashDot : Pen8b.Width = 2
            Case 4
                Pen8.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen8a.DashStyle = Drawing2D.DashStyle.DashDotDot
                Pen8b.DashStyle = Drawing2D.DashStyle.DashDotDot : Pen8b.Width = 2
        End Select

        ' *** font color, font name and font style (for Data Labels, fonts are not configured individually for every series fonts are the same for any series)
        Dim FontColor11 As Color = My.Settings.StyleActiveFontDLabelsColor

        ' The label font is shared by all series and comes from a single setting. Only the text
        ' color differs per series, through FontColor1 to FontColor8 and the brushes built from
        ' them below.
        Dim FontName As String = My.Settings.StyleActiveFontDLabelsFont.Name
        Dim FontBold As Boolean = My.Settings.StyleActiveFontDLabelsFont.Bold
        Dim FontItalic As Boolean = My.Settings.StyleActiveFontDLabelsFont.Italic
        Dim FontUnderline As Boolean = My.Settings.StyleActiveFontDLabelsFont.Underline
        Dim FontStrikeout As Boolean = My.Settings.StyleActiveFontDLabelsFont.Strikeout

        ' The four Boolean flags are turned into one FontStyle bit set by walking every
        ' combination in nested Ifs. The result is the same as Or-ing each set flag's bit into
        ' Regular. Example: Bold and Underline set, Italic and Strikeout clear, ends at Bold Or
        ' Underline.
        Dim FontStyle As FontStyle
        If FontBold Then
            If FontItalic Then
                If FontUnderline Then
                    If FontStrikeout Then
                        ' All four flags set combines every style bit: Bold, Italic, Underline and
                        ' Strikeout.
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                    End If
                End If
            Else
                ' Bold without Italic branches here. The remaining two flags, Underline and
                ' Strikeout, select among four results that all include Bold.
                If FontUnderline Then
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Bold
                    End If
                End If
            End If
        Else
            ' Not bold: the same four-way split on Underline and Strikeout, with or without
            ' Italic.
            If FontItalic Then
                If FontUnderline Then
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Italic
                    End If
                End If
            Else
                If FontUnderline Then
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout
                    Else
                        FontStyle = System.Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        FontStyle = System.Drawing.FontStyle.Strikeout
                    Else
                        ' All four flags clear gives Regular, which is the zero value of
                        ' FontStyle.
                        FontStyle = System.Drawing.FontStyle.Regular
                    End If
                End If
            End If
        End If

        ' The font is rebuilt from the stored font's name and computed style at a fixed size of
        ' 10. The size held in the setting is therefore not used for the labels.
        Dim FonBase As New Drawing.Font(FontName, 10, FontStyle)
        ' The size-10 base font and the DPI value are handed to DPI_SetFont, and the font it
        ' returns is the one every label is drawn with. Fon and FonBase are both disposed at the
        ' end of the method.
        Dim Fon As Drawing.Font = VELBENO_DPI.DPI_SetFont(FonBase, DPI)

        ' *** font brushes
        Dim FontBrush1 As Drawing.Brush = New Drawing.SolidBrush(FontColor1)
        ' One solid text brush per series, so each row of value labels is drawn in the label color
        ' of the series it belongs to.
        Dim FontBrush2 As Drawing.Brush = New Drawing.SolidBrush(FontColor2)
        Dim FontBrush3 As Drawing.Brush = New Drawing.SolidBrush(FontColor3)
        Dim FontBrush4 As Drawing.Brush = New Drawing.SolidBrush(FontColor4)
        Dim FontBrush5 As Drawing.Brush = New Drawing.SolidBrush(FontColor5)
        Dim FontBrush6 As Drawing.Brush = New Drawing.SolidBrush(FontColor6)
        Dim FontBrush7 As Drawing.Brush = New Drawing.SolidBrush(FontColor7)
        Dim FontBrush8 As Drawing.Brush = New Drawing.SolidBrush(FontColor8)
        ' The ninth brush colors the row of labels drawn above the stacks. It takes its color
        ' straight from the data-label color setting instead of from a series parameter.
        Dim FontBrush9 As Drawing.Brush = New Drawing.SolidBrush(My.Settings.StyleActiveFontDLabelsColor)

        ' *** string format
        Dim sf As New StringFormat

        ' Label texts for series 1, one per column. Columns 1, 3 and 5 read "20" and columns 2 and
        ' 4 read "25", matching the 20 px and 25 px segment heights drawn for short and tall
        ' columns below.
        Dim X1_Label1_2013 As String = "20"
        Dim X1_Label2_2013 As String = "25"
        Dim X1_Label3_2013 As String = "20"
        Dim X1_Label4_2013 As String = "25"
        Dim X1_Label5_2013 As String = "20"

        ' Series 2 to 8 use the same 20/25 alternation, so every label shows the pixel height of
        ' the segment it is printed in.
        Dim X2_Label1_2013 As String = "20"
        Dim X2_Label2_2013 As String = "25"
        Dim X2_Label3_2013 As String = "20"
        Dim X2_Label4_2013 As String = "25"
        Dim X2_Label5_2013 As String = "20"

        Dim X3_Label1_2013 As String = "20"
        Dim X3_Label2_2013 As String = "25"
        Dim X3_Label3_2013 As String = "20"
        Dim X3_Label4_2013 As String = "25"
        Dim X3_Label5_2013 As String = "20"

        Dim X4_Label1_2013 As String = "20"
        Dim X4_Label2_2013 As String = "25"
        Dim X4_Label3_2013 As String = "20"
        Dim X4_Label4_2013 As String = "25"
        Dim X4_Label5_2013 As String = "20"

        Dim X5_Label1_2013 As String = "20"
        Dim X5_Label2_2013 As String = "25"
        Dim X5_Label3_2013 As String = "20"
        Dim X5_Label4_2013 As String = "25"
        Dim X5_Label5_2013 As String = "20"

        Dim X6_Label1_2013 As String = "20"
        Dim X6_Label2_2013 As String = "25"
        Dim X6_Label3_2013 As String = "20"
        Dim X6_Label4_2013 As String = "25"
        Dim X6_Label5_2013 As String = "20"

        Dim X7_Label1_2013 As String = "20"
        Dim X7_Label2_2013 As String = "25"
        Dim X7_Label3_2013 As String = "20"
        Dim X7_Label4_2013 As String = "25"
        Dim X7_Label5_2013 As String = "20"

        Dim X8_Label1_2013 As String = "20"
        Dim X8_Label2_2013 As String = "25"
        Dim X8_Label3_2013 As String = "20"
        Dim X8_Label4_2013 As String = "25"
        Dim X8_Label5_2013 As String = "20"

        ' The ninth row holds the labels drawn above each finished stack. The short columns 1, 3
        ' and 5 get "180" and the tall columns 2 and 4 get "200".
        Dim X9_Label1_2013 As String = "180"
        Dim X9_Label2_2013 As String = "200"
        Dim X9_Label3_2013 As String = "180"
        Dim X9_Label4_2013 As String = "200"
        Dim X9_Label5_2013 As String = "180"

        ' ***** draw series 1
        Dim Rect As Rectangle
        ' Rect is the segment itself. RectA is an outline drawn outside the segment and RectB one
        ' drawn inside it; they are computed only for border styles 1 to 4.
        Dim RectA As Rectangle
        Dim RectB As Rectangle

        ' Series 1, column 1 runs x from Pos.X+15 to Pos.X+45 and y from Pos.Y-20 to Pos.Y, so it
        ' rests on the base line. Columns step 40 px to the right (15, 55, 95, 135, 175), leaving
        ' 10 px gaps between the 30 px wide columns.
        Rect = New Rectangle(Pos.X + 15, Pos.Y - 20, 30, 20)
        ' The fill is painted before any border, so the outlines drawn next lie on top of the
        ' solid or hatched fill.
        g.FillRectangle(Brush1, Rect)
        ' Border style codes: 0 is one outline in the "b" pen, and 1 is two light lines. 2 is a
        ' heavy outer and light inner line, 3 is a light outer and heavy inner line, and 4 is
        ' three lines with the heavy one on the segment edge. Any other code draws no border.
        Select Case BorderStyle1
            Case 0
                ' Despite the label "none", style 0 still draws one outline around the segment. It
                ' is 1 px for a solid border pattern and 2 px for a dotted or dashed one.
                g.DrawRectangle(Pen1b, Rect)        ' Border Style 1 = none
            Case 1
                ' The outer line sits 2 px left of and above the segment and is 34 px wide,
                ' spanning (Pos.X+13, Pos.Y-22) to (Pos.X+47, Pos.Y). It overhangs by 2 px on the
                ' left, right and top. Its height, 17 + 5 = 22, is the 20 px segment plus the 2 px
                ' top overhang, so its bottom edge lies on the base line.
                RectA = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                ' The inner line sits 1 px in from the left, top and right, spanning (Pos.X+16,
                ' Pos.Y-19) to (Pos.X+44, Pos.Y). Its bottom edge also coincides with the
                ' segment's bottom.
                RectB = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 2
                RectA = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                ' Style 2 strokes the outer rectangle with the 2 px pen. GDI+ centers a pen on the
                ' outline by default, so that line covers about one pixel on each side of the
                ' RectA edge.
                g.DrawRectangle(Pen1, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 3
                RectA = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                ' Style 3 swaps the weights: the light line goes outside and the 2 px line inside.
                ' The inner line's centered stroke then reaches outward toward the segment edge
                ' one pixel away.
                g.DrawRectangle(Pen1, RectB)
            Case 4
                ' Style 4 widens the spacing. The outer line sits 3 px out, spanning (Pos.X+12,
                ' Pos.Y-23) to (Pos.X+48, Pos.Y), 36 px wide and 17 + 5 + 1 = 23 px high.
                RectA = New Rectangle(Pos.X + 15 - 3, Pos.Y - 20 - 3, 34 + 2, 17 + 5 + 1)
                ' The inner line sits 3 px in, spanning (Pos.X+18, Pos.Y-17) to (Pos.X+42, Pos.Y).
                ' This leaves room on both sides for the heavy line drawn on the segment edge
                ' between the two light lines.
                RectB = New Rectangle(Pos.X + 15 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen1a, RectA)
                ' The middle of the three lines is the segment's own edge in the 2 px pen. Style 4
                ' is the only style that strokes Rect itself with the heavy pen.
                g.DrawRectangle(Pen1, Rect)
                g.DrawRectangle(Pen1a, RectB)
        End Select

        ' Column 2 is the tall variant: 25 px high, from Pos.Y-25 to Pos.Y. Columns 2 and 4 use 25
        ' px segments and columns 1, 3 and 5 use 20 px segments, so after eight series the stacks
        ' alternate between 160 px and 200 px tall.
        Rect = New Rectangle(Pos.X + 55, Pos.Y - 25, 30, 25)
        g.FillRectangle(Brush1, Rect)
        Select Case BorderStyle1
            Case 0
                g.DrawRectangle(Pen1b, Rect)        ' Border Style 1 = none
            Case 1
                ' The outer rectangle of a tall segment has height 22 + 5 = 27, which is the 25 px
                ' segment plus the 2 px top overhang. It spans (Pos.X+53, Pos.Y-27) to (Pos.X+87,
                ' Pos.Y), so its bottom again lands on Pos.Y.
                RectA = New Rectangle(Pos.X + 55 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                ' The inner rectangle of a tall segment is 28 x 24, starting one pixel inside at
                ' (Pos.X+56, Pos.Y-24), with its bottom at Pos.Y.
                RectB = New Rectangle(Pos.X + 55 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 2
                RectA = New Rectangle(Pos.X + 55 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                RectB = New Rectangle(Pos.X + 55 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 3
                RectA = New Rectangle(Pos.X + 55 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                RectB = New Rectangle(Pos.X + 55 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, RectB)
            Case 4
                ' Style 4 on a tall segment: the outer line is 36 x 28 from (Pos.X+52, Pos.Y-28),
                ' and the inner line is 24 x 22 from (Pos.X+58, Pos.Y-22). Both end on Pos.Y, the
                ' same as the segment.
                RectA = New Rectangle(Pos.X + 55 - 3, Pos.Y - 25 - 3, 34 + 2, 22 + 5 + 1)
                RectB = New Rectangle(Pos.X + 55 + 3, Pos.Y - 25 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, Rect)
                g.DrawRectangle(Pen1a, RectB)
        End Select

        ' Column 3 repeats column 1's short geometry shifted 80 px to the right, from Pos.X+95 to
        ' Pos.X+125.
        Rect = New Rectangle(Pos.X + 95, Pos.Y - 20, 30, 20)
        g.FillRectangle(Brush1, Rect)
        Select Case BorderStyle1
            Case 0
                g.DrawRectangle(Pen1b, Rect)        ' Border Style 1 = none
            Case 1
                RectA = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 2
                RectA = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 3
                RectA = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, RectB)
            Case 4
                RectA = New Rectangle(Pos.X + 95 - 3, Pos.Y - 20 - 3, 34 + 2, 17 + 5 + 1)
                RectB = New Rectangle(Pos.X + 95 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, Rect)
                g.DrawRectangle(Pen1a, RectB)
        End Select

        ' Column 4 repeats column 2's tall geometry shifted 80 px to the right, from Pos.X+135 to
        ' Pos.X+165.
        Rect = New Rectangle(Pos.X + 135, Pos.Y - 25, 30, 25)
        g.FillRectangle(Brush1, Rect)
        Select Case BorderStyle1
            Case 0
                g.DrawRectangle(Pen1b, Rect)        ' Border Style 1 = none
            Case 1
                RectA = New Rectangle(Pos.X + 135 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                RectB = New Rectangle(Pos.X + 135 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 2
                RectA = New Rectangle(Pos.X + 135 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                RectB = New Rectangle(Pos.X + 135 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 3
                RectA = New Rectangle(Pos.X + 135 - 2, Pos.Y - 25 - 2, 34, 22 + 5)
                RectB = New Rectangle(Pos.X + 135 + 1, Pos.Y - 25 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, RectB)
            Case 4
                RectA = New Rectangle(Pos.X + 135 - 3, Pos.Y - 25 - 3, 34 + 2, 22 + 5 + 1)
                RectB = New Rectangle(Pos.X + 135 + 3, Pos.Y - 25 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, Rect)
                g.DrawRectangle(Pen1a, RectB)
        End Select

        ' Column 5 is the last column and ends at Pos.X+205, which is 15 px short of the base
        ' line's right end at Pos.X+220.
        Rect = New Rectangle(Pos.X + 175, Pos.Y - 20, 30, 20)
        g.FillRectangle(Brush1, Rect)
        Select Case BorderStyle1
            Case 0
                g.DrawRectangle(Pen1b, Rect)        ' Border Style 1 = none
            Case 1
                RectA = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 2
                RectA = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1, RectA)
                g.DrawRectangle(Pen1a, RectB)
            Case 3
                RectA = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 34, 17 + 5)
                RectB = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, RectB)
            Case 4
                RectA = New Rectangle(Pos.X + 175 - 3, Pos.Y - 20 - 3, 34 + 2, 17 + 5 + 1)
                RectB = New Rectangle(Pos.X + 175 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen1a, RectA)
                g.DrawRectangle(Pen1, Rect)
                g.DrawRectangle(Pen1a, RectB)
        End Select

        ' ***** draw series 2
        Dim Rect2 As Rectangle
        ' Series 2 has its own rectangle variables, brush and pens. The series blocks run
        ' bottom-up, and each later fill paints over any part of the series below whose outer
        ' border (styles 1 to 4) reaches up into it.
        Dim RectA2 As Rectangle
        Dim RectB2 As Rectangle

        ' Series 2 sits directly on series 1. On short columns it spans Pos.Y-40 to Pos.Y-20,
        ' because each short segment's top edge is 20 px times its series number above Pos.Y.
        Rect2 = New Rectangle(Pos.X + 15, Pos.Y - 40, 30, 20)
        ' This fill covers the stretch of series 1's outer top line at Pos.Y-22 that lies between
        ' Pos.X+15 and Pos.X+45. Only the 2 px side stubs of that line outside the column stay
        ' visible.
        g.FillRectangle(Brush2, Rect2)
        Select Case BorderStyle2
            Case 0
                g.DrawRectangle(Pen2b, Rect2)        ' Border Style 2 = none
            Case 1
                ' The series-2 outer line spans (Pos.X+13, Pos.Y-42) to (Pos.X+47, Pos.Y-20), so
                ' its bottom edge lies on series 1's top edge.
                RectA2 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 2
                RectA2 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 3
                RectA2 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, RectB2)
            Case 4
                ' Style 4 for series 2, short column: the outer line is (Pos.X+12, Pos.Y-43), 36 x
                ' 23, and the inner line below is (Pos.X+18, Pos.Y-37), 24 x 17. Both end at
                ' Pos.Y-20, the boundary with series 1.
                RectA2 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 40 - 3, 34 + 2, 17 + 5 + 1)
                RectB2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 40 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, Rect2)
                g.DrawRectangle(Pen2a, RectB2)
        End Select

        ' Tall columns stack in 25 px steps, so series 2 spans Pos.Y-50 to Pos.Y-25 here and rests
        ' on series 1's tall segment.
        Rect2 = New Rectangle(Pos.X + 55, Pos.Y - 50, 30, 25)
        g.FillRectangle(Brush2, Rect2)
        Select Case BorderStyle2
            Case 0
                g.DrawRectangle(Pen2b, Rect2)        ' Border Style 2 = none
            Case 1
                ' Series 2 tall outer line: (Pos.X+53, Pos.Y-52), 34 x 27, ending at Pos.Y-25 on
                ' top of the series-1 segment.
                RectA2 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 2
                RectA2 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 3
                RectA2 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, RectB2)
            Case 4
                RectA2 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 50 - 3, 34 + 2, 22 + 5 + 1)
                RectB2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 50 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, Rect2)
                g.DrawRectangle(Pen2a, RectB2)
        End Select

        ' Column 3 of series 2 matches column 1 shifted 80 px right: Pos.X+95 to Pos.X+125,
        ' Pos.Y-40 to Pos.Y-20.
        Rect2 = New Rectangle(Pos.X + 95, Pos.Y - 40, 30, 20)
        g.FillRectangle(Brush2, Rect2)
        Select Case BorderStyle2
            Case 0
                g.DrawRectangle(Pen2b, Rect2)        ' Border Style 2 = none
            Case 1
                RectA2 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 2
                RectA2 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 3
                RectA2 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, RectB2)
            Case 4
                RectA2 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 40 - 3, 34 + 2, 17 + 5 + 1)
                RectB2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 40 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, Rect2)
                g.DrawRectangle(Pen2a, RectB2)
        End Select

        ' Column 4 of series 2 matches column 2 shifted 80 px right: Pos.X+135 to Pos.X+165,
        ' Pos.Y-50 to Pos.Y-25.
        Rect2 = New Rectangle(Pos.X + 135, Pos.Y - 50, 30, 25)
        g.FillRectangle(Brush2, Rect2)
        Select Case BorderStyle2
            Case 0
                g.DrawRectangle(Pen2b, Rect2)        ' Border Style 2 = none
            Case 1
                RectA2 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 2
                RectA2 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 3
                RectA2 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 50 - 2, 34, 22 + 5)
                RectB2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 50 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, RectB2)
            Case 4
                RectA2 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 50 - 3, 34 + 2, 22 + 5 + 1)
                RectB2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 50 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, Rect2)
                g.DrawRectangle(Pen2a, RectB2)
        End Select

        ' Column 5 of series 2: Pos.X+175 to Pos.X+205, Pos.Y-40 to Pos.Y-20.
        Rect2 = New Rectangle(Pos.X + 175, Pos.Y - 40, 30, 20)
        g.FillRectangle(Brush2, Rect2)
        Select Case BorderStyle2
            Case 0
                g.DrawRectangle(Pen2b, Rect2)        ' Border Style 2 = none
            Case 1
                RectA2 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 2
                RectA2 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2, RectA2)
                g.DrawRectangle(Pen2a, RectB2)
            Case 3
                RectA2 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 40 - 2, 34, 17 + 5)
                RectB2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 40 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, RectB2)
            Case 4
                RectA2 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 40 - 3, 34 + 2, 17 + 5 + 1)
                RectB2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 40 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen2a, RectA2)
                g.DrawRectangle(Pen2, Rect2)
                g.DrawRectangle(Pen2a, RectB2)
        End Select

        ' ***** draw series 3
        Dim Rect3 As Rectangle
        ' Series 3 follows the same pattern with its own rectangles, Brush3 and Pen3 trio, drawn
        ' after series 2 so it layers on top.
        Dim RectA3 As Rectangle
        Dim RectB3 As Rectangle

        ' Series 3 short segments span Pos.Y-60 to Pos.Y-40, since the top is 3 x 20 px above
        ' Pos.Y.
        Rect3 = New Rectangle(Pos.X + 15, Pos.Y - 60, 30, 20)
        g.FillRectangle(Brush3, Rect3)
        Select Case BorderStyle3
            Case 0
                g.DrawRectangle(Pen3b, Rect3)        ' Border Style 3 = none
            Case 1
                ' Outer line for series 3, short column: (Pos.X+13, Pos.Y-62) down to Pos.Y-40.
                RectA3 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 2
                RectA3 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 3
                RectA3 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, RectB3)
            Case 4
                RectA3 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 60 - 3, 34 + 2, 17 + 5 + 1)
                RectB3 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 60 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, Rect3)
                g.DrawRectangle(Pen3a, RectB3)
        End Select

        ' Series 3 tall segments span Pos.Y-75 to Pos.Y-50, since the top is 3 x 25 px above
        ' Pos.Y.
        Rect3 = New Rectangle(Pos.X + 55, Pos.Y - 75, 30, 25)
        g.FillRectangle(Brush3, Rect3)
        Select Case BorderStyle3
            Case 0
                g.DrawRectangle(Pen3b, Rect3)        ' Border Style 3 = none
            Case 1
                RectA3 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 2
                RectA3 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 3
                RectA3 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, RectB3)
            Case 4
                ' Style 4 for series 3, tall column: the outer line is (Pos.X+52, Pos.Y-78), 36 x
                ' 28, and the inner line is (Pos.X+58, Pos.Y-72), 24 x 22. Both end at Pos.Y-50.
                RectA3 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 75 - 3, 34 + 2, 22 + 5 + 1)
                RectB3 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 75 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, Rect3)
                g.DrawRectangle(Pen3a, RectB3)
        End Select

        ' Column 3 of series 3: Pos.X+95 to Pos.X+125, Pos.Y-60 to Pos.Y-40.
        Rect3 = New Rectangle(Pos.X + 95, Pos.Y - 60, 30, 20)
        g.FillRectangle(Brush3, Rect3)
        Select Case BorderStyle3
            Case 0
                g.DrawRectangle(Pen3b, Rect3)        ' Border Style 3 = none
            Case 1
                RectA3 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 2
                RectA3 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 3
                RectA3 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, RectB3)
            Case 4
                RectA3 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 60 - 3, 34 + 2, 17 + 5 + 1)
                RectB3 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 60 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, Rect3)
                g.DrawRectangle(Pen3a, RectB3)
        End Select

        ' Column 4 of series 3: Pos.X+135 to Pos.X+165, Pos.Y-75 to Pos.Y-50.
        Rect3 = New Rectangle(Pos.X + 135, Pos.Y - 75, 30, 25)
        g.FillRectangle(Brush3, Rect3)
        Select Case BorderStyle3
            Case 0
                g.DrawRectangle(Pen3b, Rect3)        ' Border Style 3 = none
            Case 1
                RectA3 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 2
                RectA3 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 3
                RectA3 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 75 - 2, 34, 22 + 5)
                RectB3 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, RectB3)
            Case 4
                RectA3 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 75 - 3, 34 + 2, 22 + 5 + 1)
                RectB3 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 75 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, Rect3)
                g.DrawRectangle(Pen3a, RectB3)
        End Select

        ' Column 5 of series 3: Pos.X+175 to Pos.X+205, Pos.Y-60 to Pos.Y-40.
        Rect3 = New Rectangle(Pos.X + 175, Pos.Y - 60, 30, 20)
        g.FillRectangle(Brush3, Rect3)
        Select Case BorderStyle3
            Case 0
                g.DrawRectangle(Pen3b, Rect3)        ' Border Style 3 = none
            Case 1
                RectA3 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 2
                RectA3 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3, RectA3)
                g.DrawRectangle(Pen3a, RectB3)
            Case 3
                RectA3 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 60 - 2, 34, 17 + 5)
                RectB3 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 60 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, RectB3)
            Case 4
                RectA3 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 60 - 3, 34 + 2, 17 + 5 + 1)
                RectB3 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 60 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen3a, RectA3)
                g.DrawRectangle(Pen3, Rect3)
                g.DrawRectangle(Pen3a, RectB3)
        End Select

        ' ***** draw series 4
        Dim Rect4 As Rectangle
        ' Series 4 block: same layout rules, with its own rectangles, Brush4 and the Pen4 trio.
        Dim RectA4 As Rectangle
        Dim RectB4 As Rectangle

        ' Series 4 short segments span Pos.Y-80 to Pos.Y-60, with the top at 4 x 20 px.
        Rect4 = New Rectangle(Pos.X + 15, Pos.Y - 80, 30, 20)
        g.FillRectangle(Brush4, Rect4)
        Select Case BorderStyle4
            Case 0
                g.DrawRectangle(Pen4b, Rect4)        ' Border Style 4 = none
            Case 1
                RectA4 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 2
                RectA4 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 3
                RectA4 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, RectB4)
            Case 4
                RectA4 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 80 - 3, 34 + 2, 17 + 5 + 1)
                RectB4 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 80 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, Rect4)
                g.DrawRectangle(Pen4a, RectB4)
        End Select

        ' Series 4 tall segments span Pos.Y-100 to Pos.Y-75, with the top at 4 x 25 px.
        Rect4 = New Rectangle(Pos.X + 55, Pos.Y - 100, 30, 25)
        g.FillRectangle(Brush4, Rect4)
        Select Case BorderStyle4
            Case 0
                g.DrawRectangle(Pen4b, Rect4)        ' Border Style 4 = none
            Case 1
                ' Series 4 tall outer line: (Pos.X+53, Pos.Y-102), 34 x 27, ending at Pos.Y-75.
                RectA4 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 2
                RectA4 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 3
                RectA4 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, RectB4)
            Case 4
                RectA4 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 100 - 3, 34 + 2, 22 + 5 + 1)
                RectB4 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 100 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, Rect4)
                g.DrawRectangle(Pen4a, RectB4)
        End Select

        ' Column 3 of series 4: Pos.X+95 to Pos.X+125, Pos.Y-80 to Pos.Y-60.
        Rect4 = New Rectangle(Pos.X + 95, Pos.Y - 80, 30, 20)
        g.FillRectangle(Brush4, Rect4)
        Select Case BorderStyle4
            Case 0
                g.DrawRectangle(Pen4b, Rect4)        ' Border Style 4 = none
            Case 1
                RectA4 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 2
                RectA4 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 3
                RectA4 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, RectB4)
            Case 4
                RectA4 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 80 - 3, 34 + 2, 17 + 5 + 1)
                RectB4 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 80 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, Rect4)
                g.DrawRectangle(Pen4a, RectB4)
        End Select

        ' Column 4 of series 4: Pos.X+135 to Pos.X+165, Pos.Y-100 to Pos.Y-75.
        Rect4 = New Rectangle(Pos.X + 135, Pos.Y - 100, 30, 25)
        g.FillRectangle(Brush4, Rect4)
        Select Case BorderStyle4
            Case 0
                g.DrawRectangle(Pen4b, Rect4)        ' Border Style 4 = none
            Case 1
                RectA4 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 2
                RectA4 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 3
                RectA4 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 100 - 2, 34, 22 + 5)
                RectB4 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 100 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, RectB4)
            Case 4
                RectA4 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 100 - 3, 34 + 2, 22 + 5 + 1)
                RectB4 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 100 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, Rect4)
                g.DrawRectangle(Pen4a, RectB4)
        End Select

        ' Column 5 of series 4: Pos.X+175 to Pos.X+205, Pos.Y-80 to Pos.Y-60.
        Rect4 = New Rectangle(Pos.X + 175, Pos.Y - 80, 30, 20)
        g.FillRectangle(Brush4, Rect4)
        Select Case BorderStyle4
            Case 0
                g.DrawRectangle(Pen4b, Rect4)        ' Border Style 4 = none
            Case 1
                RectA4 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 2
                RectA4 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4, RectA4)
                g.DrawRectangle(Pen4a, RectB4)
            Case 3
                RectA4 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 80 - 2, 34, 17 + 5)
                RectB4 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, RectB4)
            Case 4
                RectA4 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 80 - 3, 34 + 2, 17 + 5 + 1)
                RectB4 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 80 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen4a, RectA4)
                g.DrawRectangle(Pen4, Rect4)
                g.DrawRectangle(Pen4a, RectB4)
        End Select

        ' ***** draw series 5
        Dim Rect5 As Rectangle
        ' Series 5 block: same layout rules, with its own rectangles, Brush5 and the Pen5 trio.
        Dim RectA5 As Rectangle
        Dim RectB5 As Rectangle

        ' Series 5 short segments span Pos.Y-100 to Pos.Y-80, with the top at 5 x 20 px. This is
        ' the same height as the top of series 4 on the tall columns, so the two stacks are
        ' offset.
        Rect5 = New Rectangle(Pos.X + 15, Pos.Y - 100, 30, 20)
        g.FillRectangle(Brush5, Rect5)
        Select Case BorderStyle5
            Case 0
                g.DrawRectangle(Pen5b, Rect5)        ' Border Style 5 = none
            Case 1
                RectA5 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 2
                RectA5 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 3
                RectA5 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, RectB5)
            Case 4
                RectA5 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 100 - 3, 34 + 2, 17 + 5 + 1)
                RectB5 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 100 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, Rect5)
                g.DrawRectangle(Pen5a, RectB5)
        End Select

        ' Series 5 tall segments span Pos.Y-125 to Pos.Y-100, with the top at 5 x 25 px.
        Rect5 = New Rectangle(Pos.X + 55, Pos.Y - 125, 30, 25)
        g.FillRectangle(Brush5, Rect5)
        Select Case BorderStyle5
            Case 0
                g.DrawRectangle(Pen5b, Rect5)        ' Border Style 5 = none
            Case 1
                RectA5 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 2
                RectA5 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 3
                RectA5 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, RectB5)
            Case 4
                ' Style 4 for series 5, tall column: the outer line is (Pos.X+52, Pos.Y-128), 36 x
                ' 28, and the inner line is (Pos.X+58, Pos.Y-122), 24 x 22. Both end at Pos.Y-100.
                RectA5 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 125 - 3, 34 + 2, 22 + 5 + 1)
                RectB5 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 125 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, Rect5)
                g.DrawRectangle(Pen5a, RectB5)
        End Select

        ' Column 3 of series 5: Pos.X+95 to Pos.X+125, Pos.Y-100 to Pos.Y-80.
        Rect5 = New Rectangle(Pos.X + 95, Pos.Y - 100, 30, 20)
        g.FillRectangle(Brush5, Rect5)
        Select Case BorderStyle5
            Case 0
                g.DrawRectangle(Pen5b, Rect5)        ' Border Style 5 = none
            Case 1
                RectA5 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 2
                RectA5 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 3
                RectA5 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, RectB5)
            Case 4
                RectA5 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 100 - 3, 34 + 2, 17 + 5 + 1)
                RectB5 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 100 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, Rect5)
                g.DrawRectangle(Pen5a, RectB5)
        End Select

        ' Column 4 of series 5: Pos.X+135 to Pos.X+165, Pos.Y-125 to Pos.Y-100.
        Rect5 = New Rectangle(Pos.X + 135, Pos.Y - 125, 30, 25)
        g.FillRectangle(Brush5, Rect5)
        Select Case BorderStyle5
            Case 0
                g.DrawRectangle(Pen5b, Rect5)        ' Border Style 5 = none
            Case 1
                RectA5 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 2
                RectA5 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 3
                RectA5 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 125 - 2, 34, 22 + 5)
                RectB5 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 125 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, RectB5)
            Case 4
                RectA5 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 125 - 3, 34 + 2, 22 + 5 + 1)
                RectB5 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 125 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, Rect5)
                g.DrawRectangle(Pen5a, RectB5)
        End Select

        ' Column 5 of series 5: Pos.X+175 to Pos.X+205, Pos.Y-100 to Pos.Y-80.
        Rect5 = New Rectangle(Pos.X + 175, Pos.Y - 100, 30, 20)
        g.FillRectangle(Brush5, Rect5)
        Select Case BorderStyle5
            Case 0
                g.DrawRectangle(Pen5b, Rect5)        ' Border Style 5 = none
            Case 1
                RectA5 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 2
                RectA5 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5, RectA5)
                g.DrawRectangle(Pen5a, RectB5)
            Case 3
                RectA5 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 100 - 2, 34, 17 + 5)
                RectB5 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, RectB5)
            Case 4
                RectA5 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 100 - 3, 34 + 2, 17 + 5 + 1)
                RectB5 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 100 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen5a, RectA5)
                g.DrawRectangle(Pen5, Rect5)
                g.DrawRectangle(Pen5a, RectB5)
        End Select

        ' ***** draw series 6
        Dim Rect6 As Rectangle
        ' Series 6 block: same layout rules, with its own rectangles, Brush6 and the Pen6 trio.
        Dim RectA6 As Rectangle
        Dim RectB6 As Rectangle

        ' Series 6 short segments span Pos.Y-120 to Pos.Y-100, with the top at 6 x 20 px.
        Rect6 = New Rectangle(Pos.X + 15, Pos.Y - 120, 30, 20)
        g.FillRectangle(Brush6, Rect6)
        Select Case BorderStyle6
            Case 0
                g.DrawRectangle(Pen6b, Rect6)        ' Border Style 6 = none
            Case 1
                RectA6 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 2
                RectA6 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 3
                RectA6 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, RectB6)
            Case 4
                RectA6 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 120 - 3, 34 + 2, 17 + 5 + 1)
                RectB6 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 120 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, Rect6)
                g.DrawRectangle(Pen6a, RectB6)
        End Select

        ' Series 6 tall segments span Pos.Y-150 to Pos.Y-125, with the top at 6 x 25 px.
        Rect6 = New Rectangle(Pos.X + 55, Pos.Y - 150, 30, 25)
        g.FillRectangle(Brush6, Rect6)
        Select Case BorderStyle6
            Case 0
                g.DrawRectangle(Pen6b, Rect6)        ' Border Style 6 = none
            Case 1
                RectA6 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 2
                RectA6 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 3
                RectA6 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, RectB6)
            Case 4
                RectA6 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 150 - 3, 34 + 2, 22 + 5 + 1)
                RectB6 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 150 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, Rect6)
                g.DrawRectangle(Pen6a, RectB6)
        End Select

        ' Column 3 of series 6: Pos.X+95 to Pos.X+125, Pos.Y-120 to Pos.Y-100.
        Rect6 = New Rectangle(Pos.X + 95, Pos.Y - 120, 30, 20)
        g.FillRectangle(Brush6, Rect6)
        Select Case BorderStyle6
            Case 0
                g.DrawRectangle(Pen6b, Rect6)        ' Border Style 6 = none
            Case 1
                RectA6 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 2
                RectA6 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 3
                RectA6 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, RectB6)
            Case 4
                RectA6 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 120 - 3, 34 + 2, 17 + 5 + 1)
                RectB6 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 120 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, Rect6)
                g.DrawRectangle(Pen6a, RectB6)
        End Select

        ' Column 4 of series 6: Pos.X+135 to Pos.X+165, Pos.Y-150 to Pos.Y-125.
        Rect6 = New Rectangle(Pos.X + 135, Pos.Y - 150, 30, 25)
        g.FillRectangle(Brush6, Rect6)
        Select Case BorderStyle6
            Case 0
                g.DrawRectangle(Pen6b, Rect6)        ' Border Style 6 = none
            Case 1
                RectA6 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 2
                RectA6 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 3
                RectA6 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 150 - 2, 34, 22 + 5)
                RectB6 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 150 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, RectB6)
            Case 4
                RectA6 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 150 - 3, 34 + 2, 22 + 5 + 1)
                RectB6 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 150 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, Rect6)
                g.DrawRectangle(Pen6a, RectB6)
        End Select

        ' Column 5 of series 6: Pos.X+175 to Pos.X+205, Pos.Y-120 to Pos.Y-100.
        Rect6 = New Rectangle(Pos.X + 175, Pos.Y - 120, 30, 20)
        g.FillRectangle(Brush6, Rect6)
        Select Case BorderStyle6
            Case 0
                g.DrawRectangle(Pen6b, Rect6)        ' Border Style 6 = none
            Case 1
                RectA6 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 2
                RectA6 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6, RectA6)
                g.DrawRectangle(Pen6a, RectB6)
            Case 3
                RectA6 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 120 - 2, 34, 17 + 5)
                RectB6 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, RectB6)
            Case 4
                RectA6 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 120 - 3, 34 + 2, 17 + 5 + 1)
                RectB6 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 120 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen6a, RectA6)
                g.DrawRectangle(Pen6, Rect6)
                g.DrawRectangle(Pen6a, RectB6)
        End Select

        ' ***** draw series 7
        Dim Rect7 As Rectangle
        ' Series 7 block: same layout rules, with its own rectangles, Brush7 and the Pen7 trio.
        Dim RectA7 As Rectangle
        Dim RectB7 As Rectangle

        ' Series 7 short segments span Pos.Y-140 to Pos.Y-120, with the top at 7 x 20 px.
        Rect7 = New Rectangle(Pos.X + 15, Pos.Y - 140, 30, 20)
        g.FillRectangle(Brush7, Rect7)
        Select Case BorderStyle7
            Case 0
                g.DrawRectangle(Pen7b, Rect7)        ' Border Style 7 = none
            Case 1
                RectA7 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 2
                RectA7 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 3
                RectA7 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, RectB7)
            Case 4
                RectA7 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 140 - 3, 34 + 2, 17 + 5 + 1)
                RectB7 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 140 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, Rect7)
                g.DrawRectangle(Pen7a, RectB7)
        End Select

        ' Series 7 tall segments span Pos.Y-175 to Pos.Y-150, with the top at 7 x 25 px.
        Rect7 = New Rectangle(Pos.X + 55, Pos.Y - 175, 30, 25)
        g.FillRectangle(Brush7, Rect7)
        Select Case BorderStyle7
            Case 0
                g.DrawRectangle(Pen7b, Rect7)        ' Border Style 7 = none
            Case 1
                RectA7 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 2
                RectA7 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 3
                RectA7 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, RectB7)
            Case 4
                RectA7 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 175 - 3, 34 + 2, 22 + 5 + 1)
                RectB7 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 175 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, Rect7)
                g.DrawRectangle(Pen7a, RectB7)
        End Select

        ' Column 3 of series 7: Pos.X+95 to Pos.X+125, Pos.Y-140 to Pos.Y-120.
        Rect7 = New Rectangle(Pos.X + 95, Pos.Y - 140, 30, 20)
        g.FillRectangle(Brush7, Rect7)
        Select Case BorderStyle7
            Case 0
                g.DrawRectangle(Pen7b, Rect7)        ' Border Style 7 = none
            Case 1
                RectA7 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 2
                RectA7 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 3
                RectA7 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, RectB7)
            Case 4
                RectA7 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 140 - 3, 34 + 2, 17 + 5 + 1)
                RectB7 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 140 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, Rect7)
                g.DrawRectangle(Pen7a, RectB7)
        End Select

        ' Column 4 of series 7: Pos.X+135 to Pos.X+165, Pos.Y-175 to Pos.Y-150.
        Rect7 = New Rectangle(Pos.X + 135, Pos.Y - 175, 30, 25)
        g.FillRectangle(Brush7, Rect7)
        Select Case BorderStyle7
            Case 0
                g.DrawRectangle(Pen7b, Rect7)        ' Border Style 7 = none
            Case 1
                RectA7 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 2
                RectA7 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 3
                RectA7 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 175 - 2, 34, 22 + 5)
                RectB7 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, RectB7)
            Case 4
                RectA7 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 175 - 3, 34 + 2, 22 + 5 + 1)
                RectB7 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 175 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, Rect7)
                g.DrawRectangle(Pen7a, RectB7)
        End Select

        ' Column 5 of series 7: Pos.X+175 to Pos.X+205, Pos.Y-140 to Pos.Y-120.
        Rect7 = New Rectangle(Pos.X + 175, Pos.Y - 140, 30, 20)
        g.FillRectangle(Brush7, Rect7)
        Select Case BorderStyle7
            Case 0
                g.DrawRectangle(Pen7b, Rect7)        ' Border Style 7 = none
            Case 1
                RectA7 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 2
                RectA7 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7, RectA7)
                g.DrawRectangle(Pen7a, RectB7)
            Case 3
                RectA7 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 140 - 2, 34, 17 + 5)
                RectB7 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, RectB7)
            Case 4
                RectA7 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 140 - 3, 34 + 2, 17 + 5 + 1)
                RectB7 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 140 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen7a, RectA7)
                g.DrawRectangle(Pen7, Rect7)
                g.DrawRectangle(Pen7a, RectB7)
        End Select

        ' ***** draw series 8
        Dim Rect8 As Rectangle
        ' Series 8 is drawn last, so nothing covers its outer border. Its top line is the highest
        ' shape of each stack except the labels above it.
        Dim RectA8 As Rectangle
        Dim RectB8 As Rectangle

        ' Series 8 short segments span Pos.Y-160 to Pos.Y-140, so the short stacks end 160 px
        ' above the base line.
        Rect8 = New Rectangle(Pos.X + 15, Pos.Y - 160, 30, 20)
        g.FillRectangle(Brush8, Rect8)
        Select Case BorderStyle8
            Case 0
                g.DrawRectangle(Pen8b, Rect8)        ' Border Style 8 = none
            Case 1
                ' The series-8 outer line on short columns reaches up to Pos.Y-162, or Pos.Y-163
                ' with style 4. This stays below the total label drawn from Pos.Y-177.
                RectA8 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 2
                RectA8 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 3
                RectA8 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, RectB8)
            Case 4
                RectA8 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 160 - 3, 34 + 2, 17 + 5 + 1)
                RectB8 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 160 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, Rect8)
                g.DrawRectangle(Pen8a, RectB8)
        End Select

        ' Series 8 tall segments span Pos.Y-200 to Pos.Y-175, so the tall stacks end 200 px above
        ' the base line.
        Rect8 = New Rectangle(Pos.X + 55, Pos.Y - 200, 30, 25)
        g.FillRectangle(Brush8, Rect8)
        Select Case BorderStyle8
            Case 0
                g.DrawRectangle(Pen8b, Rect8)        ' Border Style 8 = none
            Case 1
                ' The series-8 tall outer line reaches Pos.Y-202, or Pos.Y-203 with style 4. The
                ' total label for these columns starts higher, at Pos.Y-220.
                RectA8 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 2
                RectA8 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 3
                RectA8 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, RectB8)
            Case 4
                RectA8 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 200 - 3, 34 + 2, 22 + 5 + 1)
                RectB8 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 200 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, Rect8)
                g.DrawRectangle(Pen8a, RectB8)
        End Select

        ' Column 3 of series 8: Pos.X+95 to Pos.X+125, Pos.Y-160 to Pos.Y-140.
        Rect8 = New Rectangle(Pos.X + 95, Pos.Y - 160, 30, 20)
        g.FillRectangle(Brush8, Rect8)
        Select Case BorderStyle8
            Case 0
                g.DrawRectangle(Pen8b, Rect8)        ' Border Style 8 = none
            Case 1
                RectA8 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 2
                RectA8 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 3
                RectA8 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, RectB8)
            Case 4
                RectA8 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 160 - 3, 34 + 2, 17 + 5 + 1)
                RectB8 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 160 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, Rect8)
                g.DrawRectangle(Pen8a, RectB8)
        End Select

        ' Column 4 of series 8: Pos.X+135 to Pos.X+165, Pos.Y-200 to Pos.Y-175.
        Rect8 = New Rectangle(Pos.X + 135, Pos.Y - 200, 30, 25)
        g.FillRectangle(Brush8, Rect8)
        Select Case BorderStyle8
            Case 0
                g.DrawRectangle(Pen8b, Rect8)        ' Border Style 8 = none
            Case 1
                RectA8 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 2
                RectA8 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 3
                RectA8 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 200 - 2, 34, 22 + 5)
                RectB8 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 200 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, RectB8)
            Case 4
                RectA8 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 200 - 3, 34 + 2, 22 + 5 + 1)
                RectB8 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 200 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, Rect8)
                g.DrawRectangle(Pen8a, RectB8)
        End Select

        ' Column 5 of series 8: Pos.X+175 to Pos.X+205, Pos.Y-160 to Pos.Y-140.
        Rect8 = New Rectangle(Pos.X + 175, Pos.Y - 160, 30, 20)
        g.FillRectangle(Brush8, Rect8)
        Select Case BorderStyle8
            Case 0
                g.DrawRectangle(Pen8b, Rect8)        ' Border Style 8 = none
            Case 1
                RectA8 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 2
                RectA8 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8, RectA8)
                g.DrawRectangle(Pen8a, RectB8)
            Case 3
                RectA8 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 160 - 2, 34, 17 + 5)
                RectB8 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 160 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, RectB8)
            Case 4
                RectA8 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 160 - 3, 34 + 2, 17 + 5 + 1)
                RectB8 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 160 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(Pen8a, RectA8)
                g.DrawRectangle(Pen8, Rect8)
                g.DrawRectangle(Pen8a, RectB8)
        End Select

        ' ******************************************************************************
        ' *** draw the data labels
        g.DrawString(X1_Label1_2013, Fon, FontBrush1, (Pos.X + 21), (Pos.Y - 17), sf)
        ' The labels are drawn only after every segment, so no fill or border covers them. With
        ' the default StringFormat the given point is the text's top-left corner. x is the
        ' column's left edge plus 6 (21, 61, 101, 141, 181). y is 3 px below a short segment's top
        ' (Pos.Y-17 under Pos.Y-20) or 5 px below a tall segment's top (Pos.Y-20 under Pos.Y-25).
        g.DrawString(X1_Label2_2013, Fon, FontBrush1, (Pos.X + 61), (Pos.Y - 20), sf)
        g.DrawString(X1_Label3_2013, Fon, FontBrush1, (Pos.X + 101), (Pos.Y - 17), sf)
        g.DrawString(X1_Label4_2013, Fon, FontBrush1, (Pos.X + 141), (Pos.Y - 20), sf)
        g.DrawString(X1_Label5_2013, Fon, FontBrush1, (Pos.X + 181), (Pos.Y - 17), sf)

        ' Series 2 labels follow the same rule: short tops at Pos.Y-40 give y = Pos.Y-37, and tall
        ' tops at Pos.Y-50 give y = Pos.Y-45.
        g.DrawString(X2_Label1_2013, Fon, FontBrush2, (Pos.X + 21), (Pos.Y - 37), sf)
        g.DrawString(X2_Label2_2013, Fon, FontBrush2, (Pos.X + 61), (Pos.Y - 45), sf)
        g.DrawString(X2_Label3_2013, Fon, FontBrush2, (Pos.X + 101), (Pos.Y - 37), sf)
        g.DrawString(X2_Label4_2013, Fon, FontBrush2, (Pos.X + 141), (Pos.Y - 45), sf)
        g.DrawString(X2_Label5_2013, Fon, FontBrush2, (Pos.X + 181), (Pos.Y - 37), sf)

        ' Series 3 labels: short tops at Pos.Y-60 give Pos.Y-57, and tall tops at Pos.Y-75 give
        ' Pos.Y-70.
        g.DrawString(X3_Label1_2013, Fon, FontBrush3, (Pos.X + 21), (Pos.Y - 57), sf)
        g.DrawString(X3_Label2_2013, Fon, FontBrush3, (Pos.X + 61), (Pos.Y - 70), sf)
        g.DrawString(X3_Label3_2013, Fon, FontBrush3, (Pos.X + 101), (Pos.Y - 57), sf)
        g.DrawString(X3_Label4_2013, Fon, FontBrush3, (Pos.X + 141), (Pos.Y - 70), sf)
        g.DrawString(X3_Label5_2013, Fon, FontBrush3, (Pos.X + 181), (Pos.Y - 57), sf)

        ' Series 4 labels: short tops at Pos.Y-80 give Pos.Y-77, and tall tops at Pos.Y-100 give
        ' Pos.Y-95.
        g.DrawString(X4_Label1_2013, Fon, FontBrush4, (Pos.X + 21), (Pos.Y - 77), sf)
        g.DrawString(X4_Label2_2013, Fon, FontBrush4, (Pos.X + 61), (Pos.Y - 95), sf)
        g.DrawString(X4_Label3_2013, Fon, FontBrush4, (Pos.X + 101), (Pos.Y - 77), sf)
        g.DrawString(X4_Label4_2013, Fon, FontBrush4, (Pos.X + 141), (Pos.Y - 95), sf)
        g.DrawString(X4_Label5_2013, Fon, FontBrush4, (Pos.X + 181), (Pos.Y - 77), sf)

        ' Series 5 labels: short tops at Pos.Y-100 give Pos.Y-97, and tall tops at Pos.Y-125 give
        ' Pos.Y-120.
        g.DrawString(X5_Label1_2013, Fon, FontBrush5, (Pos.X + 21), (Pos.Y - 97), sf)
        g.DrawString(X5_Label2_2013, Fon, FontBrush5, (Pos.X + 61), (Pos.Y - 120), sf)
        g.DrawString(X5_Label3_2013, Fon, FontBrush5, (Pos.X + 101), (Pos.Y - 97), sf)
        g.DrawString(X5_Label4_2013, Fon, FontBrush5, (Pos.X + 141), (Pos.Y - 120), sf)
        g.DrawString(X5_Label5_2013, Fon, FontBrush5, (Pos.X + 181), (Pos.Y - 97), sf)

        ' Series 6 labels: short tops at Pos.Y-120 give Pos.Y-117, and tall tops at Pos.Y-150 give
        ' Pos.Y-145.
        g.DrawString(X6_Label1_2013, Fon, FontBrush6, (Pos.X + 21), (Pos.Y - 117), sf)
        g.DrawString(X6_Label2_2013, Fon, FontBrush6, (Pos.X + 61), (Pos.Y - 145), sf)
        g.DrawString(X6_Label3_2013, Fon, FontBrush6, (Pos.X + 101), (Pos.Y - 117), sf)
        g.DrawString(X6_Label4_2013, Fon, FontBrush6, (Pos.X + 141), (Pos.Y - 145), sf)
        g.DrawString(X6_Label5_2013, Fon, FontBrush6, (Pos.X + 181), (Pos.Y - 117), sf)

        ' Series 7 labels: short tops at Pos.Y-140 give Pos.Y-137, and tall tops at Pos.Y-175 give
        ' Pos.Y-170.
        g.DrawString(X7_Label1_2013, Fon, FontBrush7, (Pos.X + 21), (Pos.Y - 137), sf)
        g.DrawString(X7_Label2_2013, Fon, FontBrush7, (Pos.X + 61), (Pos.Y - 170), sf)
        g.DrawString(X7_Label3_2013, Fon, FontBrush7, (Pos.X + 101), (Pos.Y - 137), sf)
        g.DrawString(X7_Label4_2013, Fon, FontBrush7, (Pos.X + 141), (Pos.Y - 170), sf)
        g.DrawString(X7_Label5_2013, Fon, FontBrush7, (Pos.X + 181), (Pos.Y - 137), sf)

        ' Series 8 labels: short tops at Pos.Y-160 give Pos.Y-157, and tall tops at Pos.Y-200 give
        ' Pos.Y-195.
        g.DrawString(X8_Label1_2013, Fon, FontBrush8, (Pos.X + 21), (Pos.Y - 157), sf)
        g.DrawString(X8_Label2_2013, Fon, FontBrush8, (Pos.X + 61), (Pos.Y - 195), sf)
        g.DrawString(X8_Label3_2013, Fon, FontBrush8, (Pos.X + 101), (Pos.Y - 157), sf)
        g.DrawString(X8_Label4_2013, Fon, FontBrush8, (Pos.X + 141), (Pos.Y - 195), sf)
        g.DrawString(X8_Label5_2013, Fon, FontBrush8, (Pos.X + 181), (Pos.Y - 157), sf)

        ' The row above the stacks starts 4 px further left than the series labels (17, 57, 97,
        ' 137, 177). Over short stacks, which end at Pos.Y-160, the text starts at Pos.Y-177. Over
        ' tall stacks, which end at Pos.Y-200, it starts at Pos.Y-220. In both cases the label
        ' sits above the series-8 border.
        g.DrawString(X9_Label1_2013, Fon, FontBrush9, (Pos.X + 17), (Pos.Y - 177), sf)
        g.DrawString(X9_Label2_2013, Fon, FontBrush9, (Pos.X + 57), (Pos.Y - 220), sf)
        g.DrawString(X9_Label3_2013, Fon, FontBrush9, (Pos.X + 97), (Pos.Y - 177), sf)
        g.DrawString(X9_Label4_2013, Fon, FontBrush9, (Pos.X + 137), (Pos.Y - 220), sf)
        g.DrawString(X9_Label5_2013, Fon, FontBrush9, (Pos.X + 177), (Pos.Y - 177), sf)
        ' ******************************************************************************

        ' *** draw a 1,5 pt. horizontal base line under the columns
        Dim PenLine As Pen = New Pen(Color.Black, 1.5) With {
            .DashStyle = Drawing2D.DashStyle.Solid
        }
        ' The base line runs 220 px right from Pos, reaching 15 px past each end of the column
        ' block, which spans Pos.X+15 to Pos.X+205.
        Dim PAnchorP1 As Point = Pos
        Dim PAnchorP2 As Point = New Point(Pos.X + 220, Pos.Y)

        ' The base line is drawn last, so the 1.5 px black line lies over the bottom edges of the
        ' series-1 segments and of their borders, which all end on Pos.Y.
        g.DrawLine(PenLine, PAnchorP1, PAnchorP2)
        PenLine.Dispose()

        ' Every pen, brush, font and StringFormat created in this method is released from here on.
        ' The Graphics object is not disposed because the caller supplied it.
        Pen1.Dispose()
        Pen1a.Dispose()
        Pen1b.Dispose()
        Pen2.Dispose()
        Pen2a.Dispose()
        Pen2b.Dispose()
        Pen3.Dispose()
        Pen3a.Dispose()
        Pen3b.Dispose()
        Pen4.Dispose()
        Pen4a.Dispose()
        Pen4b.Dispose()
        Pen5.Dispose()
        Pen5a.Dispose()
        Pen5b.Dispose()
        Pen6.Dispose()
        Pen6a.Dispose()
        Pen6b.Dispose()
        Pen7.Dispose()
        Pen7a.Dispose()
        Pen7b.Dispose()
        Pen8.Dispose()
        Pen8a.Dispose()
        Pen8b.Dispose()

        ' The nine text brushes are released here, including the one built from the data-label
        ' color setting.
        FontBrush1.Dispose()
        FontBrush2.Dispose()
        FontBrush3.Dispose()
        FontBrush4.Dispose()
        FontBrush5.Dispose()
        FontBrush6.Dispose()
        FontBrush7.Dispose()
        FontBrush8.Dispose()
        FontBrush9.Dispose()
        ' Both the font returned by DPI_SetFont and the size-10 base font it was made from are
        ' released, followed by the StringFormat.
        Fon.Dispose()
        FonBase.Dispose()
        sf.Dispose()

        ' The fill brushes are released last. Each variable holds whichever SolidBrush or
        ' HatchBrush its pattern code produced, and Dispose works the same for both types.
        Brush1.Dispose()
        Brush2.Dispose()
        Brush3.Dispose()
        Brush4.Dispose()
        Brush5.Dispose()
        Brush6.Dispose()
        Brush7.Dispose()
        Brush8.Dispose()

    End Sub

End Class
