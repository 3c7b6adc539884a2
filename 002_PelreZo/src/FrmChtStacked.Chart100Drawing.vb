Partial Public Class FrmChtStacked

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the preview of a 100% stacked column chart: five columns, each stacking eight series
    ''' upward from the baseline at Pos.Y. Every series has its own fill colour, pattern, border
    ''' weight, border dash, border colour and label colour, given in parameter sets numbered 1 to
    ''' 8. The drawing reaches from Pos.X+12 to Pos.X+220 and from Pos.Y up to Pos.Y-223, where the
    ''' widest outline of series 8 ends, so the caller must leave that much room above and to the
    ''' right of Pos. SmoothingMode on g is changed and not restored.
    ''' </summary>
    Private Sub DrawChart100(ByVal g As Graphics,
ByVal Pos As Point,
ByVal FillColor1 As Color,
ByVal FillColor2 As Color,
ByVal FillColor3 As Color,
ByVal FillColor4 As Color,
ByVal FillColor5 As Color,
ByVal FillColor6 As Color,
ByVal FillColor7 As Color,
ByVal FillColor8 As Color,
ByVal FillPattern1 As Integer,
ByVal FillPattern2 As Integer,
ByVal FillPattern3 As Integer,
ByVal FillPattern4 As Integer,
ByVal FillPattern5 As Integer,
ByVal FillPattern6 As Integer,
ByVal FillPattern7 As Integer,
ByVal FillPattern8 As Integer,
ByVal BorderStyle1 As Integer,
ByVal BorderStyle2 As Integer,
ByVal BorderStyle3 As Integer,
ByVal BorderStyle4 As Integer,
ByVal BorderStyle5 As Integer,
ByVal BorderStyle6 As Integer,
ByVal BorderStyle7 As Integer,
ByVal BorderStyle8 As Integer,
ByVal BorderPattern1 As Integer,
ByVal BorderPattern2 As Integer,
ByVal BorderPattern3 As Integer,
ByVal BorderPattern4 As Integer,
ByVal BorderPattern5 As Integer,
ByVal BorderPattern6 As Integer,
ByVal BorderPattern7 As Integer,
ByVal BorderPattern8 As Integer,
ByVal BorderColor1 As Color,
ByVal BorderColor2 As Color,
ByVal BorderColor3 As Color,
ByVal BorderColor4 As Color,
ByVal BorderColor5 As Color,
ByVal BorderColor6 As Color,
ByVal BorderColor7 As Color,
ByVal BorderColor8 As Color,
ByVal FontColor1 As Color,
ByVal FontColor2 As Color,
ByVal FontColor3 As Color,
ByVal FontColor4 As Color,
ByVal FontColor5 As Color,
ByVal FontColor6 As Color,
ByVal FontColor7 As Color,
ByVal FontColor8 As Color)

        ' Set first so every fill, outline and the axis below are drawn anti-aliased. Outline
        ' edges can therefore spread by a pixel, which the 2 to 3 px offsets between the rings
        ' allow for.
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' p1 is the segment rectangle and is reassigned before every column. pb1 and pb2 are
        ' scratch outer and inner outlines, recalculated in each weight case, so no value carries
        ' over from one segment to the next.
        Dim p1 As Rectangle
        ' In every weight case pb1's top moves up by exactly the amount its height grows, 2 and 2
        ' or 3 and 3. Its bottom edge therefore always lands on p1's bottom edge, and an outer
        ' ring never reaches below its own segment.
        Dim pb1 As Rectangle
        ' pb2 works the same way in reverse. Its top moves down by 1 or 3 and its height shrinks
        ' by that same 1 or 3, so it also ends on p1's bottom edge. Its width loses 2 or 6, which
        ' insets both the left and the right side.
        Dim pb2 As Rectangle
        ' One fill brush per series. Each is assigned once and reused for all five columns of that
        ' series.
        Dim br1 As Brush
        ' br2 to br8 follow br1's rule, each with its own FillPattern and FillColor. br8 paints
        ' the top segment of all five columns, so it is the last fill each column receives.
        Dim br2 As Brush
        Dim br3 As Brush
        Dim br4 As Brush
        Dim br5 As Brush
        Dim br6 As Brush
        Dim br7 As Brush
        Dim br8 As Brush
        ' A new HatchStyle holds the enum value 0, which is HatchStyle.Horizontal. A style keeps
        ' that value whenever its pattern Select below matches nothing.
        Dim HchStl1 = New Drawing2D.HatchStyle
        ' Each of HchStl2 to HchStl8 is written only by its own Select below and read only if its
        ' own brush takes the hatch branch, so the eight styles never affect one another.
        Dim HchStl2 = New Drawing2D.HatchStyle
        Dim HchStl3 = New Drawing2D.HatchStyle
        Dim HchStl4 = New Drawing2D.HatchStyle
        Dim HchStl5 = New Drawing2D.HatchStyle
        Dim HchStl6 = New Drawing2D.HatchStyle
        Dim HchStl7 = New Drawing2D.HatchStyle
        Dim HchStl8 = New Drawing2D.HatchStyle

        ' Maps the Excel pattern of series 1 to a GDI+ hatch style, used only when the brush
        ' selection below takes its hatch branch. Most names map one to one, and
        ' xlPatternLargeGrid becomes Cross. The None and Solid cases assign nothing, so, like any
        ' unmatched value, they keep the starting style.
        Select Case FillPattern1
            ' Each Case compares FillPattern1 with an XlPattern member, so this table is keyed by
            ' the enum names. The brush If further down instead tests FillPattern1 against the
            ' literal numbers 0, -1 and 1, and the two tests are independent of each other.
            Case XlPattern.xlPatternDarkDown
                HchStl1 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl1 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl1 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl1 = Drawing2D.HatchStyle.DarkVertical
            ' The four Excel dash patterns map to the GDI+ Dashed styles of the same direction.
            ' For example, DashDown becomes DashedDownwardDiagonal and DashVertical becomes
            ' DashedVertical.
            Case XlPattern.xlPatternDashDown
                HchStl1 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl1 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl1 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl1 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl1 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl1 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl1 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl1 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl1 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl1 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl1 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl1 = Drawing2D.HatchStyle.LargeConfetti
            ' LargeGrid maps to Cross, while SmallGrid further down keeps the matching SmallGrid
            ' style, so the two grid sizes use differently named GDI+ styles.
            Case XlPattern.xlPatternLargeGrid
                HchStl1 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl1 = Drawing2D.HatchStyle.LightDownwardDiagonal
            ' LightHorizontal maps to NarrowHorizontal, and LightVertical below maps to
            ' NarrowVertical. LightDown and LightUp keep the Light diagonal styles.
            Case XlPattern.xlPatternLightHorizontal
                HchStl1 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl1 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl1 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl1 = Drawing2D.HatchStyle.OutlinedDiamond
            ' The twelve Percent cases, 05 through 90, each map to the GDI+ Percent style with the
            ' same number.
            Case XlPattern.xlPatternPercent05
                HchStl1 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl1 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl1 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl1 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl1 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl1 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl1 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl1 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl1 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl1 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl1 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl1 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl1 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl1 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl1 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl1 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl1 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl1 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl1 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl1 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl1 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl1 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl1 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl1 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl1 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl1 = Drawing2D.HatchStyle.ZigZag
            ' An empty Case still ends the search. A match here leaves the Select with HchStl1
            ' unchanged, exactly as if no case had matched at all.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping as for series 1. All eight tables must stay identical, or the same Excel
        ' pattern would preview differently depending on the series.
        Select Case FillPattern2
            ' HchStl2 is used only by br2's HatchBrush, and only when FillPattern2 is none of 0,
            ' -1 and 1.
            Case XlPattern.xlPatternDarkDown
                HchStl2 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl2 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl2 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl2 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl2 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl2 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl2 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl2 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl2 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl2 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl2 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl2 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl2 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl2 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl2 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl2 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                ' LargeGrid becomes Cross here too, as in the series 1 table.
                HchStl2 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl2 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl2 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl2 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl2 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl2 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl2 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl2 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl2 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl2 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl2 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl2 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl2 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl2 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl2 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl2 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl2 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl2 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl2 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl2 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl2 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl2 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl2 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl2 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl2 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl2 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl2 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl2 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl2 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl2 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl2 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl2 = Drawing2D.HatchStyle.ZigZag
            ' None and Solid leave HchStl2 at its starting style here as well.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 3. Keep it in step with the other seven tables.
        Select Case FillPattern3
            ' HchStl3 is read once, when br3 is built. All five series 3 segments then share that
            ' one brush.
            Case XlPattern.xlPatternDarkDown
                HchStl3 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl3 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl3 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl3 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl3 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl3 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl3 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl3 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl3 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl3 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl3 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl3 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl3 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl3 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl3 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl3 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl3 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl3 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl3 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl3 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl3 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl3 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl3 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl3 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl3 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl3 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl3 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl3 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl3 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl3 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl3 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl3 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl3 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl3 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl3 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl3 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl3 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl3 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl3 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl3 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl3 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl3 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl3 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl3 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl3 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl3 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl3 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl3 = Drawing2D.HatchStyle.ZigZag
            ' As in the other tables, these two names assign nothing to HchStl3.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 4. Keep it in step with the other seven tables.
        Select Case FillPattern4
            ' HchStl4 decides the hatch of the five series 4 segments, the fourth band up from the
            ' baseline in every column.
            Case XlPattern.xlPatternDarkDown
                HchStl4 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl4 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl4 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl4 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl4 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl4 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl4 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl4 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl4 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl4 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl4 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl4 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl4 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl4 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl4 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl4 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl4 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl4 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl4 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl4 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl4 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl4 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl4 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl4 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl4 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl4 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl4 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl4 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl4 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl4 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl4 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl4 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl4 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl4 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl4 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl4 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl4 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl4 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl4 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl4 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl4 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl4 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl4 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl4 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl4 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl4 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl4 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl4 = Drawing2D.HatchStyle.ZigZag
            ' No assignment for None or Solid in the series 4 table either.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 5. Keep it in step with the other seven tables.
        Select Case FillPattern5
            ' The series 5 table. Its result is used only if br5 takes the hatch branch.
            Case XlPattern.xlPatternDarkDown
                HchStl5 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl5 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl5 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl5 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl5 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl5 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl5 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl5 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl5 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl5 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl5 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl5 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl5 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl5 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl5 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl5 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl5 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl5 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl5 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl5 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl5 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl5 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl5 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl5 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl5 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl5 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl5 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl5 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl5 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl5 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl5 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl5 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl5 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl5 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl5 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl5 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl5 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl5 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl5 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl5 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl5 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl5 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl5 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl5 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl5 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl5 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl5 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl5 = Drawing2D.HatchStyle.ZigZag
            ' None and Solid fall through for series 5 as they do in every table.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 6. Keep it in step with the other seven tables.
        Select Case FillPattern6
            ' The series 6 table. Like the others, it is evaluated even when FillPattern6 later
            ' takes a solid branch, in which case its result is simply never read.
            Case XlPattern.xlPatternDarkDown
                HchStl6 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl6 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl6 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl6 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl6 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl6 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl6 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl6 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl6 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl6 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl6 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl6 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl6 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl6 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl6 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl6 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl6 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl6 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl6 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl6 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl6 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl6 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl6 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl6 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl6 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl6 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl6 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl6 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl6 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl6 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl6 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl6 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl6 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl6 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl6 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl6 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl6 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl6 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl6 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl6 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl6 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl6 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl6 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl6 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl6 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl6 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl6 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl6 = Drawing2D.HatchStyle.ZigZag
            ' Series 6 also keeps its starting style for None and Solid.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 7. Keep it in step with the other seven tables.
        Select Case FillPattern7
            ' The series 7 table. Its style fills the seventh band, just below the top segment of
            ' each column.
            Case XlPattern.xlPatternDarkDown
                HchStl7 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl7 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl7 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl7 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl7 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl7 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl7 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl7 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl7 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl7 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl7 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl7 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl7 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl7 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl7 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl7 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl7 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl7 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl7 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl7 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl7 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl7 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl7 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl7 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl7 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl7 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl7 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl7 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl7 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl7 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl7 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl7 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl7 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl7 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl7 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl7 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl7 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl7 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl7 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl7 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl7 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl7 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl7 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl7 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl7 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl7 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl7 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl7 = Drawing2D.HatchStyle.ZigZag
            ' Series 7: None and Solid assign nothing here.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Same mapping for series 8. Keep it in step with the other seven tables.
        Select Case FillPattern8
            ' The series 8 table. Its style fills the top segment of every column, the last band
            ' painted.
            Case XlPattern.xlPatternDarkDown
                HchStl8 = Drawing2D.HatchStyle.DarkDownwardDiagonal
            Case XlPattern.xlPatternDarkHorizontal
                HchStl8 = Drawing2D.HatchStyle.DarkHorizontal
            Case XlPattern.xlPatternDarkUp
                HchStl8 = Drawing2D.HatchStyle.DarkUpwardDiagonal
            Case XlPattern.xlPatternDarkVertical
                HchStl8 = Drawing2D.HatchStyle.DarkVertical
            Case XlPattern.xlPatternDashDown
                HchStl8 = Drawing2D.HatchStyle.DashedDownwardDiagonal
            Case XlPattern.xlPatternDashHorizontal
                HchStl8 = Drawing2D.HatchStyle.DashedHorizontal
            Case XlPattern.xlPatternDashUp
                HchStl8 = Drawing2D.HatchStyle.DashedUpwardDiagonal
            Case XlPattern.xlPatternDashVertical
                HchStl8 = Drawing2D.HatchStyle.DashedVertical
            Case XlPattern.xlPatternDiagonalBrick
                HchStl8 = Drawing2D.HatchStyle.DiagonalBrick
            Case XlPattern.xlPatternDivot
                HchStl8 = Drawing2D.HatchStyle.Divot
            Case XlPattern.xlPatternDottedDiamond
                HchStl8 = Drawing2D.HatchStyle.DottedDiamond
            Case XlPattern.xlPatternDottedGrid
                HchStl8 = Drawing2D.HatchStyle.DottedGrid
            Case XlPattern.xlPatternHorizontal
                HchStl8 = Drawing2D.HatchStyle.Horizontal
            Case XlPattern.xlPatternHorizontalBrick
                HchStl8 = Drawing2D.HatchStyle.HorizontalBrick
            Case XlPattern.xlPatternLargeCheckerBoard
                HchStl8 = Drawing2D.HatchStyle.LargeCheckerBoard
            Case XlPattern.xlPatternLargeConfetti
                HchStl8 = Drawing2D.HatchStyle.LargeConfetti
            Case XlPattern.xlPatternLargeGrid
                HchStl8 = Drawing2D.HatchStyle.Cross
            Case XlPattern.xlPatternLightDown
                HchStl8 = Drawing2D.HatchStyle.LightDownwardDiagonal
            Case XlPattern.xlPatternLightHorizontal
                HchStl8 = Drawing2D.HatchStyle.NarrowHorizontal
            Case XlPattern.xlPatternLightUp
                HchStl8 = Drawing2D.HatchStyle.LightUpwardDiagonal
            Case XlPattern.xlPatternLightVertical
                HchStl8 = Drawing2D.HatchStyle.NarrowVertical
            Case XlPattern.xlPatternOutlinedDiamond
                HchStl8 = Drawing2D.HatchStyle.OutlinedDiamond
            Case XlPattern.xlPatternPercent05
                HchStl8 = Drawing2D.HatchStyle.Percent05
            Case XlPattern.xlPatternPercent10
                HchStl8 = Drawing2D.HatchStyle.Percent10
            Case XlPattern.xlPatternPercent20
                HchStl8 = Drawing2D.HatchStyle.Percent20
            Case XlPattern.xlPatternPercent25
                HchStl8 = Drawing2D.HatchStyle.Percent25
            Case XlPattern.xlPatternPercent30
                HchStl8 = Drawing2D.HatchStyle.Percent30
            Case XlPattern.xlPatternPercent40
                HchStl8 = Drawing2D.HatchStyle.Percent40
            Case XlPattern.xlPatternPercent50
                HchStl8 = Drawing2D.HatchStyle.Percent50
            Case XlPattern.xlPatternPercent60
                HchStl8 = Drawing2D.HatchStyle.Percent60
            Case XlPattern.xlPatternPercent70
                HchStl8 = Drawing2D.HatchStyle.Percent70
            Case XlPattern.xlPatternPercent75
                HchStl8 = Drawing2D.HatchStyle.Percent75
            Case XlPattern.xlPatternPercent80
                HchStl8 = Drawing2D.HatchStyle.Percent80
            Case XlPattern.xlPatternPercent90
                HchStl8 = Drawing2D.HatchStyle.Percent90
            Case XlPattern.xlPatternPlaid
                HchStl8 = Drawing2D.HatchStyle.Plaid
            Case XlPattern.xlPatternShingle
                HchStl8 = Drawing2D.HatchStyle.Shingle
            Case XlPattern.xlPatternSmallCheckerBoard
                HchStl8 = Drawing2D.HatchStyle.SmallCheckerBoard
            Case XlPattern.xlPatternSmallConfetti
                HchStl8 = Drawing2D.HatchStyle.SmallConfetti
            Case XlPattern.xlPatternSmallGrid
                HchStl8 = Drawing2D.HatchStyle.SmallGrid
            Case XlPattern.xlPatternSolidDiamond
                HchStl8 = Drawing2D.HatchStyle.SolidDiamond
            Case XlPattern.xlPatternSphere
                HchStl8 = Drawing2D.HatchStyle.Sphere
            Case XlPattern.xlPatternTrellis
                HchStl8 = Drawing2D.HatchStyle.Trellis
            Case XlPattern.xlPatternVertical
                HchStl8 = Drawing2D.HatchStyle.Vertical
            Case XlPattern.xlPatternWave
                HchStl8 = Drawing2D.HatchStyle.Wave
            Case XlPattern.xlPatternWeave
                HchStl8 = Drawing2D.HatchStyle.Weave
            Case XlPattern.xlPatternWideDownwardDiagonal
                HchStl8 = Drawing2D.HatchStyle.WideDownwardDiagonal
            Case XlPattern.xlPatternWideUpwardDiagonal
                HchStl8 = Drawing2D.HatchStyle.WideUpwardDiagonal
            Case XlPattern.xlPatternZigZag
                HchStl8 = Drawing2D.HatchStyle.ZigZag
            ' The last table ends like the others. None and Solid leave HchStl8 as it started.
            Case XlPattern.xlPatternNone
            Case XlPattern.xlPatternSolid
        End Select

        ' Each series gets three pens in its border colour. Pen 1 is 2 px and pen 2 is 1 px, used
        ' by the Thin to TwoThick weights. Pen 3 is used only by Hairline, and its width may
        ' change below. The pens are created before the dash styles are set, so each starts solid.
        Dim bp11 = New Pen(BorderColor1, 2)
        ' bp12 is the 1 px pen. It draws both rings for Thin, the inner ring for Medium, the outer
        ' ring for Thick, and the outer and inner rings for TwoThick.
        Dim bp12 = New Pen(BorderColor1, 1)
        ' bp13 is drawn only by the Hairline case, directly on p1. Of the three pens, it is the
        ' only one whose width the border-pattern Select can change.
        Dim bp13 = New Pen(BorderColor1, 1)

        ' Series 2 pens, in the same roles as series 1: pen 1 is 2 px, pen 2 is 1 px, pen 3 is the
        ' hairline pen.
        Dim bp21 = New Pen(BorderColor2, 2)
        ' bp21 plays bp11's role for the five series 2 segments: Medium outer ring, Thick inner
        ' ring and TwoThick middle ring.
        Dim bp22 = New Pen(BorderColor2, 1)
        ' bp23 starts at 1 px and becomes 2 px only if BorderPattern2 matches one of the four
        ' dashed cases.
        Dim bp23 = New Pen(BorderColor2, 1)

        ' Series 3 pens, in the same roles as series 1.
        Dim bp31 = New Pen(BorderColor3, 2)
        ' Series 3 to 8 create their pens in the same order and widths. For every series n, pen n1
        ' is 2 px and pen n2 is 1 px, and the outline code depends on that pairing.
        Dim bp32 = New Pen(BorderColor3, 1)
        Dim bp33 = New Pen(BorderColor3, 1)

        ' Series 4 pens, in the same roles as series 1.
        Dim bp41 = New Pen(BorderColor4, 2)
        Dim bp42 = New Pen(BorderColor4, 1)
        Dim bp43 = New Pen(BorderColor4, 1)

        ' Series 5 pens, in the same roles as series 1.
        Dim bp51 = New Pen(BorderColor5, 2)
        Dim bp52 = New Pen(BorderColor5, 1)
        Dim bp53 = New Pen(BorderColor5, 1)

        ' Series 6 pens, in the same roles as series 1.
        Dim bp61 = New Pen(BorderColor6, 2)
        Dim bp62 = New Pen(BorderColor6, 1)
        Dim bp63 = New Pen(BorderColor6, 1)

        ' Series 7 pens, in the same roles as series 1.
        Dim bp71 = New Pen(BorderColor7, 2)
        Dim bp72 = New Pen(BorderColor7, 1)
        Dim bp73 = New Pen(BorderColor7, 1)

        ' Series 8 pens, in the same roles as series 1.
        Dim bp81 = New Pen(BorderColor8, 2)
        ' bp82 draws both Thin rings of every series 8 segment, including the outer ring's top
        ' edge above Pos.Y-220, which no later fill covers.
        Dim bp82 = New Pen(BorderColor8, 1)
        Dim bp83 = New Pen(BorderColor8, 1)

        ' Pattern values 0 and -1 give a solid brush in the fill colour, and 1 gives plain white.
        ' Every other value gives a hatch brush with the fill colour on a white background. Every
        ' branch assigns br1, so it is never Nothing when the segments are painted.
        If FillPattern1 = 0 Or FillPattern1 = -1 Then 'Solid
            ' In the solid branch HchStl1 is never read, so whatever the pattern table assigned to
            ' it is discarded.
            br1 = New SolidBrush(FillColor1)
        ElseIf FillPattern1 = 1 Then
            ' This white brush ignores FillColor1, so for this value the series colour does not
            ' show in the preview.
            br1 = New SolidBrush(Color.White)
        Else 'Pattern
            ' The hatch style comes from the mapping above. A value with no case there is drawn as
            ' HatchStyle.Horizontal.
            br1 = New Drawing2D.HatchBrush(HchStl1, FillColor1, Color.White)
        End If

        ' Same brush rule as for series 1, applied to series 2.
        If FillPattern2 = 0 Or FillPattern2 = -1 Then 'Solid
            ' In the series 2 solid case, all five series 2 segments take FillColor2 unchanged.
            br2 = New SolidBrush(FillColor2)
        ElseIf FillPattern2 = 1 Then
            br2 = New SolidBrush(Color.White)
        Else 'Pattern
            ' HatchStyle is an enum and is passed by value. br2 keeps the style HchStl2 had at
            ' this moment, and any later change to HchStl2 would not alter the brush.
            br2 = New Drawing2D.HatchBrush(HchStl2, FillColor2, Color.White)
        End If

        ' Same brush rule, applied to series 3.
        If FillPattern3 = 0 Or FillPattern3 = -1 Then 'Solid
            br3 = New SolidBrush(FillColor3)
        ElseIf FillPattern3 = 1 Then
            br3 = New SolidBrush(Color.White)
        Else 'Pattern
            ' For example, if FillPattern3 matched xlPatternPercent50 above and reaches this
            ' branch, br3 draws a Percent50 hatch in FillColor3 over white.
            br3 = New Drawing2D.HatchBrush(HchStl3, FillColor3, Color.White)
        End If

        ' Same brush rule, applied to series 4.
        If FillPattern4 = 0 Or FillPattern4 = -1 Then 'Solid
            br4 = New SolidBrush(FillColor4)
        ElseIf FillPattern4 = 1 Then
            br4 = New SolidBrush(Color.White)
        Else 'Pattern
            ' The hatch background is always Color.White. The gaps in any pattern therefore show
            ' white, not whatever lies under the preview.
            br4 = New Drawing2D.HatchBrush(HchStl4, FillColor4, Color.White)
        End If

        ' Same brush rule, applied to series 5.
        If FillPattern5 = 0 Or FillPattern5 = -1 Then 'Solid
            br5 = New SolidBrush(FillColor5)
        ElseIf FillPattern5 = 1 Then
            br5 = New SolidBrush(Color.White)
        Else 'Pattern
            ' br5, like every fill brush, is chosen without looking at BorderStyle5, because fill
            ' and outline are decided independently.
            br5 = New Drawing2D.HatchBrush(HchStl5, FillColor5, Color.White)
        End If

        ' Same brush rule, applied to series 6.
        If FillPattern6 = 0 Or FillPattern6 = -1 Then 'Solid
            br6 = New SolidBrush(FillColor6)
        ElseIf FillPattern6 = 1 Then
            br6 = New SolidBrush(Color.White)
        Else 'Pattern
            ' br6 is built whatever BorderStyle6 is. A series with no matching weight is still
            ' filled.
            br6 = New Drawing2D.HatchBrush(HchStl6, FillColor6, Color.White)
        End If

        ' Same brush rule, applied to series 7.
        If FillPattern7 = 0 Or FillPattern7 = -1 Then 'Solid
            br7 = New SolidBrush(FillColor7)
        ElseIf FillPattern7 = 1 Then
            br7 = New SolidBrush(Color.White)
        Else 'Pattern
            ' br7 fills the five series 7 segments, whose heights are 35, 25, 30, 30 and 30 px
            ' across the columns.
            br7 = New Drawing2D.HatchBrush(HchStl7, FillColor7, Color.White)
        End If

        ' Same brush rule, applied to series 8.
        If FillPattern8 = 0 Or FillPattern8 = -1 Then 'Solid
            br8 = New SolidBrush(FillColor8)
        ElseIf FillPattern8 = 1 Then
            br8 = New SolidBrush(Color.White)
        Else 'Pattern
            ' br8 fills the top segments, which are 35, 45, 50, 35 and 40 px high across the
            ' columns.
            br8 = New Drawing2D.HatchBrush(HchStl8, FillColor8, Color.White)
        End If

        ' Applies the Excel line style of series 1 to all three of its pens, so every outline of
        ' every weight has the same dash. Only pen 3 changes width: 1 px for continuous and 2 px
        ' for the four dashed styles. Any other line style leaves all three pens solid, with pen 3
        ' at 1 px.
        Select Case BorderPattern1
            ' Solid here repeats the pens' starting dash. xlContinuous therefore ends with the
            ' same three pens as an unmatched value, with pen 3 at 1 px.
            Case XlLineStyle.xlContinuous
                bp11.DashStyle = Drawing2D.DashStyle.Solid
                bp12.DashStyle = Drawing2D.DashStyle.Solid
                bp13.DashStyle = Drawing2D.DashStyle.Solid
                ' Setting the width here, as well as the dash, means each case fully decides pen 3
                ' rather than relying on its starting width.
                bp13.Width = 1
            ' GDI+ scales dash and gap lengths by pen width. The dots of 2 px bp11 are twice as
            ' long as those of 1 px bp12, so the two rings of a Medium or Thick outline show
            ' different rhythms.
            Case XlLineStyle.xlDot
                bp11.DashStyle = Drawing2D.DashStyle.Dot
                bp12.DashStyle = Drawing2D.DashStyle.Dot
                bp13.DashStyle = Drawing2D.DashStyle.Dot
                ' Dashed hairlines are drawn 2 px wide. Pens 1 and 2 keep their widths of 2 px and
                ' 1 px.
                bp13.Width = 2
            ' The same scaling applies to Dash. bp13, widened to 2 px, gets dashes twice as long
            ' as it would have at 1 px.
            Case XlLineStyle.xlDash
                bp11.DashStyle = Drawing2D.DashStyle.Dash
                bp12.DashStyle = Drawing2D.DashStyle.Dash
                bp13.DashStyle = Drawing2D.DashStyle.Dash
                bp13.Width = 2
            ' DashDot is applied to all three pens alike. Only bp13 also changes width.
            Case XlLineStyle.xlDashDot
                bp11.DashStyle = Drawing2D.DashStyle.DashDot
                bp12.DashStyle = Drawing2D.DashStyle.DashDot
                bp13.DashStyle = Drawing2D.DashStyle.DashDot
                bp13.Width = 2
            ' DashDotDot is the last dashed style handled. Any line style beyond these five leaves
            ' the pens as created.
            Case XlLineStyle.xlDashDotDot
                bp11.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp12.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp13.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp13.Width = 2
        End Select
        ' Same dash rule for series 2. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern2
            ' This mirrors series 1. For example, xlDot leaves bp21 at 2 px and bp22 at 1 px, both
            ' dotted, and widens bp23 to 2 px.
            Case XlLineStyle.xlContinuous
                bp21.DashStyle = Drawing2D.DashStyle.Solid
                bp22.DashStyle = Drawing2D.DashStyle.Solid
                bp23.DashStyle = Drawing2D.DashStyle.Solid
                bp23.Width = 1
            Case XlLineStyle.xlDot
                bp21.DashStyle = Drawing2D.DashStyle.Dot
                bp22.DashStyle = Drawing2D.DashStyle.Dot
                bp23.DashStyle = Drawing2D.DashStyle.Dot
                bp23.Width = 2
            Case XlLineStyle.xlDash
                bp21.DashStyle = Drawing2D.DashStyle.Dash
                bp22.DashStyle = Drawing2D.DashStyle.Dash
                bp23.DashStyle = Drawing2D.DashStyle.Dash
                bp23.Width = 2
            Case XlLineStyle.xlDashDot
                bp21.DashStyle = Drawing2D.DashStyle.DashDot
                bp22.DashStyle = Drawing2D.DashStyle.DashDot
                bp23.DashStyle = Drawing2D.DashStyle.DashDot
                bp23.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp21.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp22.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp23.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp23.Width = 2
        End Select
        ' Same dash rule for series 3. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern3
            ' Series 3 follows the same rule. Whatever the style, bp31 keeps 2 px and bp32 keeps 1
            ' px.
            Case XlLineStyle.xlContinuous
                bp31.DashStyle = Drawing2D.DashStyle.Solid
                bp32.DashStyle = Drawing2D.DashStyle.Solid
                bp33.DashStyle = Drawing2D.DashStyle.Solid
                bp33.Width = 1
            Case XlLineStyle.xlDot
                bp31.DashStyle = Drawing2D.DashStyle.Dot
                bp32.DashStyle = Drawing2D.DashStyle.Dot
                bp33.DashStyle = Drawing2D.DashStyle.Dot
                bp33.Width = 2
            Case XlLineStyle.xlDash
                bp31.DashStyle = Drawing2D.DashStyle.Dash
                bp32.DashStyle = Drawing2D.DashStyle.Dash
                bp33.DashStyle = Drawing2D.DashStyle.Dash
                bp33.Width = 2
            Case XlLineStyle.xlDashDot
                bp31.DashStyle = Drawing2D.DashStyle.DashDot
                bp32.DashStyle = Drawing2D.DashStyle.DashDot
                bp33.DashStyle = Drawing2D.DashStyle.DashDot
                bp33.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp31.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp32.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp33.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp33.Width = 2
        End Select
        ' Same dash rule for series 4. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern4
            ' For series 4, a continuous border yields three solid pens of 2, 1 and 1 px.
            Case XlLineStyle.xlContinuous
                bp41.DashStyle = Drawing2D.DashStyle.Solid
                bp42.DashStyle = Drawing2D.DashStyle.Solid
                bp43.DashStyle = Drawing2D.DashStyle.Solid
                bp43.Width = 1
            Case XlLineStyle.xlDot
                bp41.DashStyle = Drawing2D.DashStyle.Dot
                bp42.DashStyle = Drawing2D.DashStyle.Dot
                bp43.DashStyle = Drawing2D.DashStyle.Dot
                bp43.Width = 2
            Case XlLineStyle.xlDash
                bp41.DashStyle = Drawing2D.DashStyle.Dash
                bp42.DashStyle = Drawing2D.DashStyle.Dash
                bp43.DashStyle = Drawing2D.DashStyle.Dash
                bp43.Width = 2
            Case XlLineStyle.xlDashDot
                bp41.DashStyle = Drawing2D.DashStyle.DashDot
                bp42.DashStyle = Drawing2D.DashStyle.DashDot
                bp43.DashStyle = Drawing2D.DashStyle.DashDot
                bp43.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp41.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp42.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp43.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp43.Width = 2
        End Select
        ' Same dash rule for series 5. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern5
            ' For series 5, a dashed style leaves its pens at 2, 1 and 2 px.
            Case XlLineStyle.xlContinuous
                bp51.DashStyle = Drawing2D.DashStyle.Solid
                bp52.DashStyle = Drawing2D.DashStyle.Solid
                bp53.DashStyle = Drawing2D.DashStyle.Solid
                bp53.Width = 1
            Case XlLineStyle.xlDot
                bp51.DashStyle = Drawing2D.DashStyle.Dot
                bp52.DashStyle = Drawing2D.DashStyle.Dot
                bp53.DashStyle = Drawing2D.DashStyle.Dot
                bp53.Width = 2
            Case XlLineStyle.xlDash
                bp51.DashStyle = Drawing2D.DashStyle.Dash
                bp52.DashStyle = Drawing2D.DashStyle.Dash
                bp53.DashStyle = Drawing2D.DashStyle.Dash
                bp53.Width = 2
            Case XlLineStyle.xlDashDot
                bp51.DashStyle = Drawing2D.DashStyle.DashDot
                bp52.DashStyle = Drawing2D.DashStyle.DashDot
                bp53.DashStyle = Drawing2D.DashStyle.DashDot
                bp53.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp51.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp52.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp53.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp53.Width = 2
        End Select
        ' Same dash rule for series 6. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern6
            ' Series 6 uses the same five cases, acting only on bp61 to bp63.
            Case XlLineStyle.xlContinuous
                bp61.DashStyle = Drawing2D.DashStyle.Solid
                bp62.DashStyle = Drawing2D.DashStyle.Solid
                bp63.DashStyle = Drawing2D.DashStyle.Solid
                bp63.Width = 1
            Case XlLineStyle.xlDot
                bp61.DashStyle = Drawing2D.DashStyle.Dot
                bp62.DashStyle = Drawing2D.DashStyle.Dot
                bp63.DashStyle = Drawing2D.DashStyle.Dot
                bp63.Width = 2
            Case XlLineStyle.xlDash
                bp61.DashStyle = Drawing2D.DashStyle.Dash
                bp62.DashStyle = Drawing2D.DashStyle.Dash
                bp63.DashStyle = Drawing2D.DashStyle.Dash
                bp63.Width = 2
            Case XlLineStyle.xlDashDot
                bp61.DashStyle = Drawing2D.DashStyle.DashDot
                bp62.DashStyle = Drawing2D.DashStyle.DashDot
                bp63.DashStyle = Drawing2D.DashStyle.DashDot
                bp63.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp61.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp62.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp63.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp63.Width = 2
        End Select
        ' Same dash rule for series 7. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern7
            ' Series 7 uses the same five cases, acting only on bp71 to bp73.
            Case XlLineStyle.xlContinuous
                bp71.DashStyle = Drawing2D.DashStyle.Solid
                bp72.DashStyle = Drawing2D.DashStyle.Solid
                bp73.DashStyle = Drawing2D.DashStyle.Solid
                bp73.Width = 1
            Case XlLineStyle.xlDot
                bp71.DashStyle = Drawing2D.DashStyle.Dot
                bp72.DashStyle = Drawing2D.DashStyle.Dot
                bp73.DashStyle = Drawing2D.DashStyle.Dot
                bp73.Width = 2
            Case XlLineStyle.xlDash
                bp71.DashStyle = Drawing2D.DashStyle.Dash
                bp72.DashStyle = Drawing2D.DashStyle.Dash
                bp73.DashStyle = Drawing2D.DashStyle.Dash
                bp73.Width = 2
            Case XlLineStyle.xlDashDot
                bp71.DashStyle = Drawing2D.DashStyle.DashDot
                bp72.DashStyle = Drawing2D.DashStyle.DashDot
                bp73.DashStyle = Drawing2D.DashStyle.DashDot
                bp73.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp71.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp72.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp73.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp73.Width = 2
        End Select
        ' Same dash rule for series 8. Pen 3 is 1 px when continuous and 2 px when dashed.
        Select Case BorderPattern8
            ' For series 8, these pens also draw the outermost rings at the top of the preview.
            Case XlLineStyle.xlContinuous
                bp81.DashStyle = Drawing2D.DashStyle.Solid
                bp82.DashStyle = Drawing2D.DashStyle.Solid
                bp83.DashStyle = Drawing2D.DashStyle.Solid
                bp83.Width = 1
            Case XlLineStyle.xlDot
                bp81.DashStyle = Drawing2D.DashStyle.Dot
                bp82.DashStyle = Drawing2D.DashStyle.Dot
                bp83.DashStyle = Drawing2D.DashStyle.Dot
                bp83.Width = 2
            Case XlLineStyle.xlDash
                bp81.DashStyle = Drawing2D.DashStyle.Dash
                bp82.DashStyle = Drawing2D.DashStyle.Dash
                bp83.DashStyle = Drawing2D.DashStyle.Dash
                bp83.Width = 2
            Case XlLineStyle.xlDashDot
                bp81.DashStyle = Drawing2D.DashStyle.DashDot
                bp82.DashStyle = Drawing2D.DashStyle.DashDot
                bp83.DashStyle = Drawing2D.DashStyle.DashDot
                bp83.Width = 2
            Case XlLineStyle.xlDashDotDot
                bp81.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp82.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp83.DashStyle = Drawing2D.DashStyle.DashDotDot
                bp83.Width = 2
        End Select

        ' The label colour is read from the same saved settings as the label font.
        Dim FontColor As Color = My.Settings.StyleActiveFontDLabelsColor
        ' Only the face name and the style flags of the saved label font are used. Its size is
        ' replaced by the fixed 10 pt below.
        Dim FontName As String = My.Settings.StyleActiveFontDLabelsFont.Name
        ' Each flag is read separately from the saved font so the style can be rebuilt on a new 10
        ' pt font.
        Dim FontBold As Boolean = My.Settings.StyleActiveFontDLabelsFont.Bold
        ' Italic, Underline and Strikeout are read the same way as Bold. Together the four
        ' Booleans fully decide FntStyle in the tree below.
        Dim FontItalic As Boolean = My.Settings.StyleActiveFontDLabelsFont.Italic
        Dim FontUnderline As Boolean = My.Settings.StyleActiveFontDLabelsFont.Underline
        Dim FontStrikeout As Boolean = My.Settings.StyleActiveFontDLabelsFont.Strikeout
        ' Builds the label style from the four saved flags. The FontStyle flags are separate bits,
        ' so adding them gives the same value as Or. For example, Bold + Underline = 1 + 4 = 5.
        ' All sixteen branches follow this rule, and none set is Regular.
        Dim FntStyle As System.Drawing.FontStyle
        ' The tree tests Bold, then Italic, then Underline, then Strikeout. Each of the sixteen
        ' combinations reaches exactly one leaf, so FntStyle is always assigned.
        If FontBold Then
            If FontItalic Then
                If FontUnderline Then
                    If FontStrikeout Then
                        ' With all four flags set: 1 + 2 + 4 + 8 = 15.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Italic + Drawing.FontStyle.Underline + Drawing.FontStyle.Strikeout
                    Else
                        ' Bold, Italic and Underline: 1 + 2 + 4 = 7.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Italic + Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        ' Bold, Italic and Strikeout: 1 + 2 + 8 = 11.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Italic + Drawing.FontStyle.Strikeout
                    Else
                        ' Bold and Italic only: 1 + 2 = 3.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Italic
                    End If
                End If
            Else
                If FontUnderline Then
                    If FontStrikeout Then
                        ' Bold, Underline and Strikeout: 1 + 4 + 8 = 13.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Underline + Drawing.FontStyle.Strikeout
                    Else
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        ' Bold and Strikeout: 1 + 8 = 9.
                        FntStyle = Drawing.FontStyle.Bold + Drawing.FontStyle.Strikeout
                    Else
                        ' Bold alone: 1.
                        FntStyle = Drawing.FontStyle.Bold
                    End If
                End If
            End If
        Else
            ' This is the subtree for Bold off. Each leaf below has the same sum as its
            ' counterpart above, minus the Bold bit of 1.
            If FontItalic Then
                If FontUnderline Then
                    If FontStrikeout Then
                        ' Italic, Underline and Strikeout: 2 + 4 + 8 = 14.
                        FntStyle = Drawing.FontStyle.Italic + Drawing.FontStyle.Underline + Drawing.FontStyle.Strikeout
                    Else
                        ' Italic and Underline: 2 + 4 = 6.
                        FntStyle = Drawing.FontStyle.Italic + Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        ' Italic and Strikeout: 2 + 8 = 10.
                        FntStyle = Drawing.FontStyle.Italic + Drawing.FontStyle.Strikeout
                    Else
                        ' Italic alone: 2.
                        FntStyle = Drawing.FontStyle.Italic
                    End If
                End If
            Else
                If FontUnderline Then
                    If FontStrikeout Then
                        ' Underline and Strikeout: 4 + 8 = 12.
                        FntStyle = Drawing.FontStyle.Underline + Drawing.FontStyle.Strikeout
                    Else
                        ' Underline alone: 4.
                        FntStyle = Drawing.FontStyle.Underline
                    End If
                Else
                    If FontStrikeout Then
                        ' Strikeout alone: 8.
                        FntStyle = Drawing.FontStyle.Strikeout
                    Else
                        ' No flag set gives Regular, value 0.
                        FntStyle = Drawing.FontStyle.Regular
                    End If
                End If
            End If
        End If
        ' The label font is always 10 pt before being passed with DPI to VELBENO_DPI.DPI_SetFont. A
        ' large saved size therefore cannot push labels out of segments only 20 px high.
        Dim f0 As Font = New Font(FontName, 10, FntStyle)
        ' Every DrawString below uses f1. f0 serves only as the input to this call, and both are
        ' disposed right after the last label.
        Dim f1 As Font = VELBENO_DPI.DPI_SetFont(f0, DPI)
        ' Label brush n takes label colour n, so every series' labels can differ from those of the
        ' other series.
        Dim br11 = New SolidBrush(FontColor1)
        ' br12 draws the five series 2 labels, dl16 to dl110, in FontColor2.
        Dim br12 = New SolidBrush(FontColor2)
        ' br13 draws dl111 to dl115, the series 3 labels.
        Dim br13 = New SolidBrush(FontColor3)
        ' br14 draws dl116 to dl120, the series 4 labels.
        Dim br14 = New SolidBrush(FontColor4)
        ' br15 draws dl121 to dl125, the series 5 labels.
        Dim br15 = New SolidBrush(FontColor5)
        ' br16 draws dl126 to dl130, the series 6 labels.
        Dim br16 = New SolidBrush(FontColor6)
        ' br17 draws dl131 to dl135, the series 7 labels.
        Dim br17 = New SolidBrush(FontColor7)
        ' br18 draws dl136 to dl140, the series 8 labels at the top of each column.
        Dim br18 = New SolidBrush(FontColor8)

        ' A default StringFormat aligns near in both directions, so each DrawString point below is
        ' the top-left of its text.
        Dim sf As StringFormat = New StringFormat

        ' Label strings are fixed and are not computed from the segment heights. Each one is named
        ' dl1 followed by (series-1)*5+column. For example, dl118 is series 4, column 3. In every
        ' column the eight labels add up to exactly 100%. Column 1 is 10+14+10+14+10+14+14+14 and
        ' column 3 is 10+18+10+10+10+10+13+19. Editing one label without balancing another in the
        ' same column breaks that total.
        Dim dl11 As String = "10%"
        ' dl12 is series 1, column 2. Column 2 totals 16+10+10+16+10+10+12+16 = 100, across dl12,
        ' dl17, dl112, dl117, dl122, dl127, dl132 and dl137.
        Dim dl12 As String = "16%"
        Dim dl13 As String = "10%"
        ' dl14 is series 1, column 4. Column 4 totals 14+11+11+12+12+12+14+14 = 100.
        Dim dl14 As String = "14%"
        ' dl15 is series 1, column 5. Column 5 totals 10+13+10+15+10+10+16+16 = 100.
        Dim dl15 As String = "10%"
        ' dl16 opens series 2, since (2-1)*5+1 = 6. Series 2 runs from dl16 to dl110.
        Dim dl16 As String = "14%"
        Dim dl17 As String = "10%"
        Dim dl18 As String = "18%"
        Dim dl19 As String = "11%"
        Dim dl110 As String = "13%"
        ' dl111 is series 3, column 1, since (3-1)*5+1 = 11.
        Dim dl111 As String = "10%"
        Dim dl112 As String = "10%"
        Dim dl113 As String = "10%"
        Dim dl114 As String = "11%"
        Dim dl115 As String = "10%"
        ' dl116 is series 4, column 1, since (4-1)*5+1 = 16.
        Dim dl116 As String = "14%"
        Dim dl117 As String = "16%"
        Dim dl118 As String = "10%"
        Dim dl119 As String = "12%"
        Dim dl120 As String = "15%"
        ' dl121 is series 5, column 1, since (5-1)*5+1 = 21.
        Dim dl121 As String = "10%"
        Dim dl122 As String = "10%"
        Dim dl123 As String = "10%"
        Dim dl124 As String = "12%"
        Dim dl125 As String = "10%"
        ' dl126 is series 6, column 1, since (6-1)*5+1 = 26.
        Dim dl126 As String = "14%"
        Dim dl127 As String = "10%"
        Dim dl128 As String = "10%"
        Dim dl129 As String = "12%"
        Dim dl130 As String = "10%"
        ' dl131 is series 7, column 1, since (7-1)*5+1 = 31.
        Dim dl131 As String = "14%"
        Dim dl132 As String = "12%"
        Dim dl133 As String = "13%"
        Dim dl134 As String = "14%"
        Dim dl135 As String = "16%"
        ' dl136 is series 8, column 1, since (8-1)*5+1 = 36. dl140, series 8 column 5, is the last
        ' label.
        Dim dl136 As String = "14%"
        Dim dl137 As String = "16%"
        Dim dl138 As String = "19%"
        Dim dl139 As String = "14%"
        Dim dl140 As String = "16%"

        'Row1
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 20, 30, 20)
        ' Each segment is filled before its outline is drawn, so the outline lies on top of the
        ' fill. The 10 px gap between columns (X+45 to X+55) keeps neighbouring outlines apart. A
        ' Thin outline reaches X+47 and a TwoThick one reaches X+48, while the next column's
        ' outlines start no further left than X+52.
        g.FillRectangle(br1, p1)
        ' The outline depends only on the XlBorderWeight of series 1. Any other weight value
        ' matches no case, so the segment is filled but no outline is drawn. The same Select is
        ' repeated for all five columns of the series, so a change to one weight's drawing must be
        ' made in all five.
        Select Case BorderStyle1
            Case XlBorderWeight.xlHairline
                ' Hairline draws a single outline on the segment edge with pen 3 of the series.
                ' That pen is 1 px for continuous or unmatched border patterns and 2 px for every
                ' dashed pattern, as set in the border-pattern blocks.
                g.DrawRectangle(bp13, p1)
            Case XlBorderWeight.xlThin
                ' Thin, Medium and Thick share one geometry. The outer rectangle grows by 2 px to
                ' the left, right and top, and the inner one shrinks by 1 px on those sides. Both
                ' keep the segment's bottom edge. For series 1 column 1, p1 is (X+15, Y-20, 30,
                ' 20). The outer is (X+13, Y-22, 34, 22), reaching X+47 and Y. The inner is (X+16,
                ' Y-19, 28, 19), reaching X+44 and Y.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                ' For this 30x20 segment, the inner rectangle's height of 19 plus its top of Y-19
                ' brings it back to Y, the segment's bottom.
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                ' Thin draws both rings with bp12. Both are therefore 1 px, and Thin differs from
                ' Medium and Thick only in which pen each ring uses.
                g.DrawRectangle(bp12, pb1)
                ' The inner ring runs 1 px inside the fill's left, top and right edges, so it is
                ' painted over fill pixels and not beside them.
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlMedium
                ' Medium draws a 2 px outer and a 1 px inner outline. Thick reverses these widths,
                ' so the two weights differ only in which ring is heavier.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                ' Medium reuses exactly the Thin rectangles, so switching between the two weights
                ' never moves an outline.
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                ' The 2 px outer ring is centred 2 px outside the fill, leaving about a pixel of
                ' background between the heavy line and the fill.
                g.DrawRectangle(bp11, pb1)
                ' The Medium inner ring is the same 1 px ring that Thin draws.
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlThick
                ' Thick draws a 1 px outer and a 2 px inner outline. The inner pen is centred on a
                ' path 1 px inside the segment, so it covers the fill's outermost pixels.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                ' Thick draws its outer ring with 1 px bp12, so from outside it looks like Thin
                ' and differs only on the inner side.
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, pb2)
            Case XlBorderWeight.xlTwoThick
                ' TwoThick draws three outlines: a 1 px outer one grown by 3 px, a 2 px one on the
                ' segment edge itself, and a 1 px inner one shrunk by 3 px. Bottom edges again
                ' stay on the segment's bottom. For a 30x20 segment the inner rectangle is 24x17.
                ' A segment less than 4 px high or 7 px wide would give an inner rectangle with no
                ' area.
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 20 - 3, 30 + 6, 20 + 3)
                ' The inner TwoThick rectangle keeps its bottom on the segment's bottom edge. Its
                ' 3 px inset applies only to the left, right and top.
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                ' For this segment the outer ring is (X+12, Y-23, 36, 23): left X+12, right X+48,
                ' top Y-23 and bottom Y.
                g.DrawRectangle(bp12, pb1)
                ' The middle outline uses the segment rectangle itself. It is drawn between the
                ' two thin ones, and its 2 px pen is centred on the segment edge.
                g.DrawRectangle(bp11, p1)
                ' The inner ring is (X+18, Y-17, 24, 17), 3 px inside the middle ring on the left,
                ' top and right.
                g.DrawRectangle(bp12, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 30, 30, 30)
        ' Column 2 of series 1 is 30 px high, from Pos.Y-30 to Pos.Y. The columns are 40 px apart:
        ' left edges at +15, +55, +95, +135 and +175, each 30 px wide.
        g.FillRectangle(br1, p1)
        ' This is the same Select as column 1, repeated with this column's rectangle. BorderStyle1
        ' applies one weight to every series 1 segment.
        Select Case BorderStyle1
            Case XlBorderWeight.xlHairline
                ' Hairline on the 30x30 segment outlines p1 only, with no outer or inner ring.
                g.DrawRectangle(bp13, p1)
            ' For this 30x30 segment, Thin gives an outer ring of (X+53, Y-32, 34, 32) and an
            ' inner ring of (X+56, Y-29, 28, 29), both ending at Y.
            Case XlBorderWeight.xlThin
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp12, pb2)
            ' Medium draws the same two rectangles as Thin, with bp11 outside and bp12 inside.
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp11, pb1)
                g.DrawRectangle(bp12, pb2)
            ' Thick draws bp12 on (X+53, Y-32, 34, 32) and bp11 on (X+56, Y-29, 28, 29).
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, pb2)
            Case XlBorderWeight.xlTwoThick
                ' TwoThick outer for column 2 is (X+52, Y-33, 36, 33), so it still stays clear of
                ' columns 1 and 3.
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 30 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring here is (X+58, Y-27, 24, 27).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 30 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp12, pb1)
                ' The TwoThick middle ring lies on p1 = (X+55, Y-30, 30, 30), the fill boundary
                ' itself.
                g.DrawRectangle(bp11, p1)
                g.DrawRectangle(bp12, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 20, 30, 20)
        ' Column 3 of series 1 is 20 px high, from Pos.Y-20 to Pos.Y.
        g.FillRectangle(br1, p1)
        ' Column 3 repeats the column 1 numbers shifted 80 px to the right, since both segments
        ' are 30x20 at Y-20.
        Select Case BorderStyle1
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp13, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-22, 34, 22).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                ' The Thin inner ring is (X+96, Y-19, 28, 19).
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp11, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-23, 36, 23). Its left edge is 4 px right of
                ' column 2's TwoThick right edge at X+88.
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 20 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+98, Y-17, 24, 17).
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, p1)
                g.DrawRectangle(bp12, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 30, 30, 30)
        ' Column 4 of series 1 is 30 px high, from Pos.Y-30 to Pos.Y.
        g.FillRectangle(br1, p1)
        ' Column 4 copies column 2's 30x30 shape 80 px further right.
        Select Case BorderStyle1
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp13, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-32, 34, 32) and reaches X+167.
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                ' The Thin inner ring is (X+136, Y-29, 28, 29).
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp11, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 30 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 30 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-33, 36, 33).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 30 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+138, Y-27, 24, 27).
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 30 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, p1)
                g.DrawRectangle(bp12, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 20, 30, 20)
        ' Column 5 of series 1 is 20 px high, from Pos.Y-20 to Pos.Y.
        g.FillRectangle(br1, p1)
        ' This is the last series 1 column. Every series ends its row at this X+175 column.
        Select Case BorderStyle1
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp13, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-22, 34, 22). Its right edge at X+207 is 13 px
                ' short of the axis end at X+220.
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp11, pb1)
                g.DrawRectangle(bp12, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 20 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 20 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-23, 36, 23). Every fifth column shares this
                ' left edge, so X+208 is the furthest right any segment outline reaches.
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 20 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+178, Y-17, 24, 17).
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 20 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp12, pb1)
                g.DrawRectangle(bp11, p1)
                g.DrawRectangle(bp12, pb2)
        End Select

        'Row2
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 50, 30, 30)
        ' Series 2 starts exactly where series 1 ends in every column. The spans are Pos.Y-20 to
        ' -50, -30 to -50, -20 to -60, -30 to -55 and -20 to -50. Series are painted bottom to
        ' top, so this fill covers the strip 1 to 3 px above series 1, where its Thin, Medium,
        ' Thick and TwoThick outer outline runs. The series below therefore loses the top edge of
        ' its outer outline; only series 8 keeps its whole outer outline. Hairline and inner
        ' outlines lie inside their own segment and are not covered. Changing the paint order
        ' changes which outlines survive.
        g.FillRectangle(br2, p1)
        ' This block uses BorderStyle2 and pens bp21 to bp23. Nothing from series 1 carries over
        ' except the pixels already painted.
        Select Case BorderStyle2
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp23, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-52, 34, 32). Its bottom at Y-20 is series 1's
                ' top edge, and its top at Y-52 lies inside series 3's fill from Y-70 to Y-50,
                ' which paints over most of it.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                ' The Thin inner ring is (X+16, Y-49, 28, 29).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                ' The Medium 2 px ring is drawn on the same (X+13, Y-52, 34, 32).
                g.DrawRectangle(bp21, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-53, 36, 33).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 50 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+18, Y-47, 24, 27).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 50 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp22, pb1)
                ' The 2 px middle ring's bottom lies on Y-20, drawn over the top of series 1's
                ' segment and any ring already there.
                g.DrawRectangle(bp21, p1)
                g.DrawRectangle(bp22, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 50, 30, 20)
        ' The fill spans Y-50 to Y-30, which includes series 1's outer ring top at Y-32 for Thin
        ' to Thick, or Y-33 for TwoThick.
        g.FillRectangle(br2, p1)
        Select Case BorderStyle2
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp23, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-52, 34, 22).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 30 + 4, 20 + 2)
                ' The Thin inner ring is (X+56, Y-49, 28, 19).
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp21, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 50 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 50 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-53, 36, 23).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 50 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+98 - 40, Y-47, 24, 17), that is (X+58, Y-47, 24,
                ' 17).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 50 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, p1)
                g.DrawRectangle(bp22, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 60, 30, 40)
        ' Column 3 of series 2 is 40 px high, from Pos.Y-60 to Pos.Y-20, the largest series 2
        ' segment. Its Thin inner outline is 28x39.
        g.FillRectangle(br2, p1)
        ' The series 2 weights apply again here, on the segment spanning Y-60 to Y-20.
        Select Case BorderStyle2
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp23, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-62, 34, 42).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp21, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 60 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 60 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-63, 36, 43).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 60 - 3, 30 + 6, 40 + 3)
                ' The TwoThick inner ring is (X+98, Y-57, 24, 37).
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 60 + 3, 30 - 6, 40 - 3)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, p1)
                g.DrawRectangle(bp22, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 55, 30, 25)
        ' Column 4 of series 2 is 25 px high, from Pos.Y-55 to Pos.Y-30.
        g.FillRectangle(br2, p1)
        Select Case BorderStyle2
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp23, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-57, 34, 27). Its bottom at Y-30 is series 1's
                ' top in this column.
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 55 - 2, 30 + 4, 25 + 2)
                ' The Thin inner ring is (X+136, Y-54, 28, 24).
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 55 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 55 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 55 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp21, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 55 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 55 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-58, 36, 28).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 55 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+138, Y-52, 24, 22).
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 55 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, p1)
                g.DrawRectangle(bp22, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 50, 30, 30)
        ' The fill covers most of series 1 column 5's outer ring top at Y-22 or Y-23.
        g.FillRectangle(br2, p1)
        Select Case BorderStyle2
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp23, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-52, 34, 32).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp21, pb1)
                g.DrawRectangle(bp22, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 50 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 50 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-53, 36, 33).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 50 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+178, Y-47, 24, 27).
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 50 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp22, pb1)
                g.DrawRectangle(bp21, p1)
                g.DrawRectangle(bp22, pb2)
        End Select

        'Row3
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 70, 30, 20)
        ' Series 3 stacks on series 2. The spans are Pos.Y-50 to -70, -50 to -75, -60 to -80, -55
        ' to -80 and -50 to -75. Each top y plus its height must equal the top of series 2 in the
        ' same column, or a gap or overlap appears.
        g.FillRectangle(br3, p1)
        ' This block uses BorderStyle3 with pens bp31 to bp33.
        Select Case BorderStyle3
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp33, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-72, 34, 22). Its top at Y-72 falls inside series
                ' 4's fill from Y-100 to Y-70.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 70 - 2, 30 + 4, 20 + 2)
                ' The Thin inner ring is (X+16, Y-69, 28, 19).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 70 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 70 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 70 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp31, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 70 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 70 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-73, 36, 23).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 70 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+18, Y-67, 24, 17).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 70 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, p1)
                g.DrawRectangle(bp32, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 75, 30, 25)
        ' The fill covers most of series 2 column 2's outer ring top at Y-52 or Y-53.
        g.FillRectangle(br3, p1)
        Select Case BorderStyle3
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp33, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-77, 34, 27).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                ' The Thin inner ring is (X+56, Y-74, 28, 24).
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp31, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-78, 36, 28).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 75 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+58, Y-72, 24, 22).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 75 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, p1)
                g.DrawRectangle(bp32, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 80, 30, 20)
        ' The fill covers most of series 2 column 3's outer ring top at Y-62 or Y-63.
        g.FillRectangle(br3, p1)
        Select Case BorderStyle3
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp33, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-82, 34, 22).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp31, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 80 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 80 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-83, 36, 23).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 80 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+98, Y-77, 24, 17).
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 80 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, p1)
                g.DrawRectangle(bp32, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 80, 30, 25)
        ' The fill covers most of series 2 column 4's outer ring top at Y-57 or Y-58.
        g.FillRectangle(br3, p1)
        Select Case BorderStyle3
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp33, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-82, 34, 27).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 80 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 80 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 80 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 80 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp31, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 80 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 80 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-83, 36, 28).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 80 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+138, Y-77, 24, 22).
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 80 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, p1)
                g.DrawRectangle(bp32, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 75, 30, 25)
        ' The fill covers most of series 2 column 5's outer ring top at Y-52 or Y-53.
        g.FillRectangle(br3, p1)
        Select Case BorderStyle3
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp33, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-77, 34, 27).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp31, pb1)
                g.DrawRectangle(bp32, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 75 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 75 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-78, 36, 28).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 75 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+178, Y-72, 24, 22).
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 75 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp32, pb1)
                g.DrawRectangle(bp31, p1)
                g.DrawRectangle(bp32, pb2)
        End Select

        'Row4
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 100, 30, 30)
        ' Series 4 stacks on series 3. The spans are Pos.Y-70 to -100, -75 to -110, -80 to -100,
        ' -80 to -105 and -75 to -110.
        g.FillRectangle(br4, p1)
        Select Case BorderStyle4
            Case XlBorderWeight.xlHairline
                ' Series 4 reuses the same five weight cases with its own pens bp41 to bp43. Only
                ' the pen numbers and rectangles differ from series 1.
                g.DrawRectangle(bp43, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-102, 34, 32). Its top lies inside series 5's
                ' fill from Y-120 to Y-100.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 30 + 4, 30 + 2)
                ' The Thin inner ring is (X+16, Y-99, 28, 29).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp41, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 100 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 100 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-103, 36, 33).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 100 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+18, Y-97, 24, 27).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 100 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, p1)
                g.DrawRectangle(bp42, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 110, 30, 35)
        ' Column 2 of series 4 is 35 px high, from Pos.Y-110 to Pos.Y-75.
        g.FillRectangle(br4, p1)
        ' BorderStyle4 applies to this 35 px segment through the same five cases; only the
        ' rectangle heights change.
        Select Case BorderStyle4
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp43, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-112, 34, 37).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                ' The Thin inner ring is (X+56, Y-109, 28, 34).
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp41, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-113, 36, 38).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 110 - 3, 30 + 6, 35 + 3)
                ' The TwoThick inner ring is (X+58, Y-107, 24, 32).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 110 + 3, 30 - 6, 35 - 3)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, p1)
                g.DrawRectangle(bp42, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 100, 30, 20)
        ' The fill covers most of series 3 column 3's outer ring top at Y-82 or Y-83.
        g.FillRectangle(br4, p1)
        Select Case BorderStyle4
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp43, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-102, 34, 22).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp41, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 100 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 100 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-103, 36, 23).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 100 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+98, Y-97, 24, 17).
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 100 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, p1)
                g.DrawRectangle(bp42, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 105, 30, 25)
        ' The fill covers most of series 3 column 4's outer ring top at Y-82 or Y-83.
        g.FillRectangle(br4, p1)
        Select Case BorderStyle4
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp43, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-107, 34, 27).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 105 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 105 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 105 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 105 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp41, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 105 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 105 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-108, 36, 28).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 105 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+138, Y-102, 24, 22).
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 105 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, p1)
                g.DrawRectangle(bp42, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 110, 30, 35)
        ' Column 5 of series 4 is 35 px high, from Pos.Y-110 to Pos.Y-75.
        g.FillRectangle(br4, p1)
        ' This segment has the same span as series 4 column 2, 35 px at Y-110, so its rectangles
        ' are column 2's shifted 120 px right.
        Select Case BorderStyle4
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp43, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-112, 34, 37).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp41, pb1)
                g.DrawRectangle(bp42, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 110 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 110 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-113, 36, 38).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 110 - 3, 30 + 6, 35 + 3)
                ' The TwoThick inner ring is (X+178, Y-107, 24, 32).
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 110 + 3, 30 - 6, 35 - 3)
                g.DrawRectangle(bp42, pb1)
                g.DrawRectangle(bp41, p1)
                g.DrawRectangle(bp42, pb2)
        End Select

        'Row5
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 120, 30, 20)
        ' Series 5 stacks on series 4. The spans are Pos.Y-100 to -120, -110 to -130, -100 to
        ' -120, -105 to -130 and -110 to -130.
        g.FillRectangle(br5, p1)
        Select Case BorderStyle5
            Case XlBorderWeight.xlHairline
                ' Series 5 weight cases use pens bp51 to bp53. A change to the outline scheme must
                ' be repeated in all forty segment blocks.
                g.DrawRectangle(bp53, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-122, 34, 22). Its top lies inside series 6's
                ' fill from Y-150 to Y-120.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                ' The Thin inner ring is (X+16, Y-119, 28, 19).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp51, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-123, 36, 23).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 120 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+18, Y-117, 24, 17).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 120 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, p1)
                g.DrawRectangle(bp52, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 130, 30, 20)
        ' The fill covers most of series 4 column 2's outer ring top at Y-112 or Y-113.
        g.FillRectangle(br5, p1)
        Select Case BorderStyle5
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp53, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-132, 34, 22).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp51, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-133, 36, 23).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 130 - 3, 30 + 6, 20 + 3)
                ' The TwoThick inner ring is (X+58, Y-127, 24, 17).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 130 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, p1)
                g.DrawRectangle(bp52, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 120, 30, 20)
        ' The fill covers most of series 4 column 3's outer ring top at Y-102 or Y-103.
        g.FillRectangle(br5, p1)
        Select Case BorderStyle5
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp53, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-122, 34, 22).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp51, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 120 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 120 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-123, 36, 23).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 120 - 3, 30 + 6, 20 + 3)
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 120 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, p1)
                g.DrawRectangle(bp52, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 130, 30, 25)
        ' The fill covers most of series 4 column 4's outer ring top at Y-107 or Y-108.
        g.FillRectangle(br5, p1)
        Select Case BorderStyle5
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp53, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-132, 34, 27).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 130 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 130 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 130 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 130 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp51, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 130 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 130 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-133, 36, 28).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 130 - 3, 30 + 6, 25 + 3)
                ' The TwoThick inner ring is (X+138, Y-127, 24, 22).
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 130 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, p1)
                g.DrawRectangle(bp52, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 130, 30, 20)
        ' The fill covers most of series 4 column 5's outer ring top at Y-112 or Y-113.
        g.FillRectangle(br5, p1)
        Select Case BorderStyle5
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp53, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-132, 34, 22).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp51, pb1)
                g.DrawRectangle(bp52, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 130 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 130 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-133, 36, 23).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 130 - 3, 30 + 6, 20 + 3)
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 130 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp52, pb1)
                g.DrawRectangle(bp51, p1)
                g.DrawRectangle(bp52, pb2)
        End Select

        'Row6
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 150, 30, 30)
        ' Series 6 stacks on series 5. The spans are Pos.Y-120 to -150, -130 to -150, -120 to
        ' -140, -130 to -155 and -130 to -150.
        g.FillRectangle(br6, p1)
        Select Case BorderStyle6
            Case XlBorderWeight.xlHairline
                ' Series 6 weight cases use pens bp61 to bp63.
                g.DrawRectangle(bp63, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-152, 34, 32). Its top lies inside series 7's
                ' fill from Y-185 to Y-150.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 150 - 2, 30 + 4, 30 + 2)
                ' The Thin inner ring is (X+16, Y-149, 28, 29).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 150 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 150 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 150 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp61, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 150 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 150 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-153, 36, 33).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 150 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+18, Y-147, 24, 27).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 150 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, p1)
                g.DrawRectangle(bp62, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 150, 30, 20)
        ' The fill covers most of series 5 column 2's outer ring top at Y-132 or Y-133.
        g.FillRectangle(br6, p1)
        Select Case BorderStyle6
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp63, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-152, 34, 22).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp61, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-153, 36, 23).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 150 - 3, 30 + 6, 20 + 3)
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 150 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, p1)
                g.DrawRectangle(bp62, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 140, 30, 20)
        ' The fill covers most of series 5 column 3's outer ring top at Y-122 or Y-123.
        g.FillRectangle(br6, p1)
        Select Case BorderStyle6
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp63, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-142, 34, 22).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp61, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 140 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 140 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-143, 36, 23).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 140 - 3, 30 + 6, 20 + 3)
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 140 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, p1)
                g.DrawRectangle(bp62, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 155, 30, 25)
        ' The fill covers most of series 5 column 4's outer ring top at Y-132 or Y-133.
        g.FillRectangle(br6, p1)
        Select Case BorderStyle6
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp63, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-157, 34, 27).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 155 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 155 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 155 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 155 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp61, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 155 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 155 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-158, 36, 28).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 155 - 3, 30 + 6, 25 + 3)
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 155 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, p1)
                g.DrawRectangle(bp62, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 150, 30, 20)
        ' The fill covers most of series 5 column 5's outer ring top at Y-132 or Y-133.
        g.FillRectangle(br6, p1)
        Select Case BorderStyle6
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp63, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-152, 34, 22).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp61, pb1)
                g.DrawRectangle(bp62, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 150 - 2, 30 + 4, 20 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 150 + 1, 30 - 2, 20 - 1)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-153, 36, 23).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 150 - 3, 30 + 6, 20 + 3)
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 150 + 3, 30 - 6, 20 - 3)
                g.DrawRectangle(bp62, pb1)
                g.DrawRectangle(bp61, p1)
                g.DrawRectangle(bp62, pb2)
        End Select

        'Row7
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 185, 30, 35)
        ' Series 7 stacks on series 6. The spans are Pos.Y-150 to -185, -150 to -175, -140 to
        ' -170, -155 to -185 and -150 to -180.
        g.FillRectangle(br7, p1)
        Select Case BorderStyle7
            Case XlBorderWeight.xlHairline
                ' Series 7 weight cases use pens bp71 to bp73.
                g.DrawRectangle(bp73, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-187, 34, 37). Its top lies inside series 8's
                ' fill from Y-220 to Y-185.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 185 - 2, 30 + 4, 35 + 2)
                ' The Thin inner ring is (X+16, Y-184, 28, 34).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 185 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 185 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 185 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp71, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 185 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 185 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+12, Y-188, 36, 38).
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 185 - 3, 30 + 6, 35 + 3)
                ' The TwoThick inner ring is (X+18, Y-182, 24, 32).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 185 + 3, 30 - 6, 35 - 3)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, p1)
                g.DrawRectangle(bp72, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 175, 30, 25)
        ' The fill covers most of series 6 column 2's outer ring top at Y-152 or Y-153.
        g.FillRectangle(br7, p1)
        Select Case BorderStyle7
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp73, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-177, 34, 27).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp71, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 175 - 2, 30 + 4, 25 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 175 + 1, 30 - 2, 25 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-178, 36, 28).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 175 - 3, 30 + 6, 25 + 3)
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 175 + 3, 30 - 6, 25 - 3)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, p1)
                g.DrawRectangle(bp72, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 170, 30, 30)
        ' Column 3 of series 7 is 30 px high, from Pos.Y-170 to Pos.Y-140.
        g.FillRectangle(br7, p1)
        Select Case BorderStyle7
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp73, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-172, 34, 32).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 170 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 170 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 170 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 170 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp71, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 170 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 170 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-173, 36, 33).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 170 - 3, 30 + 6, 30 + 3)
                ' The TwoThick inner ring is (X+98, Y-167, 24, 27).
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 170 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, p1)
                g.DrawRectangle(bp72, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 185, 30, 30)
        ' The fill covers most of series 6 column 4's outer ring top at Y-157 or Y-158.
        g.FillRectangle(br7, p1)
        Select Case BorderStyle7
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp73, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-187, 34, 32).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 185 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 185 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 185 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 185 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp71, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 185 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 185 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-188, 36, 33).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 185 - 3, 30 + 6, 30 + 3)
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 185 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, p1)
                g.DrawRectangle(bp72, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 180, 30, 30)
        ' The fill covers most of series 6 column 5's outer ring top at Y-152 or Y-153.
        g.FillRectangle(br7, p1)
        Select Case BorderStyle7
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp73, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-182, 34, 32).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 180 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 180 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 180 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 180 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp71, pb1)
                g.DrawRectangle(bp72, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 180 - 2, 30 + 4, 30 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 180 + 1, 30 - 2, 30 - 1)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-183, 36, 33).
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 180 - 3, 30 + 6, 30 + 3)
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 180 + 3, 30 - 6, 30 - 3)
                g.DrawRectangle(bp72, pb1)
                g.DrawRectangle(bp71, p1)
                g.DrawRectangle(bp72, pb2)
        End Select

        'Row8
        'Col1
        p1 = New Rectangle(Pos.X + 15, Pos.Y - 220, 30, 35)
        ' Series 8 closes every column at Pos.Y-220, so all five columns are the same 220 px high,
        ' as a 100% chart requires. Column heights add up to that total. For example, column 2 is
        ' 30+20+25+35+20+20+25+45 = 220. A change to any height must be balanced within its
        ' column.
        g.FillRectangle(br8, p1)
        ' Column 1 totals 20+30+20+30+20+30+35+35 = 220, so this segment's top lands exactly on
        ' Y-220.
        Select Case BorderStyle8
            Case XlBorderWeight.xlHairline
                ' Series 8 weight cases use pens bp81 to bp83. Its outer outlines reach 2 or 3 px
                ' above Pos.Y-220, and nothing paints over them.
                g.DrawRectangle(bp83, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+13, Y-222, 34, 37). Its top at Y-222 is above the
                ' column, and no later fill covers it.
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                ' The Thin inner ring is (X+16, Y-219, 28, 34).
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp81, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 15 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 15 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring of series 8 starts at Pos.Y-223, the highest point the
                ' method draws.
                pb1 = New Rectangle(Pos.X + 15 - 3, Pos.Y - 220 - 3, 30 + 6, 35 + 3)
                ' The TwoThick inner ring is (X+18, Y-217, 24, 32).
                pb2 = New Rectangle(Pos.X + 15 + 3, Pos.Y - 220 + 3, 30 - 6, 35 - 3)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, p1)
                g.DrawRectangle(bp82, pb2)
        End Select
        'Col2
        p1 = New Rectangle(Pos.X + 55, Pos.Y - 220, 30, 45)
        ' Column 2 of series 8 is 45 px high, from Pos.Y-220 to Pos.Y-175.
        g.FillRectangle(br8, p1)
        ' BorderStyle8 applies here to the 45 px segment.
        Select Case BorderStyle8
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp83, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+53, Y-222, 34, 47).
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 220 - 2, 30 + 4, 45 + 2)
                ' The Thin inner ring is (X+56, Y-219, 28, 44).
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 220 + 1, 30 - 2, 45 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 220 - 2, 30 + 4, 45 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 220 + 1, 30 - 2, 45 - 1)
                g.DrawRectangle(bp81, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 55 - 2, Pos.Y - 220 - 2, 30 + 4, 45 + 2)
                pb2 = New Rectangle(Pos.X + 55 + 1, Pos.Y - 220 + 1, 30 - 2, 45 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+52, Y-223, 36, 48).
                pb1 = New Rectangle(Pos.X + 55 - 3, Pos.Y - 220 - 3, 30 + 6, 45 + 3)
                ' The TwoThick inner ring is (X+58, Y-217, 24, 42).
                pb2 = New Rectangle(Pos.X + 55 + 3, Pos.Y - 220 + 3, 30 - 6, 45 - 3)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, p1)
                g.DrawRectangle(bp82, pb2)
        End Select
        'Col3
        p1 = New Rectangle(Pos.X + 95, Pos.Y - 220, 30, 50)
        ' Column 3 of series 8 is the tallest segment, 50 px from Pos.Y-220 to Pos.Y-170. Its
        ' TwoThick inner outline is 24x47.
        g.FillRectangle(br8, p1)
        ' Column 3 totals 20+40+20+20+20+20+30+50 = 220, so this segment closes at Y-220 like the
        ' others.
        Select Case BorderStyle8
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp83, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+93, Y-222, 34, 52).
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 220 - 2, 30 + 4, 50 + 2)
                ' The Thin inner ring is (X+96, Y-219, 28, 49).
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 220 + 1, 30 - 2, 50 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 220 - 2, 30 + 4, 50 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 220 + 1, 30 - 2, 50 - 1)
                g.DrawRectangle(bp81, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 95 - 2, Pos.Y - 220 - 2, 30 + 4, 50 + 2)
                pb2 = New Rectangle(Pos.X + 95 + 1, Pos.Y - 220 + 1, 30 - 2, 50 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+92, Y-223, 36, 53).
                pb1 = New Rectangle(Pos.X + 95 - 3, Pos.Y - 220 - 3, 30 + 6, 50 + 3)
                pb2 = New Rectangle(Pos.X + 95 + 3, Pos.Y - 220 + 3, 30 - 6, 50 - 3)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, p1)
                g.DrawRectangle(bp82, pb2)
        End Select
        'Col4
        p1 = New Rectangle(Pos.X + 135, Pos.Y - 220, 30, 35)
        ' The fill covers most of series 7 column 4's outer ring top at Y-187 or Y-188.
        g.FillRectangle(br8, p1)
        Select Case BorderStyle8
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp83, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+133, Y-222, 34, 37).
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp81, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 135 - 2, Pos.Y - 220 - 2, 30 + 4, 35 + 2)
                pb2 = New Rectangle(Pos.X + 135 + 1, Pos.Y - 220 + 1, 30 - 2, 35 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+132, Y-223, 36, 38).
                pb1 = New Rectangle(Pos.X + 135 - 3, Pos.Y - 220 - 3, 30 + 6, 35 + 3)
                pb2 = New Rectangle(Pos.X + 135 + 3, Pos.Y - 220 + 3, 30 - 6, 35 - 3)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, p1)
                g.DrawRectangle(bp82, pb2)
        End Select
        'Col5
        p1 = New Rectangle(Pos.X + 175, Pos.Y - 220, 30, 40)
        ' Column 5 of series 8 is 40 px high, from Pos.Y-220 to Pos.Y-180.
        g.FillRectangle(br8, p1)
        ' Column 5 totals 20+30+25+35+20+20+30+40 = 220, so this segment also ends at Y-220.
        Select Case BorderStyle8
            Case XlBorderWeight.xlHairline
                g.DrawRectangle(bp83, p1)
            Case XlBorderWeight.xlThin
                ' The Thin outer ring is (X+173, Y-222, 34, 42).
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 220 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 220 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlMedium
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 220 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 220 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp81, pb1)
                g.DrawRectangle(bp82, pb2)
            Case XlBorderWeight.xlThick
                pb1 = New Rectangle(Pos.X + 175 - 2, Pos.Y - 220 - 2, 30 + 4, 40 + 2)
                pb2 = New Rectangle(Pos.X + 175 + 1, Pos.Y - 220 + 1, 30 - 2, 40 - 1)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, pb2)
            Case XlBorderWeight.xlTwoThick
                ' The TwoThick outer ring is (X+172, Y-223, 36, 43). Its right edge at X+208 and
                ' top at Y-223 mark the top right corner of everything the segments draw.
                pb1 = New Rectangle(Pos.X + 175 - 3, Pos.Y - 220 - 3, 30 + 6, 40 + 3)
                ' The TwoThick inner ring is (X+178, Y-217, 24, 37).
                pb2 = New Rectangle(Pos.X + 175 + 3, Pos.Y - 220 + 3, 30 - 6, 40 - 3)
                g.DrawRectangle(bp82, pb1)
                g.DrawRectangle(bp81, p1)
                g.DrawRectangle(bp82, pb2)
        End Select

        ' Labels are drawn only after every fill and outline, so no later fill can paint over
        ' them. Each x is the column's left edge plus 1. Each y is set by hand to fall inside its
        ' own segment. For example, series 1 column 1 starts at Pos.Y-17, inside Pos.Y-20..Pos.Y.
        ' Moving or resizing a segment means moving its label by hand as well.
        g.DrawString(dl11, f1, br11, Pos.X + 16, Pos.Y - 17, sf)
        ' Column 2 of series 1 is 30 px high, so its label sits lower in the segment, at Pos.Y-22,
        ' than the labels of the 20 px columns.
        g.DrawString(dl12, f1, br11, Pos.X + 56, Pos.Y - 22, sf)
        ' The series 1 column 3 label starts 3 px below its segment top at Y-20.
        g.DrawString(dl13, f1, br11, Pos.X + 96, Pos.Y - 17, sf)
        ' The column 4 label is 8 px below its segment top at Y-30, the same offset as column 2's
        ' label.
        g.DrawString(dl14, f1, br11, Pos.X + 136, Pos.Y - 22, sf)
        ' The column 5 label is at Y-17, the same offset as columns 1 and 3, which are also 20 px
        ' segments.
        g.DrawString(dl15, f1, br11, Pos.X + 176, Pos.Y - 17, sf)
        ' Series 2 labels use brush 12. Their y values sit inside the series 2 spans, for example
        ' Pos.Y-43 within Pos.Y-50..-20.
        g.DrawString(dl16, f1, br12, Pos.X + 16, Pos.Y - 43, sf)
        ' This label is 3 px below series 2 column 2's top at Y-50.
        g.DrawString(dl17, f1, br12, Pos.X + 56, Pos.Y - 47, sf)
        ' The series 2 column 3 label is at Y-47, 13 px below the top of its 40 px span from Y-60
        ' to Y-20.
        g.DrawString(dl18, f1, br12, Pos.X + 96, Pos.Y - 47, sf)
        ' The series 2 label in column 4 is at Pos.Y-49, near the top of that segment's span,
        ' Pos.Y-55..-30.
        g.DrawString(dl19, f1, br12, Pos.X + 136, Pos.Y - 49, sf)
        ' This label is at Y-43 within Y-50 to Y-20, 7 px below the top, as in column 1.
        g.DrawString(dl110, f1, br12, Pos.X + 176, Pos.Y - 43, sf)
        ' Series 3 labels use brush 13, placed inside the series 3 spans.
        g.DrawString(dl111, f1, br13, Pos.X + 16, Pos.Y - 67, sf)
        ' This label is at Y-71, 4 px below the top of Y-75 to Y-50.
        g.DrawString(dl112, f1, br13, Pos.X + 56, Pos.Y - 71, sf)
        ' The series 3 label in column 3 is at Pos.Y-77, within the span Pos.Y-80..-60.
        g.DrawString(dl113, f1, br13, Pos.X + 96, Pos.Y - 77, sf)
        ' This label is at Y-76 within Y-80 to Y-55.
        g.DrawString(dl114, f1, br13, Pos.X + 136, Pos.Y - 76, sf)
        ' This label is at Y-72 within Y-75 to Y-50.
        g.DrawString(dl115, f1, br13, Pos.X + 176, Pos.Y - 72, sf)
        ' Series 4 labels use brush 14, placed inside the series 4 spans.
        g.DrawString(dl116, f1, br14, Pos.X + 16, Pos.Y - 95, sf)
        ' This label is at Y-100 within Y-110 to Y-75.
        g.DrawString(dl117, f1, br14, Pos.X + 56, Pos.Y - 100, sf)
        ' This label is at Y-97 within Y-100 to Y-80.
        g.DrawString(dl118, f1, br14, Pos.X + 96, Pos.Y - 97, sf)
        ' This label is at Y-102 within Y-105 to Y-80.
        g.DrawString(dl119, f1, br14, Pos.X + 136, Pos.Y - 102, sf)
        ' This label is at Y-100 within Y-110 to Y-75, the same y as column 2, whose segment has
        ' the same span.
        g.DrawString(dl120, f1, br14, Pos.X + 176, Pos.Y - 100, sf)
        ' Series 5 labels use brush 15, placed inside the series 5 spans.
        g.DrawString(dl121, f1, br15, Pos.X + 16, Pos.Y - 117, sf)
        ' This label is at Y-127 within Y-130 to Y-110.
        g.DrawString(dl122, f1, br15, Pos.X + 56, Pos.Y - 127, sf)
        ' This label is at Y-117 within Y-120 to Y-100, matching column 1's span and offset.
        g.DrawString(dl123, f1, br15, Pos.X + 96, Pos.Y - 117, sf)
        ' This label is at Y-126 within Y-130 to Y-105.
        g.DrawString(dl124, f1, br15, Pos.X + 136, Pos.Y - 126, sf)
        ' This label is at Y-127 within Y-130 to Y-110.
        g.DrawString(dl125, f1, br15, Pos.X + 176, Pos.Y - 127, sf)
        ' Series 6 labels use brush 16, placed inside the series 6 spans.
        g.DrawString(dl126, f1, br16, Pos.X + 16, Pos.Y - 142, sf)
        ' This label is at Y-147 within Y-150 to Y-130.
        g.DrawString(dl127, f1, br16, Pos.X + 56, Pos.Y - 147, sf)
        ' This label is at Y-137 within Y-140 to Y-120.
        g.DrawString(dl128, f1, br16, Pos.X + 96, Pos.Y - 137, sf)
        ' This label is at Y-151 within Y-155 to Y-130.
        g.DrawString(dl129, f1, br16, Pos.X + 136, Pos.Y - 151, sf)
        ' This label is at Y-147 within Y-150 to Y-130.
        g.DrawString(dl130, f1, br16, Pos.X + 176, Pos.Y - 147, sf)
        ' Series 7 labels use brush 17, placed inside the series 7 spans.
        g.DrawString(dl131, f1, br17, Pos.X + 16, Pos.Y - 177, sf)
        ' This label is at Y-172 within Y-175 to Y-150.
        g.DrawString(dl132, f1, br17, Pos.X + 56, Pos.Y - 172, sf)
        ' The series 7 label in column 3 is at Pos.Y-164, within the span Pos.Y-170..-140.
        g.DrawString(dl133, f1, br17, Pos.X + 96, Pos.Y - 164, sf)
        ' This label is at Y-178 within Y-185 to Y-155.
        g.DrawString(dl134, f1, br17, Pos.X + 136, Pos.Y - 178, sf)
        ' This label is at Y-174 within Y-180 to Y-150.
        g.DrawString(dl135, f1, br17, Pos.X + 176, Pos.Y - 174, sf)
        ' Series 8 labels use brush 18. The highest label starts at Pos.Y-212, 8 px below the
        ' column top.
        g.DrawString(dl136, f1, br18, Pos.X + 16, Pos.Y - 212, sf)
        ' This label is at Y-206 within Y-220 to Y-175.
        g.DrawString(dl137, f1, br18, Pos.X + 56, Pos.Y - 206, sf)
        ' The series 8 label in column 3 is at Pos.Y-202, within the span Pos.Y-220..-170.
        g.DrawString(dl138, f1, br18, Pos.X + 96, Pos.Y - 202, sf)
        ' This label is at Y-212 within Y-220 to Y-185, the same as column 1.
        g.DrawString(dl139, f1, br18, Pos.X + 136, Pos.Y - 212, sf)
        ' This label is at Y-210 within Y-220 to Y-180.
        g.DrawString(dl140, f1, br18, Pos.X + 176, Pos.Y - 210, sf)
        ' The label brushes are released first, because the last DrawString has run and nothing
        ' later draws text.
        br11.Dispose()
        br12.Dispose()
        br13.Dispose()
        br14.Dispose()
        br15.Dispose()
        br16.Dispose()
        br17.Dispose()
        br18.Dispose()
        ' f1 and f0 are disposed in separate calls, although the labels only ever used f1.
        f1.Dispose()
        f0.Dispose()
        ' sf was last used by the final DrawString above.
        sf.Dispose()

        ' The 1.5 px black baseline runs from Pos to Pos.X+220. It is drawn after the segments, so
        ' it lies over the bottom edges of series 1. The columns span Pos.X+15 to Pos.X+205, which
        ' leaves 15 px of axis clear at each end.
        Dim aP As Pen = New Pen(Color.Black, 1.5)
        ' The axis pen is set to solid, independent of any series dash setting.
        aP.DashStyle = Drawing2D.DashStyle.Solid
        ' The axis starts at Pos itself, the baseline point every segment y offset is measured
        ' from.
        Dim pp1 As Point = Pos
        ' The axis ends at Pos.X+220, matching the 220 px column height used for the vertical
        ' stack.
        Dim pp2 As Point = New Point(Pos.X + 220, Pos.Y)
        g.DrawLine(aP, pp1, pp2)
        ' The axis pen is released as soon as its single line is drawn.
        aP.Dispose()

        ' The pens are released only here, after every segment. Each pen is shared by all five
        ' columns of its series, and drawing with a disposed pen would fail.
        bp11.Dispose()
        ' All 24 pens, three per series, are disposed whether or not their weight case ran; bp13,
        ' for example, is disposed even when BorderStyle1 was never Hairline.
        bp12.Dispose()
        bp13.Dispose()
        bp21.Dispose()
        bp22.Dispose()
        bp23.Dispose()
        bp31.Dispose()
        bp32.Dispose()
        bp33.Dispose()
        bp41.Dispose()
        bp42.Dispose()
        bp43.Dispose()
        bp51.Dispose()
        bp52.Dispose()
        bp53.Dispose()
        bp61.Dispose()
        bp62.Dispose()
        bp63.Dispose()
        bp71.Dispose()
        bp72.Dispose()
        bp73.Dispose()
        bp81.Dispose()
        bp82.Dispose()
        bp83.Dispose()

        ' The fill brushes are released last for the same reason: each one paints all five
        ' segments of its series.
        br1.Dispose()
        br2.Dispose()
        br3.Dispose()
        br4.Dispose()
        br5.Dispose()
        br6.Dispose()
        br7.Dispose()
        br8.Dispose()

    End Sub

End Class
