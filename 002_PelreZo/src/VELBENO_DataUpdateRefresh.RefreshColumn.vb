' Rebuilds the calculation-sheet rows behind a column chart, then re-points the workbook names its
' series read, restyles newly added points and links their data labels. Input comes either from up
' to four front, back and axis source ranges or from pivot-table fields. The single shared method
' runs in fixed stages. It parses the chart's first shape name into a name stem and looks up the
' prefixed workbook names. It resizes the block of calc rows, writes links or pivot values, and
' derives output, label and highlight columns from them. New points and labels copy the styling of
' the last entry that existed before the refresh, so the old entry count is read from the names
' before any of them is re-pointed.
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Drawing
Imports NLog

Partial Public Class VELBENO_DataUpdateRefresh

#Region "REFRESH Data"
    ''' <summary>
    ''' This function refreshes the data from the source tab.
    ''' </summary>
    ''' <param name="paramChart">Object of the chart, you want to refresh</param>
    ''' <param name="Front1">Address of the front data (i.e. 'CALC'!AI13:BH13)</param>
    ''' <param name="Back1">Address of the back data (i.e. 'CALC'!AI14:BH14)</param>
    ''' <param name="BackBool">Tells whether the Addresses of the back series have been handled (True) or not (False)</param>
    ''' <param name="Axis1">Address of the date row (i.e. 'CALC'!AI2:BH2)</param>
    ''' <remarks>Front and back 1-4 are string with the range. If no range no string => no code section</remarks>
    Public Shared Sub RefreshChartDataCOLUMN(ByVal paramChart As Excel.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal BackBool As Boolean = False, Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional ByVal PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)

        ' Back-series highlight colour and pattern, read from the last back entry that existed
        ' before the refresh; only the back path assigns them, and every use of them is on that
        ' path too.
        Dim iBackColor As Color
        Dim iBackPattNo As Integer
        Dim iBackPatt As MsoPatternType
        Dim iBaseBackColor As Color
        ' Raw back baseline line-pattern and line-style numbers, kept beside their translated enum
        ' values because the raw numbers are written into the calc columns for new rows while the
        ' enums are applied to the chart point outlines.
        Dim intBaseBackLinePatt As Integer
        Dim iBaseBackLineDash As MsoLineDashStyle
        Dim intBaseBackLineStyle As Integer
        Dim iBaseBackLineStyle As MsoLineStyle
        ' Outline weights read once from the template front and back points and then applied to
        ' every newly added point of every matching series, so all new points share the template's
        ' weight.
        Dim dblFrontLineWeight, dblBackLineWeight As Double
        ' Font settings of the template label, held as Object so the values the label reports are
        ' written back unchanged to each relinked label of the same series.
        Dim objFontName, objFontSize, objFontBold, objFontItalic, objFontUnderline, objFontStrikethrough, objFontColor As Object
        ' Position and text transparency of the template label; unlike the font values they are
        ' reapplied even when reading the template failed, in which case they keep whatever an
        ' earlier label series or the default left in them.
        Dim LabelPosition As Excel.XlDataLabelPosition
        Dim sglTransparency As Single

        ' The host application comes from the add-in instance rather than from paramChart; every
        ' sheet, range and address lookup below goes through it and through its active workbook.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' These references start as Nothing and every one of them is handed to the Finally block,
        ' so the early jump to cancel, a caught exception and a normal finish all release the same
        ' set.
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlWindow As Object = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Dim chtChart As Excel.Chart = Nothing
        Dim xlShapes As Excel.Shapes = Nothing
        Dim xlShape As Excel.Shape = Nothing
        Dim xlChartArea As Excel.ChartArea = Nothing
        Dim xlPlotArea As Excel.PlotArea = Nothing
        Dim xlNames As Excel.Names = Nothing
        Dim xlPoints As Excel.Points = Nothing
        Dim xlPoint As Excel.Point = Nothing
        Dim xlSeries As Excel.Series = Nothing
        Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
        ' Workbook names resolved from the stem. The back-series names stay Nothing unless
        ' BackBool is True, which is what lets the IsNot Nothing guards further down skip all back
        ' re-pointing when there is no back series.
        Dim xlNameFront, xlNameOutput, xlNameVl, xlNameLabFrontShow, xlNameLabFrontPos, xlNameLabFrontValPlus, xlNameLabFrontValMinus As Excel.Name
        Dim xlNameScaleMin, xlNameScaleMax, xlNameScaleMinEdit, xlNameScaleMaxEdit As Excel.Name
        Dim xlNameHighFrontColor, xlNameHighFrontAlpha, xlNameHighFrontLine, xlNameHighFrontFill, xlNameHighFrontTransp, xlNameHighFrontPatt As Excel.Name
        Dim xlNameShape, xlNameBack, xlNameVlBack, xlNameLabBackShow, xlNameLabBackPos, xlNameLabBackValPlus, xlNameLabBackValMinus As Excel.Name
        Dim xlNameHighBackColor, xlNameHighBackAlpha, xlNameHighBackLine, xlNameHighBackFill, xlNameHighBackTransp, xlNameHighBackPatt As Excel.Name
        Dim xlNameFrontInput, xlNameBackInput, xlNameAxisInput As Excel.Name
        ' Front highlight ranges (Rng) and the one template cell taken from each of them at index
        ' iArrFrom (Cell); the template colour and pattern for all new front points come from
        ' these cells.
        Dim xlRngFront, xlRngHighFrontAlpha, xlRngHighFrontLine, xlRngHighFrontFill, xlRngHighFrontTransp, xlRngHighFrontPatt As Excel.Range
        Dim xlCellHighFrontAlpha, xlCellHighFrontLine, xlCellHighFrontFill, xlCellHighFrontTransp, xlCellHighFrontPatt As Excel.Range
        Dim xlRngBack, xlRngHighBackAlpha, xlRngHighBackLine, xlRngHighBackFill, xlRngHighBackTransp, xlRngHighBackPatt As Excel.Range
        Dim xlCellHighBackAlpha, xlCellHighBackLine, xlCellHighBackFill, xlCellHighBackTransp, xlCellHighBackPatt As Excel.Range
        Dim xlNameHighBaseFrontColor, xlNameHighBaseFrontAlpha, xlNameHighBaseFrontLine, xlNameHighBaseFrontPatt, xlNameHighBaseFrontPattLogic, xlNameHighBaseFrontLineLogic As Excel.Name
        Dim xlNameHighBaseBackColor, xlNameHighBaseBackAlpha, xlNameHighBaseBackLine, xlNameHighBaseBackPatt, xlNameHighBaseBackPattLogic, xlNameHighBaseBackLineLogic As Excel.Name
        Dim xlRngHighBaseFrontColor, xlRngHighBaseFrontAlpha, xlRngHighBaseFrontLine, xlRngHighBaseFrontPatt, xlRngHighBaseFrontPattLogic, xlRngHighBaseFrontLineLogic As Excel.Range
        Dim xlRngHighBaseBackColor, xlRngHighBaseBackAlpha, xlRngHighBaseBackLine, xlRngHighBaseBackPatt, xlRngHighBaseBackPattLogic, xlRngHighBaseBackLineLogic As Excel.Range
        Dim xlCellHighBaseFrontColor, xlCellHighBaseFrontAlpha, xlCellHighBaseFrontLine, xlCellHighBaseFrontPatt, xlCellHighBaseFrontPattLogic, xlCellHighBaseFrontLineLogic As Excel.Range
        Dim xlCellHighBaseBackColor, xlCellHighBaseBackAlpha, xlCellHighBaseBackLine, xlCellHighBaseBackPatt, xlCellHighBaseBackPattLogic, xlCellHighBaseBackLineLogic As Excel.Range
        ' Scratch cell references reassigned inside the write loops; each is set back to Nothing
        ' after use, so at most the last one is still held when Finally releases it.
        Dim xlRngOutput, xlRngHalp, xlRngDataFrontConst, xlRngDataFrontRow, xlRngDataFrontRowEnd As Excel.Range
        Dim xlSheetData As Excel.Worksheet
        Dim xlRngSource, xlRngDataFrontRow2, xlRngDataColumn, xlRngDataFrontRow2R As Excel.Range
        Dim xlRngHighB, xlRngHighG, xlRngHighR, xlRngHighA, xlRngHighP As Excel.Range
        Dim xlSeriesAxis As Excel.Series
        ' Source ranges and their Cells views for the up to four front, back and axis address
        ' strings; a slot stays Nothing when its string is empty, and every later use is guarded
        ' by the same empty-string test.
        Dim rgSourceDATA1FRONT, rgSourceDATA2FRONT, rgSourceDATA3FRONT, rgSourceDATA4FRONT As Excel.Range
        Dim rgSourceDATA1BACK, rgSourceDATA2BACK, rgSourceDATA3BACK, rgSourceDATA4BACK As Excel.Range
        Dim rgSourceDATA1AXIS, rgSourceDATA2AXIS, rgSourceDATA3AXIS, rgSourceDATA4AXIS As Excel.Range
        Dim xlCellsFront1, xlCellsFront2, xlCellsFront3, xlCellsFront4 As Excel.Range
        Dim xlCellsBack1, xlCellsBack2, xlCellsBack3, xlCellsBack4 As Excel.Range
        Dim xlCellsAxis1, xlCellsAxis2, xlCellsAxis3, xlCellsAxis4 As Excel.Range
        Dim xlRngTempFror As Excel.Range
        Dim xlAxis As Excel.Axis
        Dim xlDataLabel As Excel.DataLabel
        Dim xlDataLabels As Excel.DataLabels
        Dim xlNameCheck As Excel.Name

        'This value will store the width of the front data series in case that the chart is a clustered column chart and thus the size of 
        'the elements has to be corrected when the chart is rescaled. 
        Dim dblChtSizeFront As Double = VELBENO_Language.ChtSizeFront
        ' Both sizes are replaced by the chart's own initial size correction before they are used,
        ' and they are only used for the final ChangeChartSize call inside the prefix branch.
        Dim dblChtSizeBack As Double = VELBENO_Language.ChtSizeBack

        ' Begin marker; the matching END entry sits after the cancel label, so it is written after
        ' a normal finish, after a caught error and after the early jump alike.
        LoggerExtensions.InfoExtended(Log, "BEG", "RefreshChartDataCOLUMN", 1844)

        ' The Using block disposes the helper on every exit from the Try, including the GoTo
        ' cancel jump and caught exceptions, and it does so before the END entry is logged.
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                ' Names and the calc sheet are taken from the workbook active at call time, so the
                ' chart passed in has to belong to it; a missing calc sheet throws and ends in the
                ' outer Catch before anything changes.
                xlBook = xlApp.ActiveWorkbook

                xlSheet = xlBook.Worksheets(VELBENO_Language.CalcSheetName)

                ' All prefixed names below are looked up in this one workbook-level Names
                ' collection, so names defined only at sheet level would not be found.
                xlNames = xlBook.Names

                'Pointing to the chart from the input parameter
                chtChart = paramChart
                ' The series collection taken here is scanned three times later: once for the Axis
                ' series, once for point formatting and once for linking data labels.
                With chtChart
                    'reference to chart area
                    xlChartArea = .ChartArea

                    'Sets up references to the plot area
                    xlPlotArea = .PlotArea

                    'Sets up references to the shapes
                    xlShapes = .Shapes

                    'collection of all the series in the chart
                    xlSeriesCollection = .SeriesCollection()
                End With

                ' The chart's first embedded shape carries the encoded name that all workbook
                ' names are derived from; when Item(1) returns Nothing the method jumps to cancel,
                ' with Finally and the Using disposal still running first.
                If xlShapes.Item(1) IsNot Nothing Then
                    xlShape = xlShapes.Item(1)
                Else
                    GoTo cancel
                End If

                ' Only charts whose first shape name starts with the chart prefix are refreshed;
                ' any other chart falls through with nothing changed except that its references
                ' are released.
                If Left(xlShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    ' intStart is the zero-based index of the second underscore and intEnd that of
                    ' the first #; for a shape named X_1_COL#2 with chart prefix X, intStart is 3
                    ' and intEnd is 7.
                    Dim intStart = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim intEnd = xlShape.Name.IndexOf("#")

                    Dim strType = Mid(xlShape.Name, intStart + 2, intEnd - intStart - 1) 'Has to be formatted, because Mid starts at 1 not at 0
                    ' Everything before the #, so X_1_COL#2 gives X_1_COL; the same text is later
                    ' used unchanged as the name of the range that marks the chart's block of calc
                    ' rows.
                    Dim strTemp = Left(xlShape.Name, intEnd) 'The prefix that describes which inputs should be updated
                    ' Swapping the chart prefix for the general prefix turns the shape-name stem
                    ' into the stem of every workbook name used below; Replace changes every
                    ' occurrence with a case-sensitive compare, not only the leading one.
                    Dim strPrefix = Replace(strTemp, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                    Dim strChartSheetLinkName = Right(Left(xlShape.Name, intEnd + 2), 1)

                    'Reading the data here, to have the correct initial chart size for all calculations down the line
                    dblChtSizeFront = ReturnInitialChartSizeCorrection(chtChart)
                    ' The back size reuses the front correction, so the final ChangeChartSize call
                    ' receives the same value for both series, measured before any row or series
                    ' change.
                    dblChtSizeBack = dblChtSizeFront

                    'LOADING STABLE VALUES ON THE CALC TAB

                    Dim strFirstCalcCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn))
                    ' Calc-sheet columns are fixed offsets from CalcSheetFirstColumn. The column
                    ' just before it holds one axis-label flag per row. Several offsets hold data
                    ' other than their variable names suggest, so the comments at each write below
                    ' state which offset receives what; changing an offset here moves that data
                    ' for every chart that uses this calc sheet.
                    Dim strSecondtoLastCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 1))
                    ' Offsets +1, +2 and +3 receive the front, back and axis input values, either
                    ' as link formulas or as pivot constants, starting one row below the block's
                    ' first row.
                    Dim strFrontCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                    Dim strBackCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                    Dim strAxisCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                    ' Offset +4 (strCheck) receives the front values with blanks and text turned
                    ' into empty strings; the front output name, which the chart's front series
                    ' read, is re-pointed to this column.
                    Dim strCheck As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 4))
                    ' Offset +5 (strLabFrontSwitch) receives the cleaned back values and becomes
                    ' the back output column; offset +6 (strLabFrontPos) receives the axis label
                    ' formulas.
                    Dim strLabFrontSwitch As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 5))
                    Dim strLabFrontPos As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 6))
                    ' Offsets +7 and +8 receive the cleaned front and back values with empty
                    ' entries replaced by 0, for the two vertical-line names.
                    Dim strLabFrontValPlus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 7))
                    Dim strLabFrontValMinus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 8))
                    ' Offset +9 (strLabBackSwitch) is only read here: its first data row is the
                    ' selector for which front labels show. Offset +10 (strLabBackPos) receives
                    ' the front label x positions.
                    Dim strLabBackSwitch As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 9))
                    Dim strLabBackPos As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 10))
                    ' Offsets +11 and +12 receive the front label values, the first for values of
                    ' 0 or more and the second for values below 0.
                    Dim strLabBackValPlus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 11))
                    Dim strLabBackValMinus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 12))
                    ' Offset +13 is the back label selector (first data row only), +14 receives
                    ' the back label positions, and +15 and +16 receive the back label values for
                    ' values of 0 or more and below 0.
                    Dim strScaleMinValue As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 13))
                    Dim strScaleMaxValue As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 14))
                    Dim strScaleMin As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 15))
                    Dim strScaleMax As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 16))

                    Dim strHighFrontColor As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 24))
                    Dim strHighFrontAlpha As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 25))
                    Dim strHighFrontLine As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 26))
                    Dim strHighFrontChk As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 27))

                    ' Front highlight block for new rows: +28 gets a 0, +29 to +32 the alpha, red,
                    ' green and blue of the front highlight colour, and +33 its raw pattern
                    ' number.
                    Dim strHighFrontFill As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 28))
                    Dim strHighFrontTransp As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 29))
                    Dim strHighFrontPattFG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 30))
                    Dim strHighFrontPattBG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 31))
                    Dim strHighFrontPatt As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 32))
                    Dim strHighFrontLineLineWeight As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 33))
                    ' Back highlight block for new rows starts here: +34 gets a 0, +35 to +38 the
                    ' alpha, red, green and blue of the back highlight colour, and +39 its raw
                    ' pattern number.
                    Dim strHighFrontLineLineStyle As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 34))

                    Dim strHighBackColor As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 35))
                    Dim strHighBackAlpha As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 36))
                    Dim strHighBackLine As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 37))
                    Dim strHighBackChk As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 38))

                    ' Offsets +40 to +45 receive the front baseline alpha, red, green, blue, raw
                    ' line pattern and raw line style for new front rows, despite the Back in
                    ' these variable names.
                    Dim strHighBackFill As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 39))
                    Dim strHighBackTransp As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 40))
                    Dim strHighBackPattFG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 41))
                    Dim strHighBackPattBG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 42))
                    Dim strHighBackPatt As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 43))
                    Dim strHighBackLineLineWeight As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 44))
                    Dim strHighBackLineLineStyle As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 45))

                    ' Offsets +46 to +51 receive the back baseline alpha, red, green, blue, raw
                    ' line pattern and raw line style for new back rows.
                    Dim strHighBaseBackColorCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 46))
                    Dim strHighBaseBackAlphaCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 47))
                    Dim strHighBaseBackLineCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 48))
                    Dim strHighBaseBackPattCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 49))
                    Dim strHighBaseBackPattLogicCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 50))
                    Dim strHighBaseBackLineLogicCol As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 51))

                    ' These values are read out in order to name the different parts of the charts
                    Dim strDataAxis As String = strPrefix & "_DATA_AXIS_INPUT"
                    ' Names ending in _INPUT are re-pointed to the raw front, back and axis
                    ' columns once those columns are filled, so they always span exactly the rows
                    ' written.
                    Dim strDataFront As String = strPrefix & "_DATA_FRONT_INPUT"
                    Dim strDataBack As String = strPrefix & "_DATA_BACK_INPUT"
                    Dim strDataFrontPT As String = strPrefix & "_DATA_FRONT_INPUT_PT"
                    Dim strDataBackPT As String = strPrefix & "_DATA_BACK_INPUT_PT"
                    Dim strDataAxisPT As String = strPrefix & "_DATA_AXIS_INPUT_PT"

                    ' _DATA_FRONT and _DATA_BACK end up on the cleaned value columns and also
                    ' serve as the substrings that pick which chart series get point formatting.
                    ' _DATA_AXIS and _DATA_AXIS_CHECK must both exist for the axis-label columns
                    ' to be built outside pivot mode.
                    Dim strOutputFront As String = strPrefix & "_DATA_FRONT"
                    Dim strOutputBack As String = strPrefix & "_DATA_BACK"
                    Dim strOutputAxis As String = strPrefix & "_DATA_AXIS"
                    Dim strOutputCheck As String = strPrefix & "_DATA_AXIS_CHECK"
                    Dim strVlFront As String = strPrefix & "_VL0_F" '### vertical line
                    Dim strVlBack As String = strPrefix & "_VL0_B" '### vertical line
                    ' The POS names receive the label x positions and the VAL_PL and VAL_MN names
                    ' the label values; the VAL names also identify the label series when their
                    ' data labels are linked to cells.
                    Dim strLabFrontSwitch2 As String = strPrefix & "_LAB_FRONT_SWITCH"
                    Dim strLabFrontPosition2 As String = strPrefix & "_LAB_FRONT_POS"
                    Dim strLabFrontValPositive2 As String = strPrefix & "_LAB_FRONT_VAL_PL"
                    Dim strLabFrontValNegative2 As String = strPrefix & "_LAB_FRONT_VAL_MN"
                    Dim strLabBackSwitch2 As String = strPrefix & "_LAB_BACK_SWITCH"
                    Dim strLabBackPosition2 As String = strPrefix & "_LAB_BACK_POS"
                    Dim strLabBackValPositive2 As String = strPrefix & "_LAB_BACK_VAL_PL"
                    Dim strLabBackValNegative2 As String = strPrefix & "_LAB_BACK_VAL_MN"
                    Dim strScaleMin2 As String = strPrefix & "_DATA_SCALE_MIN"
                    Dim strScaleMax2 As String = strPrefix & "_DATA_SCALE_MAX"
                    Dim strScaleMinEdit2 As String = strPrefix & "_DATA_SCALE_MIN_EDIT"
                    Dim strScaleMaxEdit2 As String = strPrefix & "_DATA_SCALE_MAX_EDIT"

                    ' Highlight suffixes _A, _R, _G and _B hold the alpha, red, green and blue of
                    ' the highlight colour and _P its pattern number, matching the Color.FromArgb
                    ' argument order below; the _C name is pointed at the column of zeros.
                    Dim strHighFrontColor2 As String = strOutputFront & "_HIGHLIGHT_C"
                    Dim strHighFrontAlpha2 As String = strOutputFront & "_HIGHLIGHT_A"
                    Dim strHighFrontLine2 As String = strOutputFront & "_HIGHLIGHT_R"
                    Dim strHighFrontFill2 As String = strOutputFront & "_HIGHLIGHT_G"
                    Dim strHighFrontTransp2 As String = strOutputFront & "_HIGHLIGHT_B"
                    Dim strHighFrontPatt2 As String = strOutputFront & "_HIGHLIGHT_P"

                    Dim strHighBackColor2 As String = strOutputBack & "_HIGHLIGHT_C"
                    Dim strHighBackAlpha2 As String = strOutputBack & "_HIGHLIGHT_A"
                    Dim strHighBackLine2 As String = strOutputBack & "_HIGHLIGHT_R"
                    Dim strHighBackFill2 As String = strOutputBack & "_HIGHLIGHT_G"
                    Dim strHighBackTransp2 As String = strOutputBack & "_HIGHLIGHT_B"
                    Dim strHighBackPatt2 As String = strOutputBack & "_HIGHLIGHT_P"

                    ' Baseline names use _BF_A, _BF_R, _BF_G and _BF_B for the outline colour's
                    ' channels and _BF_LP and _BF_LS for the raw line pattern and line style
                    ' numbers; the back versions use _BB_ in the same order.
                    Dim strHighBaseFrontColor2 As String = strOutputFront & "_HIGHLIGHT_BF_A"
                    Dim strHighBaseFrontAlpha2 As String = strOutputFront & "_HIGHLIGHT_BF_R"
                    Dim strHighBaseFrontLine2 As String = strOutputFront & "_HIGHLIGHT_BF_G"
                    Dim strHighBaseFrontPatt2 As String = strOutputFront & "_HIGHLIGHT_BF_B"
                    Dim strHighBaseFrontPattLogic As String = strOutputFront & "_HIGHLIGHT_BF_LP"
                    Dim strHighBaseFrontLineLogic As String = strOutputFront & "_HIGHLIGHT_BF_LS"

                    Dim strHighBaseBackColor2 As String = strOutputBack & "_HIGHLIGHT_BB_A"
                    Dim strHighBaseBackAlpha2 As String = strOutputBack & "_HIGHLIGHT_BB_R"
                    Dim strHighBaseBackLine2 As String = strOutputBack & "_HIGHLIGHT_BB_G"
                    Dim strHighBaseBackPatt2 As String = strOutputBack & "_HIGHLIGHT_BB_B"
                    Dim strHighBaseBackPattLogic As String = strOutputBack & "_HIGHLIGHT_BB_LP"
                    Dim strHighBaseBackLineLogic As String = strOutputBack & "_HIGHLIGHT_BB_LS"

                    ' The shape-name stem doubles as a workbook name whose range spans the chart's
                    ' calc block: one header row, the data rows and one closing row.
                    Dim strShape As String = strTemp

                    ' True when category labels are built from the axis column and the primary
                    ' category axis is kept; False removes the axis at the end.
                    Dim blnAxisCol As Boolean
                    ' Front entry count before this refresh, taken from the front output name; it
                    ' is the index of the template point, label and highlight cell for every new
                    ' front entry.
                    Dim iArrFrom As Integer
                    Dim iFrontColor As Color
                    Dim iFrontPattNo As Integer
                    Dim iFrontPatt As MsoPatternType
                    ' Back counterpart of iArrFrom; it stays 0 when there is no back series, and
                    ' every loop or lookup that uses it is then skipped or guarded.
                    Dim iBaseBackSer As Integer
                    Dim iBaseFrontColor As Color
                    Dim intBaseFrontLinePatt As Integer
                    Dim iBaseFrontLineDash As MsoLineDashStyle
                    Dim intBaseFrontLineStyle As Integer
                    Dim iBaseFrontLineStyle As MsoLineStyle
                    ' Total front, back and axis entry counts, summed over the filled range slots
                    ' or taken from the pivot lists.
                    Dim iArrToFront As Integer
                    Dim iArrToBack As Integer
                    Dim iArrToAxis As Integer
                    ' Sheet row of the block's header cell; data row n sits on sheet row
                    ' iStartRowIndex + n, so with a header on row 20 the third entry is on row 23.
                    Dim iStartRowIndex As Integer
                    ' Largest of the three entry counts, i.e. the number of data rows the calc
                    ' block has to hold after resizing.
                    Dim iLoopQuantity As Integer
                    ' Number of data rows the block held before resizing, taken from the stem
                    ' range size.
                    Dim intFrontCalcLength As Integer
                    Dim RowIndex As Integer
                    ' Set once the template outline weight has been read, so the weight comes from
                    ' the first matching series only and is reused for any later one.
                    Dim blnFrontLine As Boolean
                    Dim blnBackLine As Boolean
                    Dim strNumberFormat As String
                    Dim strLabelAddress As String
                    ' First label index to relink in a label series: the template index, or the
                    ' last label when the series holds fewer labels than that.
                    Dim intLabelStart As Integer
                    ' Set when reading the template font fails; fonts are then left as they are on
                    ' the relinked labels, while position and transparency are still written.
                    Dim blnFontError As Boolean

                    '===> Get names from Name Manager <===

                    Try
                        ' Both lookups throw for a missing name, which is how blnAxisCol becomes
                        ' False: outside pivot mode the axis label columns are built only for
                        ' charts that define both axis output names.
                        xlNameOutput = xlNames.Item(strOutputAxis)
                        xlNameCheck = xlNames.Item(strOutputCheck)
                        blnAxisCol = True
                    Catch exNames As Exception
                        blnAxisCol = False
                    End Try

                    'In this section the data from the form and the pivot will be added
                    If PivotCheck Then
                        ' A back pivot field forces the back path on, so the back names are
                        ' resolved and the back columns filled even when the caller passed
                        ' BackBool as False.
                        If PtDataFieldBackName <> "" Then
                            BackBool = True
                        End If
                        ' In pivot mode the caller's flag can switch axis labels on here; the same
                        ' flag is applied again after the labels are linked so that it can also
                        ' switch them off.
                        If PtAxisBool Then
                            blnAxisCol = True
                        End If
                    End If

                    ' Names.Item throws for an unknown name and these lookups have no local
                    ' handler, so any missing prefixed name ends the refresh in the outer Catch
                    ' before the calc sheet or chart has been changed.
                    xlNameFront = xlNames.Item(strOutputFront)
                    If blnAxisCol Then
                        ' Repeated so the name is resolved when PtAxisBool switched the flag on
                        ' after the first lookup failed; if the name does not exist this throws
                        ' and ends the refresh.
                        xlNameOutput = xlNames.Item(strOutputAxis)
                    End If

                    xlNameVl = xlNames.Item(strVlFront) '### vertical line
                    xlNameLabFrontShow = xlNames.Item(strLabFrontSwitch2)
                    xlNameLabFrontPos = xlNames.Item(strLabFrontPosition2)
                    xlNameLabFrontValPlus = xlNames.Item(strLabFrontValPositive2)
                    xlNameLabFrontValMinus = xlNames.Item(strLabFrontValNegative2)
                    xlNameScaleMin = xlNames.Item(strScaleMin2)
                    xlNameScaleMax = xlNames.Item(strScaleMax2)
                    xlNameScaleMinEdit = xlNames.Item(strScaleMinEdit2)
                    xlNameScaleMaxEdit = xlNames.Item(strScaleMaxEdit2)

                    xlNameHighFrontColor = xlNames.Item(strHighFrontColor2)
                    xlNameHighFrontAlpha = xlNames.Item(strHighFrontAlpha2)
                    xlNameHighFrontLine = xlNames.Item(strHighFrontLine2)
                    xlNameHighFrontFill = xlNames.Item(strHighFrontFill2)
                    xlNameHighFrontTransp = xlNames.Item(strHighFrontTransp2)
                    xlNameHighFrontPatt = xlNames.Item(strHighFrontPatt2)

                    xlNameHighBaseFrontColor = xlNames.Item(strHighBaseFrontColor2)
                    xlNameHighBaseFrontAlpha = xlNames.Item(strHighBaseFrontAlpha2)
                    xlNameHighBaseFrontLine = xlNames.Item(strHighBaseFrontLine2)
                    xlNameHighBaseFrontPatt = xlNames.Item(strHighBaseFrontPatt2)
                    xlNameHighBaseFrontPattLogic = xlNames.Item(strHighBaseFrontPattLogic)
                    xlNameHighBaseFrontLineLogic = xlNames.Item(strHighBaseFrontLineLogic)

                    ' The stem name gives the calc block; it must exist because the row count, the
                    ' start row and the insert position are all derived from its range.
                    xlNameShape = xlNames.Item(strShape)
                    xlNameFrontInput = xlNames.Item(strDataFront)
                    If BackBool Then  ' Only first back data set by Back Series
                        xlNameBackInput = xlNames.Item(strDataBack)
                    End If
                    If blnAxisCol Then 'Also done when PT is linked outside for correct labels
                        xlNameAxisInput = xlNames.Item(strDataAxis)
                    End If
                    ' Every back-series name is resolved only on the back path; with BackBool
                    ' False they stay Nothing and the guarded re-pointing further down does
                    ' nothing for them.
                    If BackBool Then
                        xlNameBack = xlNames.Item(strOutputBack)
                        xlNameVlBack = xlNames.Item(strVlBack)
                        xlNameLabBackShow = xlNames.Item(strLabBackSwitch2)
                        xlNameLabBackPos = xlNames.Item(strLabBackPosition2)
                        xlNameLabBackValPlus = xlNames.Item(strLabBackValPositive2)
                        xlNameLabBackValMinus = xlNames.Item(strLabBackValNegative2)

                        xlNameHighBackColor = xlNames.Item(strHighBackColor2)
                        xlNameHighBackAlpha = xlNames.Item(strHighBackAlpha2)
                        xlNameHighBackLine = xlNames.Item(strHighBackLine2)
                        xlNameHighBackFill = xlNames.Item(strHighBackFill2)
                        xlNameHighBackTransp = xlNames.Item(strHighBackTransp2)
                        xlNameHighBackPatt = xlNames.Item(strHighBackPatt2)

                        xlNameHighBaseBackColor = xlNames.Item(strHighBaseBackColor2)
                        xlNameHighBaseBackAlpha = xlNames.Item(strHighBaseBackAlpha2)
                        xlNameHighBaseBackLine = xlNames.Item(strHighBaseBackLine2)
                        xlNameHighBaseBackPatt = xlNames.Item(strHighBaseBackPatt2)
                        xlNameHighBaseBackPattLogic = xlNames.Item(strHighBaseBackPattLogic)
                        xlNameHighBaseBackLineLogic = xlNames.Item(strHighBaseBackLineLogic)
                    End If

                    '======> Get names finish <=====

                    'Name from where the constant values are read out, like initial and first bar
                    xlRngFront = xlNameFront.RefersToRange
                    ' Count gives the number of cells in the current front output range, so
                    ' Item(iArrFrom) below is its last cell, the last entry before this refresh;
                    ' all new front entries copy their styles from it.
                    iArrFrom = xlRngFront.Count        ' Get first row of range
                    xlRngHighFrontAlpha = xlNameHighFrontAlpha.RefersToRange
                    xlRngHighFrontLine = xlNameHighFrontLine.RefersToRange
                    xlRngHighFrontFill = xlNameHighFrontFill.RefersToRange
                    xlRngHighFrontTransp = xlNameHighFrontTransp.RefersToRange
                    xlRngHighFrontPatt = xlNameHighFrontPatt.RefersToRange
                    ' Every highlight range is read at the same index, so the template colour and
                    ' pattern come from the same entry as the template point whose outline weight
                    ' is read later.
                    xlCellHighFrontAlpha = xlRngHighFrontAlpha.Item(iArrFrom)
                    xlCellHighFrontLine = xlRngHighFrontLine.Item(iArrFrom)
                    xlCellHighFrontFill = xlRngHighFrontFill.Item(iArrFrom)
                    xlCellHighFrontTransp = xlRngHighFrontTransp.Item(iArrFrom)
                    xlCellHighFrontPatt = xlRngHighFrontPatt.Item(iArrFrom)
                    ' Get highlight styles
                    iFrontColor = Color.FromArgb(CInt(xlCellHighFrontAlpha.Value), CInt(xlCellHighFrontLine.Value), CInt(xlCellHighFrontFill.Value), CInt(xlCellHighFrontTransp.Value))
                    ' The colour above is built as alpha, red, green, blue from the _A, _R, _G and
                    ' _B cells; Color.FromArgb throws when any of them lies outside 0 to 255,
                    ' which ends the refresh. The raw pattern number decides the fill of new
                    ' points: 0 solid highlight colour, 1 solid white, anything else a translated
                    ' pattern.
                    iFrontPattNo = CInt(xlCellHighFrontPatt.Value)
                    iFrontPatt = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(iFrontPattNo)
                    ' Reset so the back template index is 0 when there is no back series; the back
                    ' label and format steps that use it are then skipped or guarded.
                    iBaseBackSer = 0

                    ' Baseline (outline) styling for new front points is read from the same
                    ' template index as the highlight colour.
                    xlRngHighBaseFrontColor = xlNameHighBaseFrontColor.RefersToRange
                    xlRngHighBaseFrontAlpha = xlNameHighBaseFrontAlpha.RefersToRange
                    xlRngHighBaseFrontLine = xlNameHighBaseFrontLine.RefersToRange
                    xlRngHighBaseFrontPatt = xlNameHighBaseFrontPatt.RefersToRange
                    xlRngHighBaseFrontPattLogic = xlNameHighBaseFrontPattLogic.RefersToRange
                    xlRngHighBaseFrontLineLogic = xlNameHighBaseFrontLineLogic.RefersToRange
                    xlCellHighBaseFrontColor = xlRngHighBaseFrontColor.Item(iArrFrom)
                    xlCellHighBaseFrontAlpha = xlRngHighBaseFrontAlpha.Item(iArrFrom)
                    xlCellHighBaseFrontLine = xlRngHighBaseFrontLine.Item(iArrFrom)
                    xlCellHighBaseFrontPatt = xlRngHighBaseFrontPatt.Item(iArrFrom)
                    xlCellHighBaseFrontPattLogic = xlRngHighBaseFrontPattLogic.Item(iArrFrom)
                    xlCellHighBaseFrontLineLogic = xlRngHighBaseFrontLineLogic.Item(iArrFrom)
                    ' Get highlight baseline styles
                    iBaseFrontColor = Color.FromArgb(CInt(xlCellHighBaseFrontColor.Value), CInt(xlCellHighBaseFrontAlpha.Value), CInt(xlCellHighBaseFrontLine.Value), CInt(xlCellHighBaseFrontPatt.Value))
                    ' The raw pattern and style numbers are kept for writing into the calc columns
                    ' of new rows, while the translated dash and style enums are applied to the
                    ' chart point outlines.
                    intBaseFrontLinePatt = CInt(xlCellHighBaseFrontPattLogic.Value)
                    iBaseFrontLineDash = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(intBaseFrontLinePatt)
                    intBaseFrontLineStyle = CInt(xlCellHighBaseFrontLineLogic.Value)
                    iBaseFrontLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(intBaseFrontLineStyle)

                    If BackBool Then  'Back Series
                        xlRngBack = xlNameBack.RefersToRange
                        ' Back template index: the last back entry before this refresh, read from
                        ' the back output name before it is re-pointed.
                        iBaseBackSer = xlRngBack.Count        ' Get first row of range
                        xlRngHighBackAlpha = xlNameHighBackAlpha.RefersToRange
                        xlRngHighBackLine = xlNameHighBackLine.RefersToRange
                        xlRngHighBackFill = xlNameHighBackFill.RefersToRange
                        xlRngHighBackTransp = xlNameHighBackTransp.RefersToRange
                        xlRngHighBackPatt = xlNameHighBackPatt.RefersToRange
                        xlCellHighBackAlpha = xlRngHighBackAlpha.Item(iBaseBackSer)
                        xlCellHighBackLine = xlRngHighBackLine.Item(iBaseBackSer)
                        xlCellHighBackFill = xlRngHighBackFill.Item(iBaseBackSer)
                        xlCellHighBackTransp = xlRngHighBackTransp.Item(iBaseBackSer)
                        xlCellHighBackPatt = xlRngHighBackPatt.Item(iBaseBackSer)
                        ' Back highlight colour, built with the same channel order and the same 0
                        ' to 255 rule as the front colour.
                        iBackColor = Color.FromArgb(CInt(xlCellHighBackAlpha.Value), CInt(xlCellHighBackLine.Value), CInt(xlCellHighBackFill.Value), CInt(xlCellHighBackTransp.Value))
                        iBackPattNo = CInt(xlCellHighBackPatt.Value)
                        iBackPatt = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(iBackPattNo)

                        xlRngHighBaseBackColor = xlNameHighBaseBackColor.RefersToRange
                        xlRngHighBaseBackAlpha = xlNameHighBaseBackAlpha.RefersToRange
                        xlRngHighBaseBackLine = xlNameHighBaseBackLine.RefersToRange
                        xlRngHighBaseBackPatt = xlNameHighBaseBackPatt.RefersToRange
                        xlRngHighBaseBackPattLogic = xlNameHighBaseBackPattLogic.RefersToRange
                        xlRngHighBaseBackLineLogic = xlNameHighBaseBackLineLogic.RefersToRange
                        xlCellHighBaseBackColor = xlRngHighBaseBackColor.Item(iBaseBackSer)
                        xlCellHighBaseBackAlpha = xlRngHighBaseBackAlpha.Item(iBaseBackSer)
                        xlCellHighBaseBackLine = xlRngHighBaseBackLine.Item(iBaseBackSer)
                        xlCellHighBaseBackPatt = xlRngHighBaseBackPatt.Item(iBaseBackSer)
                        xlCellHighBaseBackPattLogic = xlRngHighBaseBackPattLogic.Item(iBaseBackSer)
                        xlCellHighBaseBackLineLogic = xlRngHighBaseBackLineLogic.Item(iBaseBackSer)
                        ' Get highlight baseline color
                        iBaseBackColor = Color.FromArgb(CInt(xlCellHighBaseBackColor.Value), CInt(xlCellHighBaseBackAlpha.Value), CInt(xlCellHighBaseBackLine.Value), CInt(xlCellHighBaseBackPatt.Value))
                        intBaseBackLinePatt = CInt(xlCellHighBaseBackPattLogic.Value)
                        ' Translated straight from the cell value, which gives the same result as
                        ' translating intBaseBackLinePatt.
                        iBaseBackLineDash = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(CInt(xlCellHighBaseBackPattLogic.Value))
                        intBaseBackLineStyle = CInt(xlCellHighBaseBackLineLogic.Value)
                        iBaseBackLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(CInt(xlCellHighBaseBackLineLogic.Value))
                    End If

                    'Range with the direct data from the input forms
                    'If not set, no data => leave alone
                    If Front1 <> "" Then
                        ' Application.Range resolves a sheet-qualified address string; an empty
                        ' slot leaves its range Nothing, and each later use of that slot repeats
                        ' the same empty-string test.
                        rgSourceDATA1FRONT = xlApp.Range(Front1)
                    End If

                    If Front2 <> "" Then
                        rgSourceDATA2FRONT = xlApp.Range(Front2)
                    End If

                    If Front3 <> "" Then
                        rgSourceDATA3FRONT = xlApp.Range(Front3)
                    End If

                    If Front4 <> "" Then
                        rgSourceDATA4FRONT = xlApp.Range(Front4)
                    End If

                    If Back1 <> "" Then
                        rgSourceDATA1BACK = xlApp.Range(Back1)
                    End If

                    If Back2 <> "" Then
                        rgSourceDATA2BACK = xlApp.Range(Back2)
                    End If

                    If Back3 <> "" Then
                        rgSourceDATA3BACK = xlApp.Range(Back3)
                    End If

                    If Back4 <> "" Then
                        rgSourceDATA4BACK = xlApp.Range(Back4)
                    End If

                    If Axis1 <> "" Then
                        rgSourceDATA1AXIS = xlApp.Range(Axis1)
                    End If

                    If Axis2 <> "" Then
                        rgSourceDATA2AXIS = xlApp.Range(Axis2)
                    End If

                    If Axis3 <> "" Then
                        rgSourceDATA3AXIS = xlApp.Range(Axis3)
                    End If

                    If Axis4 <> "" Then
                        rgSourceDATA4AXIS = xlApp.Range(Axis4)
                    End If

                    ' Counts add up over the filled slots in order 1 to 4, so the four ranges act
                    ' as one list; Front1 with 12 cells and Front2 with 3 cells give 15 front
                    ' entries.
                    iArrToFront = 0 'reset

                    'Data input range Front 1-4
                    If Front1 <> "" Then
                        xlCellsFront1 = rgSourceDATA1FRONT.Cells
                        iArrToFront = xlCellsFront1.Count
                    End If

                    If Front2 <> "" Then
                        xlCellsFront2 = rgSourceDATA2FRONT.Cells
                        iArrToFront = iArrToFront + xlCellsFront2.Count
                    End If

                    If Front3 <> "" Then
                        xlCellsFront3 = rgSourceDATA3FRONT.Cells
                        iArrToFront = iArrToFront + xlCellsFront3.Count
                    End If

                    If Front4 <> "" Then
                        xlCellsFront4 = rgSourceDATA4FRONT.Cells
                        iArrToFront = iArrToFront + xlCellsFront4.Count
                    End If

                    iArrToBack = 0 'reset

                    'Data input range Back 1-4
                    If Back1 <> "" Then
                        xlCellsBack1 = rgSourceDATA1BACK.Cells
                        iArrToBack = iArrToBack + xlCellsBack1.Count
                    End If

                    If Back2 <> "" Then
                        xlCellsBack2 = rgSourceDATA2BACK.Cells
                        iArrToBack = iArrToBack + xlCellsBack2.Count
                    End If

                    If Back3 <> "" Then
                        xlCellsBack3 = rgSourceDATA3BACK.Cells
                        iArrToBack = iArrToBack + xlCellsBack3.Count
                    End If

                    If Back4 <> "" Then
                        xlCellsBack4 = rgSourceDATA4BACK.Cells
                        iArrToBack = iArrToBack + xlCellsBack4.Count
                    End If

                    ' The axis count follows the same rule; when it is longer than the data it
                    ' still raises the row count through iLoopQuantity.
                    iArrToAxis = 0 'reset
                    'Data input range AXIS 1-4
                    If Axis1 <> "" Then
                        xlCellsAxis1 = rgSourceDATA1AXIS.Cells
                        iArrToAxis = iArrToAxis + xlCellsAxis1.Count
                    End If

                    If Axis2 <> "" Then
                        xlCellsAxis2 = rgSourceDATA2AXIS.Cells
                        iArrToAxis = iArrToAxis + xlCellsAxis2.Count
                    End If

                    If Axis3 <> "" Then
                        xlCellsAxis3 = rgSourceDATA3AXIS.Cells
                        iArrToAxis = iArrToAxis + xlCellsAxis3.Count
                    End If

                    If Axis4 <> "" Then
                        xlCellsAxis4 = rgSourceDATA4AXIS.Cells
                        iArrToAxis = iArrToAxis + xlCellsAxis4.Count
                    End If

                    '########################################################################
                    ' Get arrays with the relevant data - either pivot or input values
                    '########################################################################

                    Dim vntDataInputFrontArrPivot As New List(Of Object) 'Data
                    ' Pivot mode fills these lists instead of reading the range arguments; outside
                    ' pivot mode they stay empty and nothing reads them.
                    Dim vntDataInputBackArrPivot As New List(Of Object) 'Data
                    Dim vntDataInputAxisArrPivot As New List(Of Object) 'Data
                    Dim objDataFrontLoaddataPivot As New List(Of VELBENO_DataConnector.DataItem) 'Data
                    Dim objDataBackLoaddataPivot As New List(Of VELBENO_DataConnector.DataItem) 'Data

                    If PivotCheck Then
                        If PtDataFieldFrontName <> "" Then
                            ' ReadPivotData returns items carrying a Value and a Name; the values
                            ' feed the front and back columns and the names feed the axis column.
                            objDataFrontLoaddataPivot = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If

                        If PtDataFieldBackName <> "" Then
                            objDataBackLoaddataPivot = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If

                        If PtDataFieldFrontName <> "" Then
                            For Each objDataItem As VELBENO_DataConnector.DataItem In objDataFrontLoaddataPivot
                                vntDataInputFrontArrPivot.Add(objDataItem.Value)
                            Next
                        End If

                        If PtDataFieldBackName <> "" Then
                            For Each objDataItem As VELBENO_DataConnector.DataItem In objDataBackLoaddataPivot
                                vntDataInputBackArrPivot.Add(objDataItem.Value)
                            Next
                        End If

                        ' Axis names come from the front field when one is given, otherwise from
                        ' the back field, so back values are matched to these labels only by their
                        ' position in the list.
                        If PtDataFieldFrontName <> "" Then
                            For Each ObjAxisNames As VELBENO_DataConnector.DataItem In objDataFrontLoaddataPivot
                                vntDataInputAxisArrPivot.Add(ObjAxisNames.Name)
                            Next
                        ElseIf PtDataFieldBackName <> "" Then
                            For Each ObjAxisNames As VELBENO_DataConnector.DataItem In objDataBackLoaddataPivot
                                vntDataInputAxisArrPivot.Add(ObjAxisNames.Name)
                            Next
                        End If

                        ' Pivot counts replace any counts taken from the range arguments; the axis
                        ' count is the longer of the two value lists, e.g. 10 front items and no
                        ' back field give 10.
                        iArrToFront = objDataFrontLoaddataPivot.Count
                        iArrToBack = objDataBackLoaddataPivot.Count
                        iArrToAxis = Math.Max(vntDataInputFrontArrPivot.Count, vntDataInputBackArrPivot.Count) '### loop quantity
                    End If

                    '########################################################################
                    'Get the first row for the calculation tab from name manager
                    '########################################################################

                    xlRngDataFrontConst = xlNameShape.RefersToRange
                    xlRngDataFrontRow = xlRngDataFrontConst.Item(1)     '### start row
                    ' The start row is that of the stem range's first cell, the header row; data
                    ' rows begin one row below it.
                    iStartRowIndex = xlRngDataFrontRow.Row
                    ' The closing row is the stem range's last cell; rows are inserted directly
                    ' above it so the new rows fall inside the named range and the name grows with
                    ' them.
                    xlRngDataFrontRowEnd = xlRngDataFrontConst.Item(xlRngDataFrontConst.Count)
                    ' Data rows needed, e.g. 12 front, 12 back and 14 axis entries give 14.
                    iLoopQuantity = Math.Max(iArrToAxis, Math.Max(iArrToFront, iArrToBack)) '### loop quantity

                    '########################################################################
                    'Insert/Delete rows to autofit the calculation tab with the data
                    '########################################################################
                    'intFrontCalcLength is the number of already available rows in the CALC tab
                    'iLoopQuantity is the length, which is passed from PT or from UserForm
                    intFrontCalcLength = xlRngDataFrontConst.Count - 2

                    ' The stem range includes one header and one closing row, so Count - 2 data
                    ' rows exist. With 10 available and 14 needed, four rows are inserted above
                    ' the closing row, each Insert pushing it down by one. With 10 available and 7
                    ' needed, Offset(-3), (-2) and (-1) clear data rows 8, 9 and 10. Rows are
                    ' cleared, not deleted, so the block keeps its size.
                    If iLoopQuantity > intFrontCalcLength Then
                        For intAdd As Integer = iLoopQuantity - intFrontCalcLength To 1 Step -1
                            xlRngDataFrontRowEnd.EntireRow.Insert()
                        Next
                    Else
                        For intDelete As Integer = intFrontCalcLength - iLoopQuantity To 1 Step -1
                            ' Clear on EntireRow empties every column of those sheet rows,
                            ' including cells outside this chart's columns, and removes their
                            ' formatting as well as their contents.
                            xlRngDataFrontRowEnd.Offset(-intDelete, 0).EntireRow.Clear()
                        Next
                    End If

                    '###########################
                    ' Reposition the VL
                    '###########################

                    VELBENO_ChartsMisc.VELBENO_VarianceLine.RePositionVL(chtChart, iLoopQuantity)

                    '###############################################
                    'Creating Front Series
                    '###############################################
                    Dim strarrFrontLink(iArrToFront - 1) As String
                    ' strarrFrontLink has iArrToFront slots and RowIndex runs on across Front1 to
                    ' Front4, so the ranges fill it back to back. Each cell is stored as an
                    ' absolute, sheet-qualified address with single quotes in the sheet name
                    ' doubled, e.g. cell B3 on sheet Q1's becomes 'Q1''s'!$B$3.
                    RowIndex = 1

                    If Front1 <> "" Then
                        For data As Integer = 1 To xlCellsFront1.Count
                            ' Indexing a range with one number walks its cells left to right and
                            ' then row by row, so a multi-row source range is read in that order.
                            xlRngTempFror = rgSourceDATA1FRONT(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrFrontLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Front2 <> "" Then
                        For data As Integer = 1 To xlCellsFront2.Count
                            xlRngTempFror = rgSourceDATA2FRONT(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrFrontLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Front3 <> "" Then
                        For data As Integer = 1 To xlCellsFront3.Count
                            xlRngTempFror = rgSourceDATA3FRONT(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrFrontLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Front4 <> "" Then
                        For data As Integer = 1 To xlCellsFront4.Count
                            xlRngTempFror = rgSourceDATA4FRONT(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrFrontLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    '###############################################
                    'Creating Back Series
                    '###############################################
                    Dim strarrBackLink(iArrToBack - 1) As String
                    ' Back links are built the same way into their own array, with RowIndex
                    ' starting again at 1.
                    RowIndex = 1

                    If Back1 <> "" Then
                        For data As Integer = 1 To xlCellsBack1.Count
                            xlRngTempFror = rgSourceDATA1BACK(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrBackLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Back2 <> "" Then
                        For data As Integer = 1 To xlCellsBack2.Count
                            xlRngTempFror = rgSourceDATA2BACK(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrBackLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Back3 <> "" Then
                        For data As Integer = 1 To xlCellsBack3.Count
                            xlRngTempFror = rgSourceDATA3BACK(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrBackLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Back4 <> "" Then
                        For data As Integer = 1 To xlCellsBack4.Count
                            xlRngTempFror = rgSourceDATA4BACK(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrBackLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    '###############################################
                    '### Creating Axis Series
                    '###############################################
                    Dim strarrAXISLink(iArrToAxis - 1) As String
                    ' Axis links likewise, with RowIndex reset to 1; their count may differ from
                    ' the front and back counts.
                    RowIndex = 1

                    If Axis1 <> "" Then
                        For data As Integer = 1 To xlCellsAxis1.Count
                            xlRngTempFror = rgSourceDATA1AXIS(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrAXISLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Axis2 <> "" Then
                        For data As Integer = 1 To xlCellsAxis2.Count
                            xlRngTempFror = rgSourceDATA2AXIS(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrAXISLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Axis3 <> "" Then
                        For data As Integer = 1 To xlCellsAxis3.Count
                            xlRngTempFror = rgSourceDATA3AXIS(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrAXISLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    If Axis4 <> "" Then
                        For data As Integer = 1 To xlCellsAxis4.Count
                            xlRngTempFror = rgSourceDATA4AXIS(data)
                            xlSheetData = xlRngTempFror.Worksheet
                            Dim TabName As String = xlSheetData.Name
                            strarrAXISLink(RowIndex - 1) = "'" & TabName.Replace("'", "''") & "'" & "!" & xlRngTempFror.Address(1, 1, Excel.XlReferenceStyle.xlA1)
                            RowIndex += 1
                            xlRngTempFror = Nothing
                            xlSheetData = Nothing
                        Next
                    End If

                    '########################################################################
                    ' Rows for data output in Calc Tab
                    '########################################################################

                    If PivotCheck Then
                        ' Pivot values are written directly
                        If iArrToFront <> 0 Then
                            ' Pivot values are written as constants, so the calc sheet does not
                            ' follow later pivot changes until the next refresh; entry n goes to
                            ' data row n.
                            For Row As Integer = 1 To iArrToFront
                                xlRngOutput = xlSheet.Range(strFrontCol & (iStartRowIndex + Row))
                                xlRngOutput.Value = vntDataInputFrontArrPivot.Item(Row - 1)
                                xlRngOutput = Nothing
                            Next
                            ' Re-pointed after the values are written, so the input name covers
                            ' exactly the filled rows, e.g. 12 entries give data rows 1 to 12.
                            xlNameFrontInput.RefersTo = xlSheet.Range(strFrontCol & (iStartRowIndex + 1) & ":" & strFrontCol & (iStartRowIndex + iArrToFront))
                        End If

                        ' A back count above 0 only arises when a back field was given, which also
                        ' set BackBool and so resolved the back input name.
                        If iArrToBack <> 0 Then
                            For Row As Integer = 1 To iArrToBack
                                xlRngOutput = xlSheet.Range(strBackCol & (iStartRowIndex + Row))
                                xlRngOutput.Value = vntDataInputBackArrPivot.Item(Row - 1)
                                xlRngOutput = Nothing
                            Next
                            xlNameBackInput.RefersTo = xlSheet.Range(strBackCol & (iStartRowIndex + 1) & ":" & strBackCol & (iStartRowIndex + iArrToBack))
                        End If

                        ' Axis names go to the axis column even when the axis flag is off, so the
                        ' column and, if it exists, the axis input name still hold them.
                        For Row As Integer = 1 To iArrToAxis
                            xlRngOutput = xlSheet.Range(strAxisCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = vntDataInputAxisArrPivot.Item(Row - 1)
                            xlRngOutput = Nothing
                        Next

                        ' The guard is needed because the axis input name is resolved only when
                        ' blnAxisCol was True at lookup time.
                        If xlNameAxisInput IsNot Nothing Then
                            xlNameAxisInput.RefersTo = xlSheet.Range(strAxisCol & (iStartRowIndex + 1) & ":" & strAxisCol & (iStartRowIndex + iArrToAxis))
                        End If

                    Else
                        ' Loop to Add Data in Front Column
                        For Row As Integer = 1 To iArrToFront
                            ' Each front cell links to its source: a blank or text source shows an
                            ' empty string and a number passes through, so a text header caught in
                            ' a source range becomes an empty cell, not text.
                            xlRngOutput = xlSheet.Range(strFrontCol & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(OR(ISBLANK(" & strarrFrontLink(Row - 1) & "),ISTEXT(" & strarrFrontLink(Row - 1) & ")),""""," & strarrFrontLink(Row - 1) & ")"
                            xlRngOutput = Nothing
                        Next
                        xlNameFrontInput.RefersTo = xlSheet.Range(strFrontCol & (iStartRowIndex + 1) & ":" & strFrontCol & (iStartRowIndex + iArrToFront))

                        If BackBool Then 'only when the back series is linked outside the chart
                            ' Loop to Add Data in Back Column
                            For Row As Integer = 1 To iArrToBack
                                xlRngOutput = xlSheet.Range(strBackCol & (iStartRowIndex + Row))
                                xlRngOutput.Formula = "=IF(OR(ISBLANK(" & strarrBackLink(Row - 1) & "),ISTEXT(" & strarrBackLink(Row - 1) & ")),""""," & strarrBackLink(Row - 1) & ")"
                                xlRngOutput = Nothing
                            Next
                            xlNameBackInput.RefersTo = xlSheet.Range(strBackCol & (iStartRowIndex + 1) & ":" & strBackCol & (iStartRowIndex + iArrToBack))
                        End If

                        ' Loop to Add Data in Axis Column
                        For Row As Integer = 1 To iArrToAxis
                            ' Axis cells keep text, but a blank source becomes a single space, so
                            ' a category without a label still keeps its slot on the axis.
                            xlRngOutput = xlSheet.Range(strAxisCol & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(ISBLANK(" & strarrAXISLink(Row - 1) & "),"" ""," & strarrAXISLink(Row - 1) & ")"
                            xlRngOutput = Nothing
                        Next

                        If xlNameAxisInput IsNot Nothing Then
                            xlNameAxisInput.RefersTo = xlSheet.Range(strAxisCol & (iStartRowIndex + 1) & ":" & strAxisCol & (iStartRowIndex + iArrToAxis))
                        End If
                    End If

                    '###############################################
                    ' Output columns of the front and back data
                    '###############################################
                    For Row As Integer = 1 To iArrToFront
                        ' The cleaned front column (offset +4) repeats the blank and text filter
                        ' on the input column; the front output name, which the chart series read,
                        ' is then re-pointed to it for exactly iArrToFront rows.
                        xlRngSource = xlSheet.Range(strFrontCol & (iStartRowIndex + Row))
                        xlRngOutput = xlSheet.Range(strCheck & (iStartRowIndex + Row))
                        xlRngOutput.Formula = "=IF(OR(ISBLANK(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "),ISTEXT(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & ")),""""," & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & ")"
                        xlRngOutput = Nothing
                        xlRngSource = Nothing
                    Next
                    ' From here on xlNameFront has its new length, which is why iArrFrom had to be
                    ' read from it earlier.
                    xlNameFront.RefersTo = xlSheet.Range(strCheck & (iStartRowIndex + 1) & ":" & strCheck & (iStartRowIndex + iArrToFront))

                    If BackBool Then
                        For Row As Integer = 1 To iArrToBack
                            ' Cleaned back values go to offset +5 and the back output name follows
                            ' them.
                            xlRngSource = xlSheet.Range(strBackCol & (iStartRowIndex + Row))
                            xlRngOutput = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(OR(ISBLANK(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "),ISTEXT(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & ")),""""," & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & ")"
                            xlRngOutput = Nothing
                            xlRngSource = Nothing
                        Next
                        xlNameBack.RefersTo = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + 1) & ":" & strLabFrontSwitch & (iStartRowIndex + iArrToBack))
                    End If

                    '###############################################
                    ' Axis labels
                    '###############################################
                    If blnAxisCol Then
                        ' Every axis flag in the column before the first calc column is reset to
                        ' 1; the order of writing does not affect the result.
                        For Row As Integer = iArrToAxis To 1 Step -1
                            xlRngDataFrontRow2R = xlSheet.Range(strSecondtoLastCol & (iStartRowIndex + Row))
                            xlRngDataFrontRow2R.Value = 1
                            xlRngDataFrontRow2R = Nothing
                        Next

                        For Row As Integer = 1 To iArrToAxis
                            xlRngDataFrontRow2R = xlSheet.Range(strSecondtoLastCol & (iStartRowIndex + Row))
                            xlRngSource = xlSheet.Range(strAxisCol & (iStartRowIndex + Row))
                            xlRngOutput = xlSheet.Range(strLabFrontPos & (iStartRowIndex + Row))
                            ' A label shows the axis text unless its flag cell is 0, in which case
                            ' it is an empty string; a blank axis entry becomes a single space.
                            ' With flag 1 and axis text Jan the label is Jan; with flag 0 it is
                            ' empty.
                            xlRngOutput.Formula = "=IF(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & "=0,"""",IF(ISBLANK(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "),"" ""," & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "))"
                            xlRngOutput = Nothing
                            xlRngSource = Nothing
                            xlRngDataFrontRow2R = Nothing
                        Next
                        ' The axis output name takes the label column and the check name takes the
                        ' flag column, both for iArrToAxis rows.
                        xlNameOutput.RefersTo = xlSheet.Range(strLabFrontPos & (iStartRowIndex + 1) & ":" & strLabFrontPos & (iStartRowIndex + iArrToAxis))
                        xlNameCheck.RefersTo = xlSheet.Range(strSecondtoLastCol & (iStartRowIndex + 1) & ":" & strSecondtoLastCol & (iStartRowIndex + iArrToAxis))
                    End If

                    '###############################################
                    ' Values of the vertical lines
                    '###############################################
                    For Row As Integer = 1 To iArrToFront
                        ' Vertical-line values are the cleaned front values with empty entries
                        ' replaced by 0, so every front category has a number.
                        xlRngHalp = xlSheet.Range(strCheck & (iStartRowIndex + Row))
                        xlRngOutput = xlSheet.Range(strLabFrontValPlus & (iStartRowIndex + Row))
                        xlRngOutput.Formula = "=IF(" & xlRngHalp.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",0," & xlRngHalp.Address(, , Excel.XlReferenceStyle.xlA1) & ")"
                        xlRngOutput = Nothing
                        xlRngHalp = Nothing
                    Next
                    xlNameVl.RefersTo = xlSheet.Range(strLabFrontValPlus & (iStartRowIndex + 1) & ":" & strLabFrontValPlus & (iStartRowIndex + iArrToFront))

                    If BackBool Then
                        For Row As Integer = 1 To iArrToBack
                            xlRngHalp = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngOutput = xlSheet.Range(strLabFrontValMinus & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(" & xlRngHalp.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",0," & xlRngHalp.Address(, , Excel.XlReferenceStyle.xlA1) & ")"
                            xlRngOutput = Nothing
                            xlRngHalp = Nothing
                        Next
                        xlNameVlBack.RefersTo = xlSheet.Range(strLabFrontValMinus & (iStartRowIndex + 1) & ":" & strLabFrontValMinus & (iStartRowIndex + iArrToBack))
                    End If

                    '###############################################
                    ' Label positions
                    '###############################################
                    For Row As Integer = 1 To iLoopQuantity
                        ' Label x positions sit 0.1 to the right of the category number when a
                        ' back series exists and on it otherwise; back labels sit 0.1 to the left.
                        ' For row 3 with a back series, front labels go to 3.1 and back labels to
                        ' 2.9.
                        xlRngOutput = xlSheet.Range(strLabBackPos & (iStartRowIndex + Row))
                        If BackBool Then
                            xlRngOutput.Value = Row + 0.1
                        Else
                            xlRngOutput.Value = Row
                        End If
                        xlRngOutput = Nothing
                    Next
                    ' The front position name spans iLoopQuantity rows, the whole block, not only
                    ' the front entries.
                    xlNameLabFrontPos.RefersTo = xlSheet.Range(strLabBackPos & (iStartRowIndex + 1) & ":" & strLabBackPos & (iStartRowIndex + iLoopQuantity))

                    '###############################################
                    ' Label values front (positive and negative)
                    '###############################################
                    For Row As Integer = 1 To iArrToFront
                        ' The selector is always the first data row of offset +9, written as an
                        ' absolute address, so one cell decides the label rule for every front
                        ' row.
                        xlRngSource = xlSheet.Range(strLabBackSwitch & (iStartRowIndex + 1))
                        xlRngDataFrontRow2 = xlSheet.Range(strCheck & (iStartRowIndex + Row))
                        xlRngDataColumn = xlSheet.Range(strCheck & (iStartRowIndex + 1) & ":" & strCheck & (iStartRowIndex + iArrToFront))
                        xlRngDataFrontRow2R = xlSheet.Range(strCheck & (iStartRowIndex + 1) & ":" & strCheck & (iStartRowIndex + Row))
                        xlRngOutput = xlSheet.Range(strLabBackValPlus & (iStartRowIndex + Row))
                        ' Returns the value only when it is numeric and 0 or more, else #N/A.
                        ' CHOOSE selector: 1 every value, 2 the column minimum, 3 the maximum, 4
                        ' minimum or maximum, 5 values whose running numeric COUNT is odd, 6 the
                        ' first numeric value, 7 the last, 8 first or last, 9 none. An
                        ' empty-string cell compares as larger than 0, so it reaches the empty
                        ' test and gives #N/A.
                        xlRngOutput.Formula = "=IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ">=0,IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "," &
                            "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(OR(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(ISODD(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(OR(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA()),NA())),NA())"
                        xlRngOutput = Nothing
                        xlRngSource = Nothing
                        xlRngDataFrontRow2 = Nothing
                        xlRngDataColumn = Nothing
                        xlRngDataFrontRow2R = Nothing
                    Next
                    xlNameLabFrontValPlus.RefersTo = xlSheet.Range(strLabBackValPlus & (iStartRowIndex + 1) & ":" & strLabBackValPlus & (iStartRowIndex + iArrToFront))

                    For Row As Integer = 1 To iArrToFront
                        xlRngSource = xlSheet.Range(strLabBackSwitch & (iStartRowIndex + 1))
                        xlRngDataFrontRow2 = xlSheet.Range(strCheck & (iStartRowIndex + Row))
                        xlRngDataColumn = xlSheet.Range(strCheck & (iStartRowIndex + 1) & ":" & strCheck & (iStartRowIndex + iArrToFront))
                        xlRngDataFrontRow2R = xlSheet.Range(strCheck & (iStartRowIndex + 1) & ":" & strCheck & (iStartRowIndex + Row))
                        xlRngOutput = xlSheet.Range(strLabBackValMinus & (iStartRowIndex + Row))
                        ' Same rules but only for values below 0, so each numeric value lands in
                        ' exactly one of the two columns. With values 5, empty, 7, -2 and selector
                        ' 5 the running counts are 1, 1, 2, 3: 5 shows in the positive column, -2
                        ' in this one, and 7 (count 2) shows nowhere.
                        xlRngOutput.Formula = "=IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "<0,IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "," &
                            "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(OR(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(ISODD(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                            "IF(OR(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA()),NA())),NA())"
                        xlRngOutput = Nothing
                        xlRngSource = Nothing
                        xlRngDataFrontRow2 = Nothing
                        xlRngDataColumn = Nothing
                        xlRngDataFrontRow2R = Nothing
                    Next
                    xlNameLabFrontValMinus.RefersTo = xlSheet.Range(strLabBackValMinus & (iStartRowIndex + 1) & ":" & strLabBackValMinus & (iStartRowIndex + iArrToFront))

                    '###############################################
                    ' Same for back series
                    '###############################################
                    If BackBool Then    ' Do only if back series are set
                        ' Back label positions are the category number minus 0.1, written to
                        ' offset +14.
                        For Row As Integer = 1 To iArrToBack
                            xlRngOutput = xlSheet.Range(strScaleMaxValue & (iStartRowIndex + Row))
                            xlRngOutput.Value = Row - 0.1
                            xlRngOutput = Nothing
                        Next
                        xlNameLabBackPos.RefersTo = xlSheet.Range(strScaleMaxValue & (iStartRowIndex + 1) & ":" & strScaleMaxValue & (iStartRowIndex + iArrToBack))

                        ' Back label values repeat the front rules on the cleaned back column,
                        ' with their own selector in the first data row of offset +13 and output
                        ' at offsets +15 (0 or more) and +16 (below 0).
                        For Row As Integer = 1 To iArrToBack
                            xlRngSource = xlSheet.Range(strScaleMinValue & (iStartRowIndex + 1))
                            xlRngDataFrontRow2 = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngDataColumn = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + 1) & ":" & strLabFrontSwitch & (iStartRowIndex + iArrToBack))
                            xlRngDataFrontRow2R = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + 1) & ":" & strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngOutput = xlSheet.Range(strScaleMin & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ">=0,IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "," &
                                "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(OR(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(ISODD(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(OR(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA()),NA())),NA())"
                            xlRngOutput = Nothing
                            xlRngSource = Nothing
                            xlRngDataFrontRow2 = Nothing
                            xlRngDataColumn = Nothing
                            xlRngDataFrontRow2R = Nothing
                        Next
                        xlNameLabBackValPlus.RefersTo = xlSheet.Range(strScaleMin & (iStartRowIndex + 1) & ":" & strScaleMin & (iStartRowIndex + iArrToBack))

                        For Row As Integer = 1 To iArrToBack
                            xlRngSource = xlSheet.Range(strScaleMinValue & (iStartRowIndex + 1))
                            xlRngDataFrontRow2 = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngDataColumn = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + 1) & ":" & strLabFrontSwitch & (iStartRowIndex + iArrToBack))
                            xlRngDataFrontRow2R = xlSheet.Range(strLabFrontSwitch & (iStartRowIndex + 1) & ":" & strLabFrontSwitch & (iStartRowIndex + Row))
                            xlRngOutput = xlSheet.Range(strScaleMax & (iStartRowIndex + Row))
                            xlRngOutput.Formula = "=IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "<0,IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1) & "," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "," &
                                "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(OR(" & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(ISODD(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & ")," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA())," &
                                "IF(OR(COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRngDataFrontRow2R.Address(, , Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRngDataColumn.Address(, , Excel.XlReferenceStyle.xlA1) & "))," & xlRngDataFrontRow2.Address(, , Excel.XlReferenceStyle.xlA1) & ",NA()),NA())),NA())"
                            xlRngOutput = Nothing
                            xlRngSource = Nothing
                            xlRngDataFrontRow2 = Nothing
                            xlRngDataColumn = Nothing
                            xlRngDataFrontRow2R = Nothing
                        Next
                        xlNameLabBackValMinus.RefersTo = xlSheet.Range(strScaleMax & (iStartRowIndex + 1) & ":" & strScaleMax & (iStartRowIndex + iArrToBack))
                    End If

                    '###############################################
                    ' Highlight formatting values of the front series
                    '###############################################
                    For Row As Integer = iArrFrom + 1 To iArrToFront
                        ' Only rows added by this refresh, iArrFrom + 1 to iArrToFront, get
                        ' highlight values; existing rows keep theirs, and nothing runs when the
                        ' series did not grow. With 10 old and 14 new entries, rows 11 to 14 get a
                        ' 0, the template colour channels and the template's raw pattern number.
                        xlRngOutput = xlSheet.Range(strHighFrontFill & (iStartRowIndex + Row))
                        xlRngHighA = xlSheet.Range(strHighFrontTransp & (iStartRowIndex + Row))
                        xlRngHighR = xlSheet.Range(strHighFrontPattFG & (iStartRowIndex + Row))
                        xlRngHighG = xlSheet.Range(strHighFrontPattBG & (iStartRowIndex + Row))
                        xlRngHighB = xlSheet.Range(strHighFrontPatt & (iStartRowIndex + Row))
                        xlRngHighP = xlSheet.Range(strHighFrontLineLineWeight & (iStartRowIndex + Row))
                        xlRngOutput.Value = 0
                        xlRngHighA.Value = iFrontColor.A
                        xlRngHighR.Value = iFrontColor.R
                        xlRngHighG.Value = iFrontColor.G
                        xlRngHighB.Value = iFrontColor.B
                        xlRngHighP.Value = xlCellHighFrontPatt.Value
                        xlRngHighB = Nothing
                        xlRngHighG = Nothing
                        xlRngHighR = Nothing
                        xlRngHighA = Nothing
                        xlRngHighP = Nothing
                        xlRngOutput = Nothing

                        ' The front baseline colour channels, raw line pattern and line style go
                        ' to offsets +40 to +45 for the same new rows.
                        xlRngOutput = xlSheet.Range(strHighBackTransp & (iStartRowIndex + Row))
                        xlRngOutput.Value = iBaseFrontColor.A
                        xlRngOutput = Nothing
                        xlRngOutput = xlSheet.Range(strHighBackPattFG & (iStartRowIndex + Row))
                        xlRngOutput.Value = iBaseFrontColor.R
                        xlRngOutput = Nothing
                        xlRngOutput = xlSheet.Range(strHighBackPattBG & (iStartRowIndex + Row))
                        xlRngOutput.Value = iBaseFrontColor.G
                        xlRngOutput = Nothing
                        xlRngOutput = xlSheet.Range(strHighBackPatt & (iStartRowIndex + Row))
                        xlRngOutput.Value = iBaseFrontColor.B
                        xlRngOutput = Nothing
                        xlRngOutput = xlSheet.Range(strHighBackLineLineWeight & (iStartRowIndex + Row))
                        xlRngOutput.Value = intBaseFrontLinePatt
                        xlRngOutput = Nothing
                        xlRngOutput = xlSheet.Range(strHighBackLineLineStyle & (iStartRowIndex + Row))
                        xlRngOutput.Value = intBaseFrontLineStyle
                        xlRngOutput = Nothing
                    Next

                    ' The front highlight names are re-pointed over all front rows, old and new;
                    ' each one lands on the column holding its channel, e.g. the _A name on offset
                    ' +29.
                    If xlNameHighFrontColor IsNot Nothing Then
                        xlNameHighFrontColor.RefersTo = xlSheet.Range(strHighFrontFill & (iStartRowIndex + 1) & ":" & strHighFrontFill & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighFrontAlpha IsNot Nothing Then
                        xlNameHighFrontAlpha.RefersTo = xlSheet.Range(strHighFrontTransp & (iStartRowIndex + 1) & ":" & strHighFrontTransp & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighFrontLine IsNot Nothing Then
                        xlNameHighFrontLine.RefersTo = xlSheet.Range(strHighFrontPattFG & (iStartRowIndex + 1) & ":" & strHighFrontPattFG & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighFrontFill IsNot Nothing Then
                        xlNameHighFrontFill.RefersTo = xlSheet.Range(strHighFrontPattBG & (iStartRowIndex + 1) & ":" & strHighFrontPattBG & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighFrontTransp IsNot Nothing Then
                        xlNameHighFrontTransp.RefersTo = xlSheet.Range(strHighFrontPatt & (iStartRowIndex + 1) & ":" & strHighFrontPatt & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighFrontPatt IsNot Nothing Then
                        xlNameHighFrontPatt.RefersTo = xlSheet.Range(strHighFrontLineLineWeight & (iStartRowIndex + 1) & ":" & strHighFrontLineLineWeight & (iStartRowIndex + iArrToFront))
                    End If
                    ' The front baseline names likewise move to offsets +40 to +45 over all front
                    ' rows.
                    If xlNameHighBaseFrontColor IsNot Nothing Then
                        xlNameHighBaseFrontColor.RefersTo = xlSheet.Range(strHighBackTransp & (iStartRowIndex + 1) & ":" & strHighBackTransp & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighBaseFrontAlpha IsNot Nothing Then
                        xlNameHighBaseFrontAlpha.RefersTo = xlSheet.Range(strHighBackPattFG & (iStartRowIndex + 1) & ":" & strHighBackPattFG & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighBaseFrontLine IsNot Nothing Then
                        xlNameHighBaseFrontLine.RefersTo = xlSheet.Range(strHighBackPattBG & (iStartRowIndex + 1) & ":" & strHighBackPattBG & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighBaseFrontPatt IsNot Nothing Then
                        xlNameHighBaseFrontPatt.RefersTo = xlSheet.Range(strHighBackPatt & (iStartRowIndex + 1) & ":" & strHighBackPatt & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighBaseFrontPattLogic IsNot Nothing Then
                        xlNameHighBaseFrontPattLogic.RefersTo = xlSheet.Range(strHighBackLineLineWeight & (iStartRowIndex + 1) & ":" & strHighBackLineLineWeight & (iStartRowIndex + iArrToFront))
                    End If
                    If xlNameHighBaseFrontLineLogic IsNot Nothing Then
                        xlNameHighBaseFrontLineLogic.RefersTo = xlSheet.Range(strHighBackLineLineStyle & (iStartRowIndex + 1) & ":" & strHighBackLineLineStyle & (iStartRowIndex + iArrToFront))
                    End If

                    '###############################################
                    ' Highlight formatting values of the back series
                    '###############################################
                    If BackBool Then
                        ' New back rows, iBaseBackSer + 1 to iArrToBack, get a 0 in offset +34,
                        ' the back template colour channels in +35 to +38 and its raw pattern
                        ' number in +39.
                        For Row As Integer = iBaseBackSer + 1 To iArrToBack
                            xlRngOutput = xlSheet.Range(strHighFrontLineLineStyle & (iStartRowIndex + Row))
                            xlRngHighA = xlSheet.Range(strHighBackColor & (iStartRowIndex + Row))
                            xlRngHighR = xlSheet.Range(strHighBackAlpha & (iStartRowIndex + Row))
                            xlRngHighG = xlSheet.Range(strHighBackLine & (iStartRowIndex + Row))
                            xlRngHighB = xlSheet.Range(strHighBackChk & (iStartRowIndex + Row))
                            xlRngHighP = xlSheet.Range(strHighBackFill & (iStartRowIndex + Row))
                            xlRngOutput.Value = 0
                            xlRngHighA.Value = iBackColor.A
                            xlRngHighR.Value = iBackColor.R
                            xlRngHighG.Value = iBackColor.G
                            xlRngHighB.Value = iBackColor.B
                            xlRngHighP.Value = xlCellHighBackPatt.Value
                            xlRngHighB = Nothing
                            xlRngHighG = Nothing
                            xlRngHighR = Nothing
                            xlRngHighA = Nothing
                            xlRngHighP = Nothing
                            xlRngOutput = Nothing

                            ' The back baseline channels, raw line pattern and line style go to
                            ' offsets +46 to +51 for the same new rows.
                            xlRngOutput = xlSheet.Range(strHighBaseBackColorCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = iBaseBackColor.A
                            xlRngOutput = Nothing
                            xlRngOutput = xlSheet.Range(strHighBaseBackAlphaCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = iBaseBackColor.R
                            xlRngOutput = Nothing
                            xlRngOutput = xlSheet.Range(strHighBaseBackLineCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = iBaseBackColor.G
                            xlRngOutput = Nothing
                            xlRngOutput = xlSheet.Range(strHighBaseBackPattCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = iBaseBackColor.B
                            xlRngOutput = Nothing
                            xlRngOutput = xlSheet.Range(strHighBaseBackPattLogicCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = intBaseBackLinePatt
                            xlRngOutput = Nothing
                            xlRngOutput = xlSheet.Range(strHighBaseBackLineLogicCol & (iStartRowIndex + Row))
                            xlRngOutput.Value = intBaseBackLineStyle
                            xlRngOutput = Nothing
                        Next
                    End If

                    ' Outside the back path these names were never looked up, so these guards skip
                    ' all back re-pointing.
                    If xlNameHighBackColor IsNot Nothing Then
                        xlNameHighBackColor.RefersTo = xlSheet.Range(strHighFrontLineLineStyle & (iStartRowIndex + 1) & ":" & strHighFrontLineLineStyle & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBackAlpha IsNot Nothing Then
                        xlNameHighBackAlpha.RefersTo = xlSheet.Range(strHighBackColor & (iStartRowIndex + 1) & ":" & strHighBackColor & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBackLine IsNot Nothing Then
                        xlNameHighBackLine.RefersTo = xlSheet.Range(strHighBackAlpha & (iStartRowIndex + 1) & ":" & strHighBackAlpha & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBackFill IsNot Nothing Then
                        xlNameHighBackFill.RefersTo = xlSheet.Range(strHighBackLine & (iStartRowIndex + 1) & ":" & strHighBackLine & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBackTransp IsNot Nothing Then
                        xlNameHighBackTransp.RefersTo = xlSheet.Range(strHighBackChk & (iStartRowIndex + 1) & ":" & strHighBackChk & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBackPatt IsNot Nothing Then
                        xlNameHighBackPatt.RefersTo = xlSheet.Range(strHighBackFill & (iStartRowIndex + 1) & ":" & strHighBackFill & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackColor IsNot Nothing Then
                        xlNameHighBaseBackColor.RefersTo = xlSheet.Range(strHighBaseBackColorCol & (iStartRowIndex + 1) & ":" & strHighBaseBackColorCol & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackAlpha IsNot Nothing Then
                        xlNameHighBaseBackAlpha.RefersTo = xlSheet.Range(strHighBaseBackAlphaCol & (iStartRowIndex + 1) & ":" & strHighBaseBackAlphaCol & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackLine IsNot Nothing Then
                        xlNameHighBaseBackLine.RefersTo = xlSheet.Range(strHighBaseBackLineCol & (iStartRowIndex + 1) & ":" & strHighBaseBackLineCol & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackPatt IsNot Nothing Then
                        xlNameHighBaseBackPatt.RefersTo = xlSheet.Range(strHighBaseBackPattCol & (iStartRowIndex + 1) & ":" & strHighBaseBackPattCol & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackPattLogic IsNot Nothing Then
                        xlNameHighBaseBackPattLogic.RefersTo = xlSheet.Range(strHighBaseBackPattLogicCol & (iStartRowIndex + 1) & ":" & strHighBaseBackPattLogicCol & (iStartRowIndex + iArrToBack))
                    End If
                    If xlNameHighBaseBackLineLogic IsNot Nothing Then
                        xlNameHighBaseBackLineLogic.RefersTo = xlSheet.Range(strHighBaseBackLineLogicCol & (iStartRowIndex + 1) & ":" & strHighBaseBackLineLogicCol & (iStartRowIndex + iArrToBack))
                    End If

                    '###############################################
                    ' Loop Through the Series Collection and Update the axis series
                    '###############################################
                    Dim vntAxisArr(1) As Double
                    ' The Axis series runs from 0.5 to the row count plus 0.5, so categories at
                    ' whole numbers each sit centred in their slot; 12 rows give 0.5 and 12.5.
                    vntAxisArr(0) = 0.5
                    vntAxisArr(1) = iLoopQuantity + 0.5

                    ' Only the first series named exactly Axis is updated; a chart without one
                    ' keeps its X values unchanged.
                    For i As Integer = 1 To xlSeriesCollection.Count
                        xlSeries = xlSeriesCollection.Item(i)
                        If xlSeries.Name = "Axis" Then
                            ' Assigning the two-element array sets this series' X values to
                            ' exactly those two numbers.
                            xlSeriesAxis = xlSeries
                            xlSeriesAxis.XValues = vntAxisArr
                            xlSeries = Nothing
                            Exit For
                        End If
                        xlSeries = Nothing
                    Next

                    '###############################################
                    ' Format the highlighted points of front and back series
                    '###############################################
                    blnFrontLine = False
                    blnBackLine = False

                    ' Points are formatted on every series whose formula text contains the front
                    ' output name as a substring and, on the back path, on those containing the
                    ' back output name.
                    For i As Integer = 1 To xlSeriesCollection.Count
                        xlSeries = xlSeriesCollection.Item(i)

                        If xlSeries.Formula.Contains(strOutputFront) Then
                            xlPoints = xlSeries.Points()

                            ' Find front indicator width
                            If Not blnFrontLine And iArrToFront > iArrFrom Then
                                ' The outline weight is read from the template point once, and
                                ' only when new points exist; every matching series then reuses
                                ' it.
                                xlPoint = xlPoints.Item(iArrFrom)
                                dblFrontLineWeight = xlPoint.Format.Line.Weight
                                blnFrontLine = True
                                xlPoint = Nothing
                            End If

                            ' New points are styled from last to first. Each gets a visible
                            ' outline in the baseline colour, dash and style with the template
                            ' weight. The fill follows the pattern number: 0 solid highlight
                            ' colour, 1 solid white, any other the translated pattern in the
                            ' highlight colour over white. RGB packs red + 256 × green + 65536 ×
                            ' blue, so RGB(255, 255, 255) is 16777215.
                            For k As Integer = iArrToFront To iArrFrom + 1 Step -1
                                xlPoint = xlPoints.Item(k)
                                With xlPoint
                                    Select Case iFrontPattNo
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseFrontColor.R, iBaseFrontColor.G, iBaseFrontColor.B)
                                            .Format.Line.DashStyle = iBaseFrontLineDash
                                            .Format.Line.Style = iBaseFrontLineStyle
                                            .Format.Line.Weight = CSng(dblFrontLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(iFrontColor.R, iFrontColor.G, iFrontColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseFrontColor.R, iBaseFrontColor.G, iBaseFrontColor.B)
                                            .Format.Line.DashStyle = iBaseFrontLineDash
                                            .Format.Line.Style = iBaseFrontLineStyle
                                            .Format.Line.Weight = CSng(dblFrontLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseFrontColor.R, iBaseFrontColor.G, iBaseFrontColor.B)
                                            .Format.Line.DashStyle = iBaseFrontLineDash
                                            .Format.Line.Style = iBaseFrontLineStyle
                                            .Format.Line.Weight = CSng(dblFrontLineWeight)
                                            .Format.Fill.Patterned(iFrontPatt)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(iFrontColor.R, iFrontColor.G, iFrontColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If

                        If BackBool AndAlso xlSeries.Formula.Contains(strOutputBack) Then
                            xlPoints = xlSeries.Points()

                            ' Find back indicator width
                            If Not blnBackLine And iArrToBack > iBaseBackSer Then
                                ' The back outline weight is read once from the back template
                                ' point, under the same conditions as the front weight.
                                xlPoint = xlPoints.Item(iBaseBackSer)
                                dblBackLineWeight = xlPoint.Format.Line.Weight
                                blnBackLine = True
                                xlPoint = Nothing
                            End If

                            ' New back points follow the same fill and outline rules, using the
                            ' back colours, pattern and weight.
                            For k As Integer = iArrToBack To iBaseBackSer + 1 Step -1
                                xlPoint = xlPoints.Item(k)
                                With xlPoint
                                    Select Case iBackPattNo
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseBackColor.R, iBaseBackColor.G, iBaseBackColor.B)
                                            .Format.Line.DashStyle = iBaseBackLineDash
                                            .Format.Line.Style = iBaseBackLineStyle
                                            .Format.Line.Weight = CSng(dblBackLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(iBackColor.R, iBackColor.G, iBackColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseBackColor.R, iBaseBackColor.G, iBaseBackColor.B)
                                            .Format.Line.DashStyle = iBaseBackLineDash
                                            .Format.Line.Style = iBaseBackLineStyle
                                            .Format.Line.Weight = CSng(dblBackLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(iBaseBackColor.R, iBaseBackColor.G, iBaseBackColor.B)
                                            .Format.Line.DashStyle = iBaseBackLineDash
                                            .Format.Line.Style = iBaseBackLineStyle
                                            .Format.Line.Weight = CSng(dblBackLineWeight)
                                            .Format.Fill.Patterned(iBackPatt)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(iBackColor.R, iBackColor.G, iBackColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If
                    Next

                    '###############################################
                    ' Number formats of the label values
                    '###############################################
                    If xlNameLabFrontValPlus IsNot Nothing Then
                        ' The number format of the template label cell is copied to that cell and
                        ' every later cell of the label range, so new labels show their values the
                        ' way the last old label did.
                        xlRngSource = xlNameLabFrontValPlus.RefersToRange
                        xlRngDataColumn = xlRngSource.Item(iArrFrom)
                        strNumberFormat = CStr(xlRngDataColumn.NumberFormat)
                        xlRngDataColumn = Nothing
                        For j As Integer = iArrFrom To iArrToFront
                            xlRngHalp = xlRngSource.Item(j)
                            xlRngHalp.NumberFormat = strNumberFormat
                            xlRngHalp = Nothing
                        Next
                        xlRngSource = Nothing
                    End If

                    If xlNameLabFrontValMinus IsNot Nothing Then
                        xlRngSource = xlNameLabFrontValMinus.RefersToRange
                        xlRngDataColumn = xlRngSource.Item(iArrFrom)
                        strNumberFormat = CStr(xlRngDataColumn.NumberFormat)
                        xlRngDataColumn = Nothing
                        For j As Integer = iArrFrom To iArrToFront
                            xlRngHalp = xlRngSource.Item(j)
                            xlRngHalp.NumberFormat = strNumberFormat
                            xlRngHalp = Nothing
                        Next
                        xlRngSource = Nothing
                    End If

                    If xlNameLabBackValPlus IsNot Nothing Then
                        xlRngSource = xlNameLabBackValPlus.RefersToRange
                        ' On the back path iBaseBackSer is at least 1 here; with BackBool False
                        ' this name is Nothing and the block is skipped.
                        xlRngDataColumn = xlRngSource.Item(iBaseBackSer)
                        strNumberFormat = CStr(xlRngDataColumn.NumberFormat)
                        xlRngDataColumn = Nothing
                        For j As Integer = iBaseBackSer To iArrToBack
                            xlRngHalp = xlRngSource.Item(j)
                            xlRngHalp.NumberFormat = strNumberFormat
                            xlRngHalp = Nothing
                        Next
                        xlRngSource = Nothing
                    End If

                    If xlNameLabBackValMinus IsNot Nothing Then
                        xlRngSource = xlNameLabBackValMinus.RefersToRange
                        xlRngDataColumn = xlRngSource.Item(iBaseBackSer)
                        strNumberFormat = CStr(xlRngDataColumn.NumberFormat)
                        xlRngDataColumn = Nothing
                        For j As Integer = iBaseBackSer To iArrToBack
                            xlRngHalp = xlRngSource.Item(j)
                            xlRngHalp.NumberFormat = strNumberFormat
                            xlRngHalp = Nothing
                        Next
                        xlRngSource = Nothing
                    End If

                    '###############################################
                    ' Configure Data Labels: link them to the label cells and keep the format of the existing label
                    '###############################################
                    blnFontError = False
                    ' Label linking sits in its own Try: any failure here is only logged as a
                    ' warning and the axis and size steps still run, but label series after the
                    ' failing point are left unlinked.
                    Try
                        For i As Integer = 1 To xlSeriesCollection.Count
                            xlSeries = xlSeriesCollection.Item(i)

                            ' A label series is recognised by the label-value name appearing in
                            ' its formula text.
                            If xlSeries.Formula.Contains(strLabFrontValPositive2) Then
                                xlDataLabels = xlSeries.DataLabels()
                                ' Relinking starts at the template label, or at the last existing
                                ' label when the series holds fewer labels than the old entry
                                ' count; 10 old entries but only 8 labels start at label 8.
                                If xlDataLabels.Count < iArrFrom Then
                                    intLabelStart = xlDataLabels.Count
                                Else
                                    intLabelStart = iArrFrom
                                End If
                                xlDataLabel = xlDataLabels.Item(intLabelStart)
                                ' The template's font, position and transparency are read in that
                                ' order; if a read fails, only the font copy is skipped, and
                                ' position and transparency keep the values they already held.
                                Try
                                    objFontName = xlDataLabel.Font.Name
                                    objFontSize = xlDataLabel.Font.Size
                                    objFontBold = xlDataLabel.Font.Bold
                                    objFontItalic = xlDataLabel.Font.Italic
                                    objFontUnderline = xlDataLabel.Font.Underline
                                    objFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    objFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    sglTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    blnFontError = True
                                End Try
                                xlDataLabel = Nothing
                                ' Each label from the start index to the last front entry is
                                ' linked by formula to its own label-value cell, then gets the
                                ' template position and transparency, is set to show the category
                                ' name but not the value, and, when the template font was read,
                                ' gets its font.
                                For j As Integer = intLabelStart To iArrToFront
                                    xlDataLabel = xlDataLabels.Item(j)
                                    xlRngOutput = xlNameLabFrontValPlus.RefersToRange
                                    xlRngSource = xlRngOutput.Item(j)
                                    strLabelAddress = xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1)
                                    xlDataLabel.Formula = "=" & xlSheet.Name & "!" & strLabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sglTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not blnFontError Then
                                        With xlDataLabel.Font
                                            .Name = objFontName
                                            .Size = objFontSize
                                            .Bold = objFontBold
                                            .Italic = objFontItalic
                                            .Underline = objFontUnderline
                                            .Strikethrough = objFontStrikethrough
                                            .Color = objFontColor
                                        End With
                                    End If
                                    xlRngSource = Nothing
                                    xlRngOutput = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            ' Reset after each label kind so a font failure on one label series
                            ' does not stop font copying on the next.
                            blnFontError = False

                            If xlSeries.Formula.Contains(strLabFrontValNegative2) Then
                                xlDataLabels = xlSeries.DataLabels()
                                If xlDataLabels.Count < iArrFrom Then
                                    intLabelStart = xlDataLabels.Count
                                Else
                                    intLabelStart = iArrFrom
                                End If
                                xlDataLabel = xlDataLabels.Item(intLabelStart)
                                Try
                                    objFontName = xlDataLabel.Font.Name
                                    objFontSize = xlDataLabel.Font.Size
                                    objFontBold = xlDataLabel.Font.Bold
                                    objFontItalic = xlDataLabel.Font.Italic
                                    objFontUnderline = xlDataLabel.Font.Underline
                                    objFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    objFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    sglTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    blnFontError = True
                                End Try
                                xlDataLabel = Nothing
                                For j As Integer = intLabelStart To iArrToFront
                                    xlDataLabel = xlDataLabels.Item(j)
                                    xlRngOutput = xlNameLabFrontValMinus.RefersToRange
                                    xlRngSource = xlRngOutput.Item(j)
                                    strLabelAddress = xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1)
                                    xlDataLabel.Formula = "=" & xlSheet.Name & "!" & strLabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sglTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not blnFontError Then
                                        With xlDataLabel.Font
                                            .Name = objFontName
                                            .Size = objFontSize
                                            .Bold = objFontBold
                                            .Italic = objFontItalic
                                            .Underline = objFontUnderline
                                            .Strikethrough = objFontStrikethrough
                                            .Color = objFontColor
                                        End With
                                    End If
                                    xlRngSource = Nothing
                                    xlRngOutput = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            blnFontError = False

                            ' Back label series use iBaseBackSer as their template index and run
                            ' to the last back entry.
                            If xlSeries.Formula.Contains(strLabBackValPositive2) Then
                                xlDataLabels = xlSeries.DataLabels()
                                If xlDataLabels.Count < iBaseBackSer Then
                                    intLabelStart = xlDataLabels.Count
                                Else
                                    intLabelStart = iBaseBackSer
                                End If
                                xlDataLabel = xlDataLabels.Item(intLabelStart)
                                Try
                                    objFontName = xlDataLabel.Font.Name
                                    objFontSize = xlDataLabel.Font.Size
                                    objFontBold = xlDataLabel.Font.Bold
                                    objFontItalic = xlDataLabel.Font.Italic
                                    objFontUnderline = xlDataLabel.Font.Underline
                                    objFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    objFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    sglTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    blnFontError = True
                                End Try
                                xlDataLabel = Nothing
                                For j As Integer = intLabelStart To iArrToBack
                                    xlDataLabel = xlDataLabels.Item(j)
                                    xlRngOutput = xlNameLabBackValPlus.RefersToRange
                                    xlRngSource = xlRngOutput.Item(j)
                                    strLabelAddress = xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1)
                                    xlDataLabel.Formula = "=" & xlSheet.Name & "!" & strLabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sglTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not blnFontError Then
                                        With xlDataLabel.Font
                                            .Name = objFontName
                                            .Size = objFontSize
                                            .Bold = objFontBold
                                            .Italic = objFontItalic
                                            .Underline = objFontUnderline
                                            .Strikethrough = objFontStrikethrough
                                            .Color = objFontColor
                                        End With
                                    End If
                                    xlRngSource = Nothing
                                    xlRngOutput = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            blnFontError = False

                            If xlSeries.Formula.Contains(strLabBackValNegative2) Then
                                xlDataLabels = xlSeries.DataLabels()
                                If xlDataLabels.Count < iBaseBackSer Then
                                    intLabelStart = xlDataLabels.Count
                                Else
                                    intLabelStart = iBaseBackSer
                                End If
                                xlDataLabel = xlDataLabels.Item(intLabelStart)
                                Try
                                    objFontName = xlDataLabel.Font.Name
                                    objFontSize = xlDataLabel.Font.Size
                                    objFontBold = xlDataLabel.Font.Bold
                                    objFontItalic = xlDataLabel.Font.Italic
                                    objFontUnderline = xlDataLabel.Font.Underline
                                    objFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    objFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    sglTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    blnFontError = True
                                End Try
                                xlDataLabel = Nothing
                                For j As Integer = intLabelStart To iArrToBack
                                    xlDataLabel = xlDataLabels.Item(j)
                                    xlRngOutput = xlNameLabBackValMinus.RefersToRange
                                    xlRngSource = xlRngOutput.Item(j)
                                    strLabelAddress = xlRngSource.Address(, , Excel.XlReferenceStyle.xlA1)
                                    xlDataLabel.Formula = "=" & xlSheet.Name & "!" & strLabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sglTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not blnFontError Then
                                        With xlDataLabel.Font
                                            .Name = objFontName
                                            .Size = objFontSize
                                            .Bold = objFontBold
                                            .Italic = objFontItalic
                                            .Underline = objFontUnderline
                                            .Strikethrough = objFontStrikethrough
                                            .Color = objFontColor
                                        End With
                                    End If
                                    xlRngSource = Nothing
                                    xlRngOutput = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            blnFontError = False

                            xlSeries = Nothing
                        Next
                    Catch exLabel As Exception
                        Log.Warn("Warn in label formatting")
                    End Try

                    '###############################################
                    '# Axis x formatting
                    '###############################################
                    ' In pivot mode the PtAxisBool flag alone decides whether the category axis is
                    ' shown, whatever names were found.
                    If PivotCheck Then
                        blnAxisCol = PtAxisBool
                    End If

                    ' With labels on, the primary category axis is created if absent and its tick
                    ' labels moved to Low; with labels off, an existing category axis is deleted.
                    If blnAxisCol Then
                        chtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                        xlAxis = chtChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        'Change tick labels to low; in case they were hidden
                        xlAxis.TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionLow
                        xlAxis = Nothing
                    ElseIf chtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True Then
                        xlAxis = chtChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        xlAxis.Delete()
                    End If

                    '###############################################
                    'Editing the size of the chart
                    '###############################################
                    ChangeChartSize(chtChart, dblChtSizeFront, dblChtSizeBack, False, "", 0, False, False, "")
                End If

            Catch exError As Exception
                ' Any unhandled failure is logged here and not rethrown, so the caller gets no
                ' exception, and sheet changes made before the failure stay in place.
                Log.Error(exError, "Error in COLUMN data source change")
            Finally
                'Release all COM references
                VELBENO_COM.Release(xlNameCheck)
                ' Every reference declared above is passed to Release here, whether or not it was
                ' ever assigned on the path taken.
                VELBENO_COM.Release(xlDataLabel)
                VELBENO_COM.Release(xlDataLabels)
                VELBENO_COM.Release(xlAxis)
                ' paramChart and chtChart are the same object, and both are passed to
                ' VELBENO_COM.Release.
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(xlRngTempFror)
                VELBENO_COM.Release(xlCellsAxis4)
                VELBENO_COM.Release(xlCellsAxis3)
                VELBENO_COM.Release(xlCellsAxis2)
                VELBENO_COM.Release(xlCellsAxis1)
                VELBENO_COM.Release(xlCellsBack4)
                VELBENO_COM.Release(xlCellsBack3)
                VELBENO_COM.Release(xlCellsBack2)
                VELBENO_COM.Release(xlCellsBack1)
                VELBENO_COM.Release(xlCellsFront4)
                VELBENO_COM.Release(xlCellsFront3)
                VELBENO_COM.Release(xlCellsFront2)
                VELBENO_COM.Release(xlCellsFront1)
                VELBENO_COM.Release(rgSourceDATA4AXIS)
                VELBENO_COM.Release(rgSourceDATA3AXIS)
                VELBENO_COM.Release(rgSourceDATA2AXIS)
                VELBENO_COM.Release(rgSourceDATA1AXIS)
                VELBENO_COM.Release(rgSourceDATA4BACK)
                VELBENO_COM.Release(rgSourceDATA3BACK)
                VELBENO_COM.Release(rgSourceDATA2BACK)
                VELBENO_COM.Release(rgSourceDATA1BACK)
                VELBENO_COM.Release(rgSourceDATA4FRONT)
                VELBENO_COM.Release(rgSourceDATA3FRONT)
                VELBENO_COM.Release(rgSourceDATA2FRONT)
                VELBENO_COM.Release(rgSourceDATA1FRONT)
                VELBENO_COM.Release(xlSeriesAxis)
                VELBENO_COM.Release(xlRngHighP)
                VELBENO_COM.Release(xlRngHighA)
                VELBENO_COM.Release(xlRngHighR)
                VELBENO_COM.Release(xlRngHighG)
                VELBENO_COM.Release(xlRngHighB)
                VELBENO_COM.Release(xlRngDataFrontRow2R)
                VELBENO_COM.Release(xlRngDataColumn)
                VELBENO_COM.Release(xlRngDataFrontRow2)
                VELBENO_COM.Release(xlRngSource)
                VELBENO_COM.Release(xlSheetData)
                VELBENO_COM.Release(xlRngDataFrontRowEnd)
                VELBENO_COM.Release(xlRngDataFrontRow)
                VELBENO_COM.Release(xlRngDataFrontConst)
                VELBENO_COM.Release(xlRngHalp)
                VELBENO_COM.Release(xlRngOutput)
                VELBENO_COM.Release(xlNameAxisInput)
                VELBENO_COM.Release(xlNameBackInput)
                VELBENO_COM.Release(xlNameFrontInput)
                VELBENO_COM.Release(xlRngHighBaseFrontColor)
                VELBENO_COM.Release(xlRngHighBaseFrontAlpha)
                VELBENO_COM.Release(xlRngHighBaseFrontLine)
                VELBENO_COM.Release(xlRngHighBaseFrontPatt)
                VELBENO_COM.Release(xlRngHighBaseFrontPattLogic)
                VELBENO_COM.Release(xlRngHighBaseFrontLineLogic)
                VELBENO_COM.Release(xlRngHighBaseBackColor)
                VELBENO_COM.Release(xlRngHighBaseBackAlpha)
                VELBENO_COM.Release(xlRngHighBaseBackLine)
                VELBENO_COM.Release(xlRngHighBaseBackPatt)
                VELBENO_COM.Release(xlRngHighBaseBackPattLogic)
                VELBENO_COM.Release(xlRngHighBaseBackLineLogic)
                VELBENO_COM.Release(xlCellHighBaseFrontColor)
                VELBENO_COM.Release(xlCellHighBaseFrontAlpha)
                VELBENO_COM.Release(xlCellHighBaseFrontLine)
                VELBENO_COM.Release(xlCellHighBaseFrontPatt)
                VELBENO_COM.Release(xlCellHighBaseFrontPattLogic)
                VELBENO_COM.Release(xlCellHighBaseFrontLineLogic)
                VELBENO_COM.Release(xlCellHighBaseBackColor)
                VELBENO_COM.Release(xlCellHighBaseBackAlpha)
                VELBENO_COM.Release(xlCellHighBaseBackLine)
                VELBENO_COM.Release(xlCellHighBaseBackPatt)
                VELBENO_COM.Release(xlCellHighBaseBackPattLogic)
                VELBENO_COM.Release(xlCellHighBaseBackLineLogic)
                VELBENO_COM.Release(xlNameHighBaseFrontColor)
                VELBENO_COM.Release(xlNameHighBaseFrontAlpha)
                VELBENO_COM.Release(xlNameHighBaseFrontLine)
                VELBENO_COM.Release(xlNameHighBaseFrontPatt)
                VELBENO_COM.Release(xlNameHighBaseFrontPattLogic)
                VELBENO_COM.Release(xlNameHighBaseFrontLineLogic)
                VELBENO_COM.Release(xlNameHighBaseBackColor)
                VELBENO_COM.Release(xlNameHighBaseBackAlpha)
                VELBENO_COM.Release(xlNameHighBaseBackLine)
                VELBENO_COM.Release(xlNameHighBaseBackPatt)
                VELBENO_COM.Release(xlNameHighBaseBackPattLogic)
                VELBENO_COM.Release(xlNameHighBaseBackLineLogic)
                VELBENO_COM.Release(xlCellHighBackPatt)
                VELBENO_COM.Release(xlCellHighBackTransp)
                VELBENO_COM.Release(xlCellHighBackFill)
                VELBENO_COM.Release(xlCellHighBackLine)
                VELBENO_COM.Release(xlCellHighBackAlpha)
                VELBENO_COM.Release(xlRngHighBackPatt)
                VELBENO_COM.Release(xlRngHighBackTransp)
                VELBENO_COM.Release(xlRngHighBackFill)
                VELBENO_COM.Release(xlRngHighBackLine)
                VELBENO_COM.Release(xlRngHighBackAlpha)
                VELBENO_COM.Release(xlCellHighFrontPatt)
                VELBENO_COM.Release(xlCellHighFrontTransp)
                VELBENO_COM.Release(xlCellHighFrontFill)
                VELBENO_COM.Release(xlCellHighFrontLine)
                VELBENO_COM.Release(xlCellHighFrontAlpha)
                VELBENO_COM.Release(xlRngHighFrontPatt)
                VELBENO_COM.Release(xlRngHighFrontTransp)
                VELBENO_COM.Release(xlRngHighFrontFill)
                VELBENO_COM.Release(xlRngHighFrontLine)
                VELBENO_COM.Release(xlRngHighFrontAlpha)
                VELBENO_COM.Release(xlRngBack)
                VELBENO_COM.Release(xlRngFront)
                VELBENO_COM.Release(xlNameHighBackPatt)
                VELBENO_COM.Release(xlNameHighBackTransp)
                VELBENO_COM.Release(xlNameHighBackFill)
                VELBENO_COM.Release(xlNameHighBackLine)
                VELBENO_COM.Release(xlNameHighBackAlpha)
                VELBENO_COM.Release(xlNameHighBackColor)
                VELBENO_COM.Release(xlNameLabBackValMinus)
                VELBENO_COM.Release(xlNameLabBackValPlus)
                VELBENO_COM.Release(xlNameLabBackPos)
                VELBENO_COM.Release(xlNameLabBackShow)
                VELBENO_COM.Release(xlNameVlBack)
                VELBENO_COM.Release(xlNameBack)
                VELBENO_COM.Release(xlNameShape)
                VELBENO_COM.Release(xlNameHighFrontPatt)
                VELBENO_COM.Release(xlNameHighFrontTransp)
                VELBENO_COM.Release(xlNameHighFrontFill)
                VELBENO_COM.Release(xlNameHighFrontLine)
                VELBENO_COM.Release(xlNameHighFrontAlpha)
                VELBENO_COM.Release(xlNameHighFrontColor)
                VELBENO_COM.Release(xlNameScaleMaxEdit)
                VELBENO_COM.Release(xlNameScaleMinEdit)
                VELBENO_COM.Release(xlNameScaleMax)
                VELBENO_COM.Release(xlNameScaleMin)
                VELBENO_COM.Release(xlNameLabFrontValMinus)
                VELBENO_COM.Release(xlNameLabFrontValPlus)
                VELBENO_COM.Release(xlNameLabFrontPos)
                VELBENO_COM.Release(xlNameLabFrontShow)
                VELBENO_COM.Release(xlNameVl)
                VELBENO_COM.Release(xlNameOutput)
                VELBENO_COM.Release(xlNameFront)
                VELBENO_COM.Release(xlSeriesCollection)
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlPoint)
                VELBENO_COM.Release(xlPoints)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(chtChart)
                VELBENO_COM.Release(xlSheet)
                VELBENO_COM.Release(xlWindow)
                VELBENO_COM.Release(xlBook)
                ' Clean runs once, after all of the references have been released.
                VELBENO_COM.Clean()
            End Try

        End Using

' Target of the early jump; it is also reached after a normal finish and after the Catch.
cancel:
        ' End marker matching the BEG entry.
        LoggerExtensions.InfoExtended(Log, "END", "RefreshChartDataCOLUMN", 3387)

    End Sub
#End Region

End Class
