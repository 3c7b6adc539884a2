' Stand-in for Microsoft.Office.Interop.Excel: the Xl enumerations, with Excel's numbers.
Namespace Microsoft.Office.Interop.Excel


    Public Enum XlAxisGroup
        xlPrimary = 1
        xlSecondary = 2
    End Enum

    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Enum XlCalculation
        xlCalculationAutomatic = -4105
        xlCalculationSemiautomatic = 2
        xlCalculationManual = -4135
    End Enum

    ''' <summary>
    ''' Holds only xlDone; Excel's XlCalculationState also has xlCalculating (1) and xlPending (2),
    ''' so those states cannot be named against this stub.
    ''' </summary>
    Public Enum XlCalculationState
        xlDone = 0
    End Enum

    Public Enum XlCellType
        xlCellTypeFormulas = -4123
        xlCellTypeConstants = 2
        xlCellTypeBlanks = 4
        xlCellTypeComments = -4144
        xlCellTypeLastCell = 11
        xlCellTypeVisible = 12
    End Enum

    Public Enum XlChartType
        xlXYScatterLinesNoMarkers = 75
        xlXYScatterSmooth = 72
        xlXYScatterSmoothNoMarkers = 73
        xlLine = 4
        xlLineMarkers = 65
        xlPie = 5
        xlColumnStacked = 52
        xlBarClustered = 57
        xlArea = 1
        xlAreaStacked = 76
        xlBarStacked = 58
        xlColumnClustered = 51
        xlXYScatter = -4169
        xlXYScatterLines = 74
    End Enum

    Public Enum XlCopyPictureFormat
        xlPicture = -4147
    End Enum

    Public Enum XlCutCopyMode
        xlCopy = 1
        xlCut = 2
    End Enum

    Public Enum XlDataLabelPosition
        xlLabelPositionAbove = 0
        xlLabelPositionBelow = 1
        xlLabelPositionBestFit = 5
        xlLabelPositionCenter = -4108
        xlLabelPositionLeft = -4131
        xlLabelPositionRight = -4152
    End Enum

    Public Enum XlDirection
        xlToLeft = -4159
        xlToRight = -4161
        xlDown = -4121
        xlUp = -4162
    End Enum

    Public Enum XlEndStyleCap
        xlCap = 1
        xlNoCap = 2
    End Enum

    Public Enum XlErrorBarDirection
        xlX = -4168
        xlY = 1
    End Enum

    ''' <summary>
    ''' Excel's enum also has xlErrorBarIncludeBoth (1) and xlErrorBarIncludeNone (-4142); neither
    ''' is defined in this stub.
    ''' </summary>
    Public Enum XlErrorBarInclude
        xlErrorBarIncludeMinusValues = 3
        xlErrorBarIncludePlusValues = 2
    End Enum

    Public Enum XlErrorBarType
        xlErrorBarTypeCustom = -4114
        xlErrorBarTypeFixedValue = 1
    End Enum

    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
    End Enum

    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
    End Enum

    Public Enum XlFixedFormatType
        xlTypePDF = 0
    End Enum

    Public Enum XlHAlign
        xlHAlignGeneral = 1
        xlHAlignJustify = -4130
        xlHAlignFill = 5
        xlHAlignCenterAcrossSelection = 7
        xlHAlignDistributed = -4117
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    Public Enum XlVAlign
        xlVAlignJustify = -4130
        xlVAlignDistributed = -4117
        xlVAlignBottom = -4107
        xlVAlignCenter = -4108
        xlVAlignTop = -4160
    End Enum

    Public Enum XlLineStyle
        xlLineStyleNone = -4142
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlSlantDashDot = 13
    End Enum

    Public Enum XlMarkerStyle
        xlMarkerStyleCircle = 8
        xlMarkerStyleDash = -4115
        xlMarkerStyleDiamond = 2
        xlMarkerStyleDot = -4118
        xlMarkerStyleSquare = 1
        xlMarkerStyleStar = 5
        xlMarkerStyleTriangle = 3
        xlMarkerStyleX = -4168
        xlMarkerStylePlus = 9
        xlMarkerStyleAutomatic = -4105
        xlMarkerStyleNone = -4142
    End Enum

    ''' <summary>
    ''' Excel's XlOrientation also has xlVertical (-4166), which is missing here.
    ''' </summary>
    Public Enum XlOrientation
        xlDownward = -4170
        xlHorizontal = -4128
        xlUpward = -4171
    End Enum

    Public Enum XlPasteSpecialOperation
        xlPasteSpecialOperationNone = -4142
    End Enum

    Public Enum XlPasteType
        xlPasteFormulas = -4123
        xlPasteAll = -4104
        xlPasteColumnWidths = 8
        xlPasteFormats = -4122
        xlPasteValues = -4163
        xlPasteValuesAndNumberFormats = 12
    End Enum

    Public Enum XlPattern
        xlPatternNone = -4142
        xlPatternAutomatic = -4105
        xlPatternChecker = 9
        xlPatternCrissCross = 16
        xlPatternDown = -4121
        xlPatternGray16 = 17
        xlPatternGray25 = -4124
        xlPatternGray50 = -4125
        xlPatternGray75 = -4126
        xlPatternGray8 = 18
        xlPatternGrid = 15
        xlPatternHorizontal = -4128
        xlPatternLightDown = 13
        xlPatternLightHorizontal = 11
        xlPatternLightUp = 14
        xlPatternLightVertical = 12
        xlPatternSemiGray75 = 10
        xlPatternSolid = 1
        xlPatternUp = -4162
        xlPatternVertical = -4166
    End Enum

    Public Enum XlPictureAppearance
        xlScreen = 1
    End Enum

    Public Enum XlPivotTableSourceType
        xlDatabase = 1
        xlExternal = 2
    End Enum

    Public Enum XlPlacement
        xlMoveAndSize = 1
        xlFreeFloating = 3
        xlMove = 2
    End Enum

    Public Enum XlReferenceStyle
        xlA1 = 1
    End Enum

    Public Enum XlSaveAction
        xlDoNotSaveChanges = 2
        xlSaveChanges = 1
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Enum XlSearchDirection
        xlNext = 1
        xlPrevious = 2
    End Enum

    Public Enum XlSearchOrder
        xlByColumns = 2
        xlByRows = 1
    End Enum

    Public Enum XlSheetVisibility
        xlSheetHidden = 0
        xlSheetVeryHidden = 2
        xlSheetVisible = -1
    End Enum

    Public Enum XlTickLabelOrientation
        xlTickLabelOrientationAutomatic = -4105
        xlTickLabelOrientationDownward = -4170
        xlTickLabelOrientationHorizontal = -4128
        xlTickLabelOrientationUpward = -4171
        xlTickLabelOrientationVertical = -4166
        ''' <summary>
        ''' These last three members copy XlOrientation's names into this enum. Excel's
        ''' XlTickLabelOrientation has only the five xlTickLabelOrientation members, so code that
        ''' uses these three names here will not build against the real interop.
        ''' </summary>
        xlDownward = -4170
        xlHorizontal = -4128
        xlUpward = -4171
    End Enum

    ''' <summary>
    ''' Excel's enum also has xlTickLabelPositionHigh (-4127), which is missing here.
    ''' </summary>
    Public Enum XlTickLabelPosition
        xlTickLabelPositionLow = -4134
        xlTickLabelPositionNextToAxis = 4
        xlTickLabelPositionNone = -4142
    End Enum

    Public Enum XlTickMark
        xlTickMarkInside = 2
        xlTickMarkOutside = 3
        xlTickMarkCross = 4
        xlTickMarkNone = -4142
    End Enum

    Public Enum XlWBATemplate
        xlWBATWorksheet = -4167
    End Enum

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    Public Enum XlRgbColor
        rgbBlack = 0
    End Enum

    Public Enum XlRangeValueDataType
        xlRangeValueDefault = 10
        xlRangeValueXMLSpreadsheet = 11
        xlRangeValueMSPersistXML = 12
    End Enum
    Public Enum XlInsertShiftDirection
        xlShiftDown = -4121
        xlShiftToRight = -4161
    End Enum

    Public Enum XlDeleteShiftDirection
        xlShiftUp = -4162
        xlShiftToLeft = -4159
    End Enum

    Public Enum XlLookAt
        xlWhole = 1
        xlPart = 2
    End Enum

    Public Enum XlFindLookIn
        xlFormulas = -4123
        xlValues = -4163
        xlComments = -4144
    End Enum

    ''' <summary>
    ''' Excel's enum also has xlUnderlineStyleSingleAccounting (4) and
    ''' xlUnderlineStyleDoubleAccounting (5). They are missing here, which is why Font.Underline
    ''' below uses the bare numbers 4 and 5.
    ''' </summary>
    Public Enum XlUnderlineStyle
        xlUnderlineStyleNone = -4142
        xlUnderlineStyleSingle = 2
        xlUnderlineStyleDouble = -4119
    End Enum

    Public Enum XlColorIndex
        xlColorIndexNone = -4142
        xlColorIndexAutomatic = -4105
    End Enum

    Public Enum XlBordersIndex
        xlDiagonalDown = 5
        xlDiagonalUp = 6
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlRowCol
        xlRows = 1
        xlColumns = 2
    End Enum

End Namespace
