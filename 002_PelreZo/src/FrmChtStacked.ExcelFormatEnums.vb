Partial Public Class FrmChtStacked

    ' The picker indexes the preview (DrawChart100 / DrawChartStandard) compares the fill-pattern,
    ' border-style and border-pattern pickers with. The names follow Excel's, the values are the
    ' picker positions, i.e. the IDs VELBENO_ChartFormats.PatternTranslatorColumns,
    ' LineStyleTranslator and LinePatternTranslator turn into the chart's Office formats, so the
    ' preview shows what the chart gets. Names with no picker entry get values no picker has.

    Private Enum XlPattern
        xlPatternNone = 0
        xlPatternSolid = 1
        xlPatternLightHorizontal = 2
        xlPatternLightUp = 3
        xlPatternLightVertical = 4
        xlPatternLightDown = 5
        xlPatternDarkHorizontal = 6
        xlPatternDarkUp = 7
        xlPatternDarkVertical = 8
        xlPatternDarkDown = 9
        xlPatternPercent10 = 10
        xlPatternPercent30 = 11
        xlPatternPercent05 = 12
        xlPatternPercent20 = 13
        xlPatternPercent40 = 14
        xlPatternDottedDiamond = 15
        xlPatternWideDownwardDiagonal = 16
        xlPatternWideUpwardDiagonal = 17
        xlPatternDashUp = 18
        xlPatternDashHorizontal = 19
        xlPatternDashVertical = 20
        xlPatternDashDown = 21
        xlPatternVertical = 22
        xlPatternLargeCheckerBoard = 23
        xlPatternPercent60 = 37
        xlPatternDiagonalBrick = 38
        xlPatternHorizontalBrick = 39
        xlPatternSolidDiamond = 40
        xlPatternShingle = 41
        xlPatternPercent50 = 42
        xlPatternDivot = 43
        xlPatternPercent75 = 44
        xlPatternPercent70 = 45
        xlPatternPercent25 = 46
        xlPatternSmallCheckerBoard = 47
        xlPatternTrellis = 48
        xlPatternHorizontal = 100
        xlPatternLargeGrid
        xlPatternSmallGrid
        xlPatternDottedGrid
        xlPatternPlaid
        xlPatternSphere
        xlPatternWave
        xlPatternWeave
        xlPatternZigZag
        xlPatternSmallConfetti
        xlPatternLargeConfetti
        xlPatternOutlinedDiamond
        xlPatternPercent80
        xlPatternPercent90
    End Enum

    ' Border style picker: single, thin-thin, thick-thin, thin-thick, thick between thin.
    Private Enum XlBorderWeight
        xlHairline = 0
        xlThin = 1
        xlMedium = 2
        xlThick = 3
        xlTwoThick = 4
    End Enum

    ' Border pattern picker: solid, dot, dash, dash-dot, dash-dot-dot.
    Private Enum XlLineStyle
        xlContinuous = 0
        xlDot = 1
        xlDash = 2
        xlDashDot = 3
        xlDashDotDot = 4
    End Enum

End Class
