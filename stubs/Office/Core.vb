' Stand-in for Microsoft.Office.Core (office.dll): the Mso enums and the plain shape-format holders (Font2, FillFormat, GlowFormat, ColorFormat) that 002 names.
Namespace Microsoft.Office.Core


    ''' <summary>
    ''' Unlike Office's MsoTriState, this one has no msoTriStateToggle (-3), so code that passes it
    ''' will not compile against this stub.
    ''' </summary>
    Public Enum MsoTriState
        msoCTrue = 1
        msoFalse = 0
        msoTriStateMixed = -2
        msoTrue = -1
    End Enum

    Public Enum MsoPatternType
        msoPattern5Percent = 1
        msoPattern10Percent = 2
        msoPattern20Percent = 3
        msoPattern25Percent = 4
        msoPattern30Percent = 5
        msoPattern40Percent = 6
        msoPattern50Percent = 7
        msoPattern60Percent = 8
        msoPattern70Percent = 9
        msoPattern75Percent = 10
        msoPattern80Percent = 11
        msoPattern90Percent = 12
        msoPatternDarkHorizontal = 13
        msoPatternDarkVertical = 14
        msoPatternDarkDownwardDiagonal = 15
        msoPatternDarkUpwardDiagonal = 16
        msoPatternSmallCheckerBoard = 17
        msoPatternTrellis = 18
        msoPatternLightDownwardDiagonal = 21
        msoPatternLightUpwardDiagonal = 22
        msoPatternSmallGrid = 23
        msoPatternDottedDiamond = 24
        msoPatternWideDownwardDiagonal = 25
        msoPatternWideUpwardDiagonal = 26
        msoPatternDashedUpwardDiagonal = 27
        msoPatternDashedDownwardDiagonal = 28
        msoPatternNarrowVertical = 29
        msoPatternNarrowHorizontal = 30
        msoPatternDashedVertical = 31
        msoPatternDashedHorizontal = 32
        msoPatternLargeConfetti = 33
        msoPatternLargeGrid = 34
        msoPatternHorizontalBrick = 35
        msoPatternLargeCheckerBoard = 36
        msoPatternSmallConfetti = 37
        msoPatternZigZag = 38
        msoPatternSolidDiamond = 39
        msoPatternDiagonalBrick = 40
        msoPatternOutlinedDiamond = 41
        msoPatternPlaid = 42
        msoPatternSphere = 43
        msoPatternWeave = 44
        msoPatternDottedGrid = 45
        msoPatternDivot = 46
        msoPatternShingle = 47
        msoPatternWave = 48
        msoPatternHorizontal = 49
        msoPatternVertical = 50
    End Enum

    Public Enum MsoLineDashStyle
        msoLineSolid = 1
        msoLineSquareDot = 2
        msoLineRoundDot = 3
        msoLineDash = 4
        msoLineDashDot = 5
        msoLineDashDotDot = 6
        msoLineSysDot = 11
    End Enum

    Public Enum MsoLineStyle
        msoLineSingle = 1
        msoLineThinThin = 2
        msoLineThinThick = 3
        msoLineThickThin = 4
        msoLineThickBetweenThin = 5
    End Enum

    Public Enum MsoShapeType
        msoAutoShape = 1
        msoGroup = 6
        msoLine = 9
        msoTextBox = 17
        msoChart = 3
        msoPicture = 13
    End Enum

    Public Enum MsoAutoSize
        msoAutoSizeShapeToFitText = 1
    End Enum

    Public Enum MsoChartFieldType
        msoChartFieldRange = 7
    End Enum

    Public Enum MsoDocProperties
        msoPropertyTypeNumber = 1
        msoPropertyTypeBoolean = 2
        msoPropertyTypeDate = 3
        msoPropertyTypeString = 4
        msoPropertyTypeFloat = 5
    End Enum

    Public Enum MsoFlipCmd
        msoFlipHorizontal = 0
        msoFlipVertical = 1
    End Enum

    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeOval = 9
        msoShapeArc = 25
    End Enum

    Public Enum MsoZOrderCmd
        msoSendBackward = 3
    End Enum

    Public Enum MsoTextOrientation
        msoTextOrientationHorizontal = 1
        msoTextOrientationUpward = 2
    End Enum

    Public Enum MsoArrowheadLength
        msoArrowheadLengthMedium = 2
    End Enum

    Public Enum MsoArrowheadStyle
        msoArrowheadTriangle = 2
    End Enum

    Public Enum MsoArrowheadWidth
        msoArrowheadWidthMedium = 2
    End Enum

    Public Enum MsoAutomationSecurity
        msoAutomationSecurityLow = 1
        msoAutomationSecurityByUI = 2
        msoAutomationSecurityForceDisable = 3
    End Enum

    Public Class Font2
        ''' <summary>
        ''' A Font2 made here starts as Calibri 11, neither bold nor italic, whatever text it
        ''' belongs to. Bold and Italic only ever hold what was last set, never msoTriStateMixed. In
        ''' Office these values are read from the formatting of the text itself.
        ''' </summary>
        Public Property Name As String = "Calibri"
        Public Property Size As Single = 11
        Public Property Bold As MsoTriState = MsoTriState.msoFalse
        Public Property Italic As MsoTriState = MsoTriState.msoFalse
        Private m_Fill As FillFormat
        Public ReadOnly Property Fill As FillFormat
            Get
                If m_Fill Is Nothing Then m_Fill = New FillFormat()
                Return m_Fill
            End Get
        End Property
        Private m_Glow As GlowFormat
        Public ReadOnly Property Glow As GlowFormat
            Get
                If m_Glow Is Nothing Then m_Glow = New GlowFormat()
                Return m_Glow
            End Get
        End Property
    End Class

    Public Class FillFormat
        Public Property Transparency As Single
        Private m_ForeColor As ColorFormat
        Public ReadOnly Property ForeColor As ColorFormat
            Get
                If m_ForeColor Is Nothing Then m_ForeColor = New ColorFormat()
                Return m_ForeColor
            End Get
        End Property
    End Class

    Public Class GlowFormat
        Private m_Color As ColorFormat
        Public ReadOnly Property Color As ColorFormat
            Get
                If m_Color Is Nothing Then m_Color = New ColorFormat()
                Return m_Color
            End Get
        End Property
        Public Property Radius As Single
        Public Property Transparency As Single
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
    End Class

End Namespace
