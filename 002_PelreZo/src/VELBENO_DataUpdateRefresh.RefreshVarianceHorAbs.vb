' Rebuilds the calculation-sheet data behind a horizontal variance chart and restyles the chart
' after its source ranges or pivot fields change. The one shared method reads the chart's workbook
' names and copies or links up to twelve source ranges, or two pivot data fields, into staging
' columns. From these it derives per-row positive and negative differences, label values and
' highlight settings, and re-points every name at the new row count. Only after that does it
' recalculate and format new chart points, data labels and the category axis. Rows beyond the
' previous count take the formatting of the last row that existed before.
Imports System.Drawing

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports PelreZo.VELBENO_ChartsMisc
Imports PelreZo.VELBENO_Chart_Defaults

Partial Public Class VELBENO_DataUpdateRefresh

#Region "VARHOR-ABS [CHT]"

    ''' <summary>
    ''' Front1 to Front4, Back1 to Back4 and Axis1 to Axis4 are address strings. An empty string
    ''' skips that part, and the non-empty parts of each group are joined in order 1 to 4 into one
    ''' list. Row i of the result pairs the i-th front cell with the i-th back cell and the i-th
    ''' axis cell. When PivotCheck is True, the front and back values come instead from
    ''' PtDataFieldFrontName and PtDataFieldBackName of pivot PtName on sheet PtShName. PtAxisBool
    ''' then decides at the end whether the category axis is shown.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEHORABS(ByVal paramChart As Excel.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional ByVal PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)

        ' AddinModule.CurrentInstance.ExcelApp supplies the running Excel application; every
        ' workbook, name and range used below is reached through it.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim wb As Excel.Workbook = Nothing
        Dim xlNames As Object = Nothing
        Dim wsCalc As Excel.Worksheet = Nothing
        Dim Cht As Excel.Chart = Nothing
        Dim ChtShapes As Excel.Shapes = Nothing
        Dim ChtShape As Excel.Shape = Nothing
        Dim ChtArea As Excel.ChartArea = Nothing
        Dim ChtPlotArea As Excel.PlotArea = Nothing
        Dim wbNames As Excel.Names = Nothing
        Dim ChtPoints As Excel.Points = Nothing
        Dim ChtPoint As Excel.Point = Nothing
        Dim CurrentSeries As Excel.Series = Nothing
        Dim SeriesCol As Excel.SeriesCollection = Nothing

        ' Workbook-level names, looked up from the chart prefix below. Each is read first at its
        ' old extent, which tells how many rows the previous refresh produced, and is later
        ' re-pointed at the rows written now.
        Dim nDataPositive As Excel.Name = Nothing
        Dim nDataAxis As Excel.Name = Nothing
        Dim nBackDataAxis As Excel.Name = Nothing
        Dim nLabFrontSwitch As Excel.Name = Nothing
        Dim nLabFrontPos As Excel.Name = Nothing
        Dim nLabFrontValPl As Excel.Name = Nothing
        Dim nLabFrontValMn As Excel.Name = Nothing
        Dim nDataScaleMin As Excel.Name = Nothing
        Dim nDataScaleMax As Excel.Name = Nothing
        Dim nDataScaleMinEdit As Excel.Name = Nothing
        Dim nDataScaleMaxEdit As Excel.Name = Nothing
        Dim nPosHighlightC As Excel.Name = Nothing
        Dim nPosHighlightA As Excel.Name = Nothing
        Dim nPosHighlightR As Excel.Name = Nothing
        Dim nPosHighlightG As Excel.Name = Nothing
        Dim nPosHighlightB As Excel.Name = Nothing
        Dim nPosHighlightP As Excel.Name = Nothing
        Dim nChartDataHardMark As Excel.Name = Nothing
        Dim nDataNegative As Excel.Name = Nothing
        Dim nChartDataFillC As Excel.Name = Nothing
        Dim nChartDataFillA As Excel.Name = Nothing
        Dim nChartDataFillR As Excel.Name = Nothing
        Dim nChartDataFillG As Excel.Name = Nothing
        Dim nChartDataFillB As Excel.Name = Nothing
        Dim nNegHighlightC As Excel.Name = Nothing
        Dim nNegHighlightA As Excel.Name = Nothing
        Dim nNegHighlightR As Excel.Name = Nothing
        Dim nNegHighlightG As Excel.Name = Nothing
        Dim nNegHighlightB As Excel.Name = Nothing
        Dim nNegHighlightP As Excel.Name = Nothing
        Dim nDataPositiveInput As Excel.Name = Nothing
        Dim nDataNegativeInput As Excel.Name = Nothing
        Dim nDataAxisInput As Excel.Name = Nothing

        ' Ranges behind the highlight names, and single cells picked from them. Only the cell at
        ' the old last row is read, and its values become the style for every row added by this
        ' refresh.
        Dim rDataPositive As Excel.Range = Nothing
        Dim rPosHighlightA As Excel.Range = Nothing
        Dim rPosHighlightR As Excel.Range = Nothing
        Dim rPosHighlightG As Excel.Range = Nothing
        Dim rPosHighlightB As Excel.Range = Nothing
        Dim rPosHighlightP As Excel.Range = Nothing
        Dim PosHighlightACell As Excel.Range = Nothing
        Dim PosHighlightRCell As Excel.Range = Nothing
        Dim PosHighlightGCell As Excel.Range = Nothing
        Dim PosHighlightBCell As Excel.Range = Nothing
        Dim PosHighlightPCell As Excel.Range = Nothing
        Dim rDataNegative As Excel.Range = Nothing
        Dim rNegHighlightA As Excel.Range = Nothing
        Dim rNegHighlightR As Excel.Range = Nothing
        Dim rNegHighlightG As Excel.Range = Nothing
        Dim rNegHighlightB As Excel.Range = Nothing
        Dim rNegHighlightP As Excel.Range = Nothing
        Dim NegHighlightACell As Excel.Range = Nothing
        Dim NegHighlightRCell As Excel.Range = Nothing
        Dim NegHighlightGCell As Excel.Range = Nothing
        Dim NegHighlightBCell As Excel.Range = Nothing
        Dim NegHighlightPCell As Excel.Range = Nothing

        ' Names for the outline settings, with BF on the positive side and BB on the negative
        ' side. Each holds a color, a dash code and a style code per row, and is read like the
        ' fill highlight names.
        Dim nPosHighlightBFA As Excel.Name = Nothing
        Dim nPosHighlightBFR As Excel.Name = Nothing
        Dim nPosHighlightBFG As Excel.Name = Nothing
        Dim nPosHighlightBFB As Excel.Name = Nothing
        Dim nPosHighlightBFLP As Excel.Name = Nothing
        Dim nPosHighlightBFLS As Excel.Name = Nothing
        Dim nNegHighlightBBA As Excel.Name = Nothing
        Dim nNegHighlightBBR As Excel.Name = Nothing
        Dim nNegHighlightBBG As Excel.Name = Nothing
        Dim nNegHighlightBBB As Excel.Name = Nothing
        Dim nNegHighlightBBLP As Excel.Name = Nothing
        Dim nNegHighlightBBLS As Excel.Name = Nothing

        Dim rPosHighlightBFA As Excel.Range = Nothing
        Dim rPosHighlightBFR As Excel.Range = Nothing
        Dim rPosHighlightBFG As Excel.Range = Nothing
        Dim rPosHighlightBFB As Excel.Range = Nothing
        Dim rPosHighlightBFLP As Excel.Range = Nothing
        Dim rPosHighlightBFLS As Excel.Range = Nothing
        Dim rNegHighlightBBA As Excel.Range = Nothing
        Dim rNegHighlightBBR As Excel.Range = Nothing
        Dim rNegHighlightBBG As Excel.Range = Nothing
        Dim rNegHighlightBBB As Excel.Range = Nothing
        Dim rNegHighlightBBLP As Excel.Range = Nothing
        Dim rNegHighlightBBLS As Excel.Range = Nothing
        Dim PosHighlightBFACell As Excel.Range = Nothing
        Dim PosHighlightBFRCell As Excel.Range = Nothing
        Dim PosHighlightBFGCell As Excel.Range = Nothing
        Dim PosHighlightBFBCell As Excel.Range = Nothing
        Dim PosHighlightBFLPCell As Excel.Range = Nothing
        Dim PosHighlightBFLSCell As Excel.Range = Nothing
        Dim NegHighlightBBACell As Excel.Range = Nothing
        Dim NegHighlightBBRCell As Excel.Range = Nothing
        Dim NegHighlightBBGCell As Excel.Range = Nothing
        Dim NegHighlightBBBCell As Excel.Range = Nothing
        Dim NegHighlightBBLPCell As Excel.Range = Nothing
        Dim NegHighlightBBLSCell As Excel.Range = Nothing

        ' Scratch references reused across loops. Each loop sets them back to Nothing after use,
        ' so when an exception interrupts a loop the Finally block receives only the reference
        ' that was current at that moment.
        Dim StageCell As Excel.Range = Nothing
        Dim TempRange As Excel.Range = Nothing
        Dim rChartDataHardMark As Excel.Range = Nothing
        Dim ChartDataHardMarkAddress As Excel.Range = Nothing
        Dim ChartDataHardMarkEndLine As Excel.Range = Nothing
        Dim wsStage As Excel.Worksheet = Nothing
        Dim FrontDataCopyCell As Excel.Range = Nothing
        Dim FrontDataResultCell As Excel.Range = Nothing
        Dim FrontDataColumnCumulative As Excel.Range = Nothing
        Dim FrontDataColumnCumulativeA As Excel.Range = Nothing
        Dim FillCellB As Excel.Range = Nothing
        Dim FillCellG As Excel.Range = Nothing
        Dim FillCellR As Excel.Range = Nothing
        Dim FillCellA As Excel.Range = Nothing
        Dim FillCellP As Excel.Range = Nothing
        Dim PlotSeries As Excel.Series = Nothing

        ' One range per non-empty address argument, plus its Cells collection, which is used both
        ' for counting and for walking the cells one by one.
        Dim rFront1 As Excel.Range = Nothing
        Dim rFront2 As Excel.Range = Nothing
        Dim rFront3 As Excel.Range = Nothing
        Dim rFront4 As Excel.Range = Nothing
        Dim rBack1 As Excel.Range = Nothing
        Dim rBack2 As Excel.Range = Nothing
        Dim rBack3 As Excel.Range = Nothing
        Dim rBack4 As Excel.Range = Nothing
        Dim rAxis1 As Excel.Range = Nothing
        Dim rAxis2 As Excel.Range = Nothing
        Dim rAxis3 As Excel.Range = Nothing
        Dim rAxis4 As Excel.Range = Nothing
        Dim CellsFront1 As Excel.Range = Nothing
        Dim CellsFront2 As Excel.Range = Nothing
        Dim CellsFront3 As Excel.Range = Nothing
        Dim CellsFront4 As Excel.Range = Nothing
        Dim CellsBack1 As Excel.Range = Nothing
        Dim CellsBack2 As Excel.Range = Nothing
        Dim CellsBack3 As Excel.Range = Nothing
        Dim CellsBack4 As Excel.Range = Nothing
        Dim CellsAxis1 As Excel.Range = Nothing
        Dim CellsAxis2 As Excel.Range = Nothing
        Dim CellsAxis3 As Excel.Range = Nothing
        Dim CellsAxis4 As Excel.Range = Nothing
        Dim SourceCell As Excel.Range = Nothing

        ' ChtAx is the category axis handled at the end. nDataAxisPlot names the zero baseline
        ' behind the axis-plot series, nDataMark the per-row mark column, and nDataAxisCheck the
        ' per-row label flags.
        Dim ChtAx As Excel.Axis = Nothing
        Dim nLabFrontCalc As Excel.Name = Nothing
        Dim nDataAxisPlot As Excel.Name = Nothing
        Dim nDataMark As Excel.Name = Nothing
        Dim CurrentLabel As Excel.DataLabel = Nothing
        Dim CurrentLabels As Excel.DataLabels = Nothing
        Dim nDataAxisCheck As Excel.Name = Nothing

        ' These starting padding values are replaced by ReturnInitialChartSizeCorrection once the
        ' shape name passes the prefix check, and only the replaced value reaches ChangeChartSize.
        Dim dPaddingBack As Double = VELBENO_Language.ChtSizeFront
        Dim dPaddingFront As Double = VELBENO_Language.ChtSizeBack

        ' BEG and END bracket the whole refresh. Because the Catch below swallows exceptions, END
        ' is written on every path, including failures and an early Exit Try.
        Log.InfoExtended("BEG")

        ' The Using block ends after the Finally block. VELBENO_PerformanceBoost is therefore
        ' disposed only after all COM references have been released, and this holds on success,
        ' failure and early exit alike.
        Using New VELBENO_PerformanceBoost(xlApp)

            Try

                ' Worksheets(CalcSheetName) raises an error when the active workbook has no sheet
                ' of that name; the outer Catch logs it and nothing is changed. Every name is
                ' looked up in the active workbook, so the chart passed in has to belong to that
                ' workbook for its names to be found.
                wb = xlApp.ActiveWorkbook
                wsCalc = wb.Worksheets(VELBENO_Language.CalcSheetName)
                wbNames = wb.Names
                Cht = paramChart
                ChtArea = Cht.ChartArea
                ChtPlotArea = Cht.PlotArea
                ChtShapes = Cht.Shapes
                SeriesCol = Cht.SeriesCollection

                ' Only the first shape inside the chart is examined; its name carries the chart
                ' type and prefix from which every workbook name below is built. Exit Try leaves
                ' without changing anything but still runs the Finally block.
                If Not ChtShapes.Item(1) Is Nothing Then
                    ChtShape = ChtShapes.Item(1)
                Else
                    Exit Try
                End If

                ' A chart whose first shape name does not start with PrefixCht is left untouched,
                ' and no error is logged.
                If Left(ChtShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                    ' Parses the shape name by position. iStartChartName is the zero-based index
                    ' of the second underscore and iTypeName that of the first '#'. Example: with
                    ' the second underscore at index 7 and '#' at index 12, the length is 12 - 7 -
                    ' 1 = 4. Mid counts from 1 and starts at 7 + 2 = 9, which is zero-based index
                    ' 8, so it yields the four characters between the underscore and '#'.
                    Dim iStartChartName = ChtShape.Name.IndexOf("_", ChtShape.Name.IndexOf("_") + 1)
                    Dim iTypeName = ChtShape.Name.IndexOf("#")
                    Dim iTypeNameLenght = iTypeName - iStartChartName - 1
                    Dim strFriendlyIdChart As String = Mid(ChtShape.Name, iStartChartName + 2, iTypeNameLenght)
                    ' strChartType is everything before '#'. It also serves as the name of the
                    ' chart's row mark (see strNameMarkChart). Swapping PrefixCht for Prefix in it
                    ' gives the stem shared by every other workbook name.
                    Dim strChartType As String = Left(ChtShape.Name, iTypeName)
                    Dim strChartPrefix As String = Replace(strChartType, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                    ' Left keeps iTypeName + 2 characters, which reaches the character right after
                    ' '#', and Right takes that single character. With '#' at index 12, the result
                    ' is the character at zero-based index 13.
                    Dim strChartSizeFront As String = Right(Left(ChtShape.Name, iTypeName + 2), 1)

                    ' Both paddings take the same correction measured from the chart now, so the
                    ' final ChangeChartSize call pads the two sides alike.
                    dPaddingBack = ReturnInitialChartSizeCorrection(Cht)

                    dPaddingFront = dPaddingBack

                    ' Column letters of the calculation sheet, all given as offsets from
                    ' CalcSheetFirstColumn. Roles as written below: -1 axis label flags, +1 front
                    ' values, +2 back values, +3 axis text, +4 positive differences, +5 negative
                    ' differences, +6 axis labels, +7 zero baseline, +11 merged signed
                    ' differences, +12 label selector in the first row only, +13 row positions,
                    ' +14 plus label values, +15 minus label values.
                    Dim FirstColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn)
                    Dim BackBeforeColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 1)
                    Dim FrontDataCopyColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
                    Dim FrontDataResultColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
                    Dim BackDataCopyColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3)
                    Dim BackDataResultColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
                    Dim BackDataPCTResultColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5)
                    Dim LabelStartFrontColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
                    Dim RangeStageColumn As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7)
                    Dim BackDataColumnFillColorSrc As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 11)
                    Dim BackDataColumnFillA As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 12)
                    Dim BackDataColumnFillR As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 13)
                    Dim BackDataColumnFillG As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 14)
                    Dim BackDataColumnFillB As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 15)
                    Dim BackDataColumnFillColorSrcAS As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24)
                    Dim BackDataColumnFillAS As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
                    Dim BackDataColumnFillRS As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26)
                    Dim BackDataColumnFillGS As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
                    ' Offsets +28 to +33 hold the positive highlight per row: flag, alpha, red,
                    ' green, blue and raw pattern code. Offsets +34 to +39 hold the same for the
                    ' negative side, and +40 holds the per-row mark value.
                    Dim BackDataColumnFillBS As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28)
                    Dim FrontDataColumnBackLineType As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
                    Dim FrontDataColumnBackLineStyle As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30)
                    Dim FrontDataColumnFrontLineTypeSrc As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
                    Dim FrontDataColumnFrontLineStyleSrc As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32)
                    Dim FrontDataColumnFrontLineType As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)
                    Dim FrontDataColumnFrontLineStyle As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 34)
                    Dim DataColumnMarked As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 35)
                    Dim BackDataColumnFillColorSrcVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 36)
                    Dim BackDataColumnFillAVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 37)
                    Dim BackDataColumnFillRVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 38)
                    Dim BackDataColumnFillGVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 39)
                    Dim BackDataColumnFillBVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 40)
                    ' Offsets +50 to +55 hold the positive outline per row: alpha, red, green,
                    ' blue, dash code and style code. Offsets +56 to +61 hold the same for the
                    ' negative outline.
                    Dim BackDataColumnFillColorSrcVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 50)
                    Dim BackDataColumnFillAVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 51)
                    Dim BackDataColumnFillRVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 52)
                    Dim BackDataColumnFillGVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 53)
                    Dim BackDataColumnFillBVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 54)

                    Dim FrontDataColumnBackLineTypeVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 55)
                    Dim FrontDataColumnBackLineStyleVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 56)
                    Dim FrontDataColumnFrontLineTypeVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 57)
                    Dim FrontDataColumnFrontLineStyleVariance As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 58)
                    Dim FrontDataColumnFrontLineTypeVariancePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 59)
                    Dim FrontDataColumnFrontLineStylePCT As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 60)
                    Dim FrontDataColumnFrontHighlight As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 61)
                    ' Names of this chart's workbook-level names, all built from strChartPrefix.
                    ' The _INPUT names point at the staging columns, and the plain _DATA_POSITIVE
                    ' and _DATA_NEGATIVE names point at the derived difference columns. Chart
                    ' series are matched later by whether their formula text contains one of these
                    ' strings.
                    Dim FrontDataAxisInput As String = strChartPrefix & "_DATA_AXIS_INPUT"
                    Dim BackDataVarianceInput As String = strChartPrefix & "_DATA_POSITIVE_INPUT"
                    Dim BackDataPCTVarianceInput As String = strChartPrefix & "_DATA_NEGATIVE_INPUT"
                    Dim BackDataVarianceInputPT As String = strChartPrefix & "_DATA_POSITIVE_INPUT_PT"
                    Dim BackDataPCTVarianceInputPT As String = strChartPrefix & "_DATA_NEGATIVE_INPUT_PT"
                    Dim BackDataVariance As String = strChartPrefix & "_DATA_POSITIVE"
                    Dim BackDataPCTVariance As String = strChartPrefix & "_DATA_NEGATIVE"
                    Dim FrontDataAxis As String = strChartPrefix & "_DATA_AXIS"
                    Dim FrontDataAxisCheck As String = strChartPrefix & "_DATA_AXIS_CHECK"
                    Dim FrontDataAxisPlot As String = strChartPrefix & "_DATA_AXIS_PLOT"

                    Dim ChartRangeStageFrontCalc As String = strChartPrefix & "_LAB_FRONT_CALC"
                    Dim ChartRangeStageFrontSwitch As String = strChartPrefix & "_LAB_FRONT_SWITCH"
                    Dim ChartRangeStageFrontPos As String = strChartPrefix & "_LAB_FRONT_POS"

                    Dim ChartRangeStageFrontValPl As String = strChartPrefix & "_LAB_FRONT_VAL_PL"
                    Dim ChartRangeStageFrontValMn As String = strChartPrefix & "_LAB_FRONT_VAL_MN"
                    Dim DataScaleMin As String = strChartPrefix & "_DATA_SCALE_MIN"
                    Dim DataScaleMax As String = strChartPrefix & "_DATA_SCALE_MAX"
                    Dim DataScaleMinEdit As String = strChartPrefix & "_DATA_SCALE_MIN_EDIT"
                    Dim DataScaleMaxEdit As String = strChartPrefix & "_DATA_SCALE_MAX_EDIT"
                    ' Highlight names are formed by appending suffixes to the positive and
                    ' negative data names. C, A, R, G, B and P cover the fill flag, the color
                    ' components and the pattern; the BF and BB groups cover the outline color,
                    ' dash and style.
                    Dim FrontDataHighlightC As String = BackDataVariance & "_HIGHLIGHT_C"
                    Dim FrontDataHighlightA As String = BackDataVariance & "_HIGHLIGHT_A"
                    Dim FrontDataHighlightR As String = BackDataVariance & "_HIGHLIGHT_R"
                    Dim FrontDataHighlightG As String = BackDataVariance & "_HIGHLIGHT_G"
                    Dim FrontDataHighlightB As String = BackDataVariance & "_HIGHLIGHT_B"
                    Dim FrontDataHighlightP As String = BackDataVariance & "_HIGHLIGHT_P"
                    Dim BackDataHighlightC As String = BackDataPCTVariance & "_HIGHLIGHT_C"
                    Dim BackDataHighlightA As String = BackDataPCTVariance & "_HIGHLIGHT_A"
                    Dim BackDataHighlightR As String = BackDataPCTVariance & "_HIGHLIGHT_R"
                    Dim BackDataHighlightG As String = BackDataPCTVariance & "_HIGHLIGHT_G"
                    Dim BackDataHighlightB As String = BackDataPCTVariance & "_HIGHLIGHT_B"
                    Dim BackDataHighlightP As String = BackDataPCTVariance & "_HIGHLIGHT_P"
                    Dim FrontDataHighlightABF As String = BackDataVariance & "_HIGHLIGHT_BF_A"
                    Dim FrontDataHighlightRBF As String = BackDataVariance & "_HIGHLIGHT_BF_R"
                    Dim FrontDataHighlightGBF As String = BackDataVariance & "_HIGHLIGHT_BF_G"
                    Dim FrontDataHighlightBBF As String = BackDataVariance & "_HIGHLIGHT_BF_B"
                    Dim FrontDataHighlightLPBF As String = BackDataVariance & "_HIGHLIGHT_BF_LP"
                    Dim FrontDataHighlightLSBF As String = BackDataVariance & "_HIGHLIGHT_BF_LS"
                    Dim BackDataHighlightABB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_A"
                    Dim BackDataHighlightRBB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_R"
                    Dim BackDataHighlightGBB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_G"
                    Dim BackDataHighlightBBB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_B"
                    Dim BackDataHighlightLPBB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_LP"
                    Dim BackDataHighlightLSBB As String = BackDataPCTVariance & "_HIGHLIGHT_BB_LS"

                    ' strNameMarkSheet names the per-row mark column. strNameMarkChart is the
                    ' chart type text itself, and its range spans the block of calculation-sheet
                    ' rows reserved for this chart, from a first cell through an end cell.
                    Dim strNameMarkSheet As String = strChartPrefix & "_MARK"
                    Dim strNameMarkChart As String = strChartType

                    ' Outline of the no-data point on the axis-plot series. It is captured from
                    ' the chart before any point is restyled and copied onto the points that
                    ' follow the data.
                    Dim dNoDataLineColor As Integer
                    Dim wsNoDataLineType As MsoLineDashStyle
                    Dim wsNoDataLineStyle As MsoLineStyle
                    Dim dNoDataLineWeight As Single
                    Dim dFrontDataLineWeight As Double
                    Dim dBackDataLineWeight As Double

                    ' True when the chart has its own axis label names. It switches on the axis
                    ' label rebuild and keeps the category axis; pivot mode overrides it at two
                    ' places below.
                    Dim NewInsGenName As Boolean

                    ' Names.Item raises an error for a missing name, so this Try is the test: both
                    ' the axis name and the axis-check name must exist for the flag to be True. If
                    ' only the axis name exists, nDataAxis stays set even though the flag is
                    ' False.
                    Try
                        nDataAxis = wbNames.Item(FrontDataAxis)
                        nDataAxisCheck = wbNames.Item(FrontDataAxisCheck)
                        NewInsGenName = True
                    Catch ex As Exception
                        NewInsGenName = False
                    End Try

                    ' With PtAxisBool the flag is forced on even when the names are missing. The
                    ' unguarded axis lookup just below then stops the refresh if the axis name
                    ' does not exist. A missing axis-check name is tolerated through the Nothing
                    ' checks in the pivot branch.
                    If PivotCheck Then
                        If PtAxisBool Then
                            NewInsGenName = True
                        End If
                    End If

                    ' Every lookup from here on is unguarded. Each of these names must exist in
                    ' the workbook, or the refresh stops at the first missing one, before any cell
                    ' or row is changed.
                    nDataPositive = wbNames.Item(BackDataVariance)
                    If NewInsGenName Then
                        nDataAxis = wbNames.Item(FrontDataAxis)
                    End If
                    nLabFrontCalc = wbNames.Item(ChartRangeStageFrontCalc)
                    nLabFrontSwitch = wbNames.Item(ChartRangeStageFrontSwitch)
                    nLabFrontPos = wbNames.Item(ChartRangeStageFrontPos)
                    nLabFrontValPl = wbNames.Item(ChartRangeStageFrontValPl)
                    nLabFrontValMn = wbNames.Item(ChartRangeStageFrontValMn)
                    nDataScaleMin = wbNames.Item(DataScaleMin)
                    nDataScaleMax = wbNames.Item(DataScaleMax)
                    nDataScaleMinEdit = wbNames.Item(DataScaleMinEdit)
                    nDataScaleMaxEdit = wbNames.Item(DataScaleMaxEdit)
                    nPosHighlightC = wbNames.Item(FrontDataHighlightC)
                    nPosHighlightA = wbNames.Item(FrontDataHighlightA)
                    nPosHighlightR = wbNames.Item(FrontDataHighlightR)
                    nPosHighlightG = wbNames.Item(FrontDataHighlightG)
                    nPosHighlightB = wbNames.Item(FrontDataHighlightB)
                    nPosHighlightP = wbNames.Item(FrontDataHighlightP)
                    nPosHighlightBFA = wbNames.Item(FrontDataHighlightABF)
                    nPosHighlightBFR = wbNames.Item(FrontDataHighlightRBF)
                    nPosHighlightBFG = wbNames.Item(FrontDataHighlightGBF)
                    nPosHighlightBFB = wbNames.Item(FrontDataHighlightBBF)
                    nPosHighlightBFLP = wbNames.Item(FrontDataHighlightLPBF)
                    nPosHighlightBFLS = wbNames.Item(FrontDataHighlightLSBF)
                    nChartDataHardMark = wbNames.Item(strNameMarkChart)
                    nDataAxisPlot = wbNames.Item(FrontDataAxisPlot)
                    nDataMark = wbNames.Item(strNameMarkSheet)
                    nDataPositiveInput = wbNames.Item(BackDataVarianceInput)
                    nDataNegativeInput = wbNames.Item(BackDataPCTVarianceInput)
                    ' The axis input name is needed only when axis labels are rebuilt. Otherwise
                    ' nDataAxisInput stays Nothing, and the later RefersTo updates check for that.
                    If NewInsGenName Then
                        nDataAxisInput = wbNames.Item(FrontDataAxisInput)
                    End If
                    nDataNegative = wbNames.Item(BackDataPCTVariance)
                    nNegHighlightC = wbNames.Item(BackDataHighlightC)
                    nNegHighlightA = wbNames.Item(BackDataHighlightA)
                    nNegHighlightR = wbNames.Item(BackDataHighlightR)
                    nNegHighlightG = wbNames.Item(BackDataHighlightG)
                    nNegHighlightB = wbNames.Item(BackDataHighlightB)
                    nNegHighlightP = wbNames.Item(BackDataHighlightP)
                    nNegHighlightBBA = wbNames.Item(BackDataHighlightABB)
                    nNegHighlightBBR = wbNames.Item(BackDataHighlightRBB)
                    nNegHighlightBBG = wbNames.Item(BackDataHighlightGBB)
                    nNegHighlightBBB = wbNames.Item(BackDataHighlightBBB)
                    nNegHighlightBBLP = wbNames.Item(BackDataHighlightLPBB)
                    nNegHighlightBBLS = wbNames.Item(BackDataHighlightLSBB)

                    ' The counts come from the names' current ranges, so iPositiveCount and
                    ' iNegativeCount are the row counts left by the previous refresh. The
                    ' highlight cell at that index, the old last row, supplies the style for every
                    ' row added now. Example: five old rows and eight new ones copy row five's
                    ' settings to rows six to eight.
                    rDataPositive = nDataPositive.RefersToRange
                    Dim iPositiveCount As Integer = rDataPositive.Count
                    rPosHighlightA = nPosHighlightA.RefersToRange
                    rPosHighlightR = nPosHighlightR.RefersToRange
                    rPosHighlightG = nPosHighlightG.RefersToRange
                    rPosHighlightB = nPosHighlightB.RefersToRange
                    rPosHighlightP = nPosHighlightP.RefersToRange
                    ' Item counts from 1 within the range, so index iPositiveCount picks the last
                    ' cell of a highlight range whose size matches the data range.
                    PosHighlightACell = rPosHighlightA.Item(iPositiveCount)
                    PosHighlightRCell = rPosHighlightR.Item(iPositiveCount)
                    PosHighlightGCell = rPosHighlightG.Item(iPositiveCount)
                    PosHighlightBCell = rPosHighlightB.Item(iPositiveCount)
                    PosHighlightPCell = rPosHighlightP.Item(iPositiveCount)
                    ' Color.FromArgb raises an error when any component is outside 0 to 255, and
                    ' an empty cell converts to 0 through CInt. The raw pattern code in
                    ' PosHighlightPCell is used again later, where 0 and 1 select solid fills
                    ' instead of a pattern.
                    Dim PositiveColor As Color = Color.FromArgb(CInt(PosHighlightACell.Value), CInt(PosHighlightRCell.Value), CInt(PosHighlightGCell.Value), CInt(PosHighlightBCell.Value))
                    ' PatternTranslatorColumns turns the stored integer code into the
                    ' MsoPatternType used for patterned fills.
                    Dim PositivePattern As MsoPatternType = VELBENO_ChartFormats.PatternTranslatorColumns(CInt(PosHighlightPCell.Value))

                    ' Same read for the negative side, indexed by the old negative row count,
                    ' which can differ from the positive one.
                    rDataNegative = nDataNegative.RefersToRange
                    Dim iNegativeCount As Integer = rDataNegative.Count
                    rNegHighlightA = nNegHighlightA.RefersToRange
                    rNegHighlightR = nNegHighlightR.RefersToRange
                    rNegHighlightG = nNegHighlightG.RefersToRange
                    rNegHighlightB = nNegHighlightB.RefersToRange
                    rNegHighlightP = nNegHighlightP.RefersToRange
                    NegHighlightACell = rNegHighlightA.Item(iNegativeCount)
                    NegHighlightRCell = rNegHighlightR.Item(iNegativeCount)
                    NegHighlightGCell = rNegHighlightG.Item(iNegativeCount)
                    NegHighlightBCell = rNegHighlightB.Item(iNegativeCount)
                    NegHighlightPCell = rNegHighlightP.Item(iNegativeCount)
                    Dim NegativeColor As Color = Color.FromArgb(CInt(NegHighlightACell.Value), CInt(NegHighlightRCell.Value), CInt(NegHighlightGCell.Value), CInt(NegHighlightBCell.Value))
                    Dim NegativePattern As MsoPatternType = VELBENO_ChartFormats.PatternTranslatorColumns(CInt(NegHighlightPCell.Value))

                    ' Outline settings of the old last positive row: an ARGB color plus integer
                    ' dash and style codes. The integer codes are copied into new rows unchanged,
                    ' while the translated enum values are applied to the chart points.
                    rPosHighlightBFA = nPosHighlightBFA.RefersToRange
                    rPosHighlightBFR = nPosHighlightBFR.RefersToRange
                    rPosHighlightBFG = nPosHighlightBFG.RefersToRange
                    rPosHighlightBFB = nPosHighlightBFB.RefersToRange
                    rPosHighlightBFLP = nPosHighlightBFLP.RefersToRange
                    rPosHighlightBFLS = nPosHighlightBFLS.RefersToRange
                    PosHighlightBFACell = rPosHighlightBFA.Item(iPositiveCount)
                    PosHighlightBFRCell = rPosHighlightBFR.Item(iPositiveCount)
                    PosHighlightBFGCell = rPosHighlightBFG.Item(iPositiveCount)
                    PosHighlightBFBCell = rPosHighlightBFB.Item(iPositiveCount)
                    PosHighlightBFLPCell = rPosHighlightBFLP.Item(iPositiveCount)
                    PosHighlightBFLSCell = rPosHighlightBFLS.Item(iPositiveCount)
                    Dim PositiveLineColor As Color = Color.FromArgb(CInt(PosHighlightBFACell.Value), CInt(PosHighlightBFRCell.Value), CInt(PosHighlightBFGCell.Value), CInt(PosHighlightBFBCell.Value))
                    Dim iPositiveLineType As Integer = CInt(PosHighlightBFLPCell.Value)
                    ' LinePatternTranslator and LineStyleTranslator map the stored integer codes
                    ' to the Office dash and line style enums that chart point outlines take.
                    Dim PositiveLineDash As MsoLineDashStyle = VELBENO_ChartFormats.LinePatternTranslator(iPositiveLineType)
                    Dim iPositiveLineStyle As Integer = CInt(PosHighlightBFLSCell.Value)
                    Dim PositiveLineStyle As MsoLineStyle = VELBENO_ChartFormats.LineStyleTranslator(iPositiveLineStyle)

                    ' Outline settings of the old last negative row, read the same way at the
                    ' negative index.
                    rNegHighlightBBA = nNegHighlightBBA.RefersToRange
                    rNegHighlightBBR = nNegHighlightBBR.RefersToRange
                    rNegHighlightBBG = nNegHighlightBBG.RefersToRange
                    rNegHighlightBBB = nNegHighlightBBB.RefersToRange
                    rNegHighlightBBLP = nNegHighlightBBLP.RefersToRange
                    rNegHighlightBBLS = nNegHighlightBBLS.RefersToRange
                    NegHighlightBBACell = rNegHighlightBBA.Item(iNegativeCount)
                    NegHighlightBBRCell = rNegHighlightBBR.Item(iNegativeCount)
                    NegHighlightBBGCell = rNegHighlightBBG.Item(iNegativeCount)
                    NegHighlightBBBCell = rNegHighlightBBB.Item(iNegativeCount)
                    NegHighlightBBLPCell = rNegHighlightBBLP.Item(iNegativeCount)
                    NegHighlightBBLSCell = rNegHighlightBBLS.Item(iNegativeCount)
                    Dim NegativeLineColor As Color = Color.FromArgb(CInt(NegHighlightBBACell.Value), CInt(NegHighlightBBRCell.Value), CInt(NegHighlightBBGCell.Value), CInt(NegHighlightBBBCell.Value))
                    Dim iNegativeLineType As Integer = CInt(NegHighlightBBLPCell.Value)
                    Dim NegativeLineDash As MsoLineDashStyle = VELBENO_ChartFormats.LinePatternTranslator(iNegativeLineType)
                    Dim iNegativeLineStyle As Integer = CInt(NegHighlightBBLSCell.Value)
                    Dim NegativeLineStyle As MsoLineStyle = VELBENO_ChartFormats.LineStyleTranslator(iNegativeLineStyle)

                    ' xlApp.Range resolves each address string. An address without a sheet name
                    ' refers to the active sheet, and a string that is not a valid reference
                    ' raises an error that ends the refresh.
                    If Not Front1 = "" Then
                        rFront1 = xlApp.Range(Front1)
                    End If

                    If Not Front2 = "" Then
                        rFront2 = xlApp.Range(Front2)
                    End If

                    If Not Front3 = "" Then
                        rFront3 = xlApp.Range(Front3)
                    End If

                    If Not Front4 = "" Then
                        rFront4 = xlApp.Range(Front4)
                    End If

                    If Not Back1 = "" Then
                        rBack1 = xlApp.Range(Back1)
                    End If

                    If Not Back2 = "" Then
                        rBack2 = xlApp.Range(Back2)
                    End If

                    If Not Back3 = "" Then
                        rBack3 = xlApp.Range(Back3)
                    End If

                    If Not Back4 = "" Then
                        rBack4 = xlApp.Range(Back4)
                    End If

                    If Not Axis1 = "" Then
                        rAxis1 = xlApp.Range(Axis1)
                    End If

                    If Not Axis2 = "" Then
                        rAxis2 = xlApp.Range(Axis2)
                    End If

                    If Not Axis3 = "" Then
                        rAxis3 = xlApp.Range(Axis3)
                    End If

                    If Not Axis4 = "" Then
                        rAxis4 = xlApp.Range(Axis4)
                    End If

                    ' Cell counts are summed per group, so Front1 with 3 cells and Front2 with 2
                    ' cells give FrontDataColumns = 5. A multi-column range counts every cell, and
                    ' each cell becomes one staging row.
                    Dim FrontDataColumns As Integer = 0

                    If Not Front1 = "" Then
                        CellsFront1 = rFront1.Cells
                        FrontDataColumns = CellsFront1.Count
                    End If

                    If Not Front2 = "" Then
                        CellsFront2 = rFront2.Cells
                        FrontDataColumns += CellsFront2.Count
                    End If

                    If Not Front3 = "" Then
                        CellsFront3 = rFront3.Cells
                        FrontDataColumns += CellsFront3.Count
                    End If

                    If Not Front4 = "" Then
                        CellsFront4 = rFront4.Cells
                        FrontDataColumns += CellsFront4.Count
                    End If

                    ' Back cells are counted the same way. The front and back totals need not
                    ' match, and each derived column is sized by its own count.
                    Dim BackDataColumns As Integer = 0

                    If Not Back1 = "" Then
                        CellsBack1 = rBack1.Cells
                        BackDataColumns += CellsBack1.Count
                    End If

                    If Not Back2 = "" Then
                        CellsBack2 = rBack2.Cells
                        BackDataColumns += CellsBack2.Count
                    End If

                    If Not Back3 = "" Then
                        CellsBack3 = rBack3.Cells
                        BackDataColumns += CellsBack3.Count
                    End If

                    If Not Back4 = "" Then
                        CellsBack4 = rBack4.Cells
                        BackDataColumns += CellsBack4.Count
                    End If

                    ' Axis cells are counted likewise; the axis count can differ from both data
                    ' counts.
                    Dim AxisColumns As Integer = 0

                    If Not Axis1 = "" Then
                        CellsAxis1 = rAxis1.Cells
                        AxisColumns += CellsAxis1.Count
                    End If

                    If Not Axis2 = "" Then
                        CellsAxis2 = rAxis2.Cells
                        AxisColumns += CellsAxis2.Count
                    End If

                    If Not Axis3 = "" Then
                        CellsAxis3 = rAxis3.Cells
                        AxisColumns += CellsAxis3.Count
                    End If

                    If Not Axis4 = "" Then
                        CellsAxis4 = rAxis4.Cells
                        AxisColumns += CellsAxis4.Count
                    End If

                    ' Pivot values are collected into plain lists so that they can be written to
                    ' the staging cells by index later.
                    Dim CellsFrontDataPivot As New List(Of Object)
                    Dim CellsBackDataPivot As New List(Of Object)
                    Dim CellsAxisPivot As New List(Of Object)

                    Dim DataSourceFrontM As New List(Of VELBENO_DataConnector.DataItem)
                    Dim DataSourceBackM As New List(Of VELBENO_DataConnector.DataItem)

                    ' ReadPivotData returns one DataItem per pivot entry, each with a Value and a
                    ' Name. A blank field name leaves its list empty, so that side contributes
                    ' zero rows.
                    If PivotCheck Then
                        If Not PtDataFieldFrontName = "" Then
                            DataSourceFrontM = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If

                        If Not PtDataFieldBackName = "" Then
                            DataSourceBackM = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If

                        If Not PtDataFieldFrontName = "" Then
                            For Each DataItem As VELBENO_DataConnector.DataItem In DataSourceFrontM
                                CellsFrontDataPivot.Add(DataItem.Value)
                            Next
                        End If

                        If Not PtDataFieldBackName = "" Then
                            For Each DataItem As VELBENO_DataConnector.DataItem In DataSourceBackM
                                CellsBackDataPivot.Add(DataItem.Value)
                            Next
                        End If

                        ' Axis text comes from the front field's item names, or from the back
                        ' field's when no front field is given. Axis row i therefore carries the
                        ' i-th item name of whichever field was read.
                        If Not PtDataFieldFrontName = "" Then
                            For Each DataItem As VELBENO_DataConnector.DataItem In DataSourceFrontM
                                CellsAxisPivot.Add(DataItem.Name)
                            Next
                        ElseIf Not PtDataFieldBackName = "" Then
                            For Each DataItem As VELBENO_DataConnector.DataItem In DataSourceBackM
                                CellsAxisPivot.Add(DataItem.Name)
                            Next
                        End If

                        ' The pivot counts replace the address counts. AxisColumns is the size of
                        ' the longer value list; for example, 6 front values and 4 back values
                        ' give 6 axis rows, named from the front field.
                        FrontDataColumns = DataSourceFrontM.Count
                        BackDataColumns = DataSourceBackM.Count
                        AxisColumns = Math.Max(CellsFrontDataPivot.Count, CellsBackDataPivot.Count)

                    End If

                    ' The row of the mark range's first cell is the anchor: data row i is written
                    ' to worksheet row ChartDataHardMarkStartLine + i.
                    rChartDataHardMark = nChartDataHardMark.RefersToRange

                    ChartDataHardMarkAddress = rChartDataHardMark.Item(1)
                    Dim ChartDataHardMarkStartLine As Integer = ChartDataHardMarkAddress.Row

                    ChartDataHardMarkEndLine = rChartDataHardMark.Item(rChartDataHardMark.Count)
                    ' The longest of the three lists decides how many rows the block has to hold.
                    Dim GreatestDataColumns As Integer = Math.Max(AxisColumns, Math.Max(FrontDataColumns, BackDataColumns))
                    ' The mark spans a first cell, the data rows and an end cell, so its cell
                    ' count minus 2 is the number of data rows available. Example: a mark of 12
                    ' cells leaves 10 rows.
                    Dim SumsFound As Integer = rChartDataHardMark.Count - 2

                    ' dAuxData has BackDataColumns + 1 entries at half steps; for example, 3 back
                    ' rows give 0.5, 1.5, 2.5 and 3.5. They become the x values of the axis-plot
                    ' series, whose y values are the BackDataColumns + 1 zeros written further
                    ' down.
                    Dim dAuxData(BackDataColumns) As Object

                    For i = 0 To BackDataColumns
                        dAuxData(i) = i + 0.5
                    Next

                    ' Index of the first axis-plot point that gets the no-data outline. It stays 0
                    ' when no series references the axis-plot name.
                    Dim iCurrentPoint As Integer = 0

                    ' Finds the first series whose formula text contains the axis-plot name,
                    ' records its no-data outline and gives it the new x values; Exit For stops
                    ' after that series.
                    For iCopy = 1 To SeriesCol.Count

                        CurrentSeries = SeriesCol.Item(iCopy)

                        If CurrentSeries.Formula.Contains(FrontDataAxisPlot) Then

                            ChtPoints = CurrentSeries.Points

                            ' When the data shrank below the old row count, the point right after
                            ' the new data is sampled; otherwise the series' last point is
                            ' sampled. Example: 5 old rows and 3 now give point 4, while 5 old
                            ' rows and 8 now give the last point the series has at this moment.
                            If GreatestDataColumns < iPositiveCount Then
                                iCurrentPoint = GreatestDataColumns + 1
                            Else
                                iCurrentPoint = ChtPoints.Count
                            End If

                            ChtPoint = ChtPoints.Item(iCurrentPoint)
                            ' Color, dash, style and weight are read here and reapplied later to
                            ' the points from iCurrentPoint through FrontDataColumns + 1.
                            dNoDataLineColor = ChtPoint.Format.Line.ForeColor.RGB
                            wsNoDataLineType = ChtPoint.Format.Line.DashStyle
                            wsNoDataLineStyle = ChtPoint.Format.Line.Style
                            dNoDataLineWeight = ChtPoint.Format.Line.Weight

                            ChtPoint = Nothing
                            ChtPoints = Nothing
                            ' The x values are replaced only after the sampled point's format has
                            ' been read.
                            CurrentSeries.XValues = dAuxData
                            Exit For
                        End If

                        ' Series that do not match are dropped at once. After Exit For, the
                        ' matching series stays referenced until the next loop reassigns the
                        ' variable.
                        CurrentSeries = Nothing

                    Next

                    ' Rows are inserted above the end cell, inside the mark's span, so the block
                    ' grows until it holds every data row. Example: 10 rows available and 13
                    ' needed insert 3 whole worksheet rows, which also shift everything below them
                    ' on the calculation sheet.
                    If GreatestDataColumns > SumsFound Then
                        Dim DeleteRows As Integer = GreatestDataColumns - SumsFound
                        For i = DeleteRows To 1 Step -1
                            ChartDataHardMarkEndLine.EntireRow.Insert()
                        Next

                    Else

                        ' When fewer rows are needed, the surplus rows just above the end cell are
                        ' cleared, not deleted, so the block keeps its size. Example: 10 available
                        ' and 7 needed clear the three rows directly above the end cell. Clear
                        ' removes both contents and formats across each whole worksheet row.
                        Dim RemoveRows As Integer = SumsFound - GreatestDataColumns
                        For i = RemoveRows To 1 Step -1
                            ChartDataHardMarkEndLine.Offset(-i, 0).EntireRow.Clear()
                        Next

                    End If

                    ' With FrontDataColumns = 0 the declared upper bound is -1, which gives an
                    ' empty array. The buffer counter starts at 1 and indexes the array as buffer
                    ' - 1.
                    Dim FrontDataCells(FrontDataColumns - 1) As String

                    Dim FrontDataCellsBuffer As Integer = 1

                    If Not Front1 = "" Then
                        For iCnt = 1 To CellsFront1.Count
                            SourceCell = rFront1.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressF As String = wsStage.Name

                            ' Builds a fully qualified A1 reference, with the sheet name in single
                            ' quotes and any quote inside it doubled, so that sheet names with
                            ' spaces or apostrophes still form valid formulas. Example: sheet Q1's
                            ' Data, cell B4 gives 'Q1''s Data'!$B$4, because Address returns
                            ' absolute references by default.
                            FrontDataCells(FrontDataCellsBuffer - 1) = "'" & wsDataAddressF.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            FrontDataCellsBuffer = FrontDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Front2 = "" Then
                        For iCnt = 1 To CellsFront2.Count
                            SourceCell = rFront2.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressF As String = wsStage.Name

                            FrontDataCells(FrontDataCellsBuffer - 1) = "'" & wsDataAddressF.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            FrontDataCellsBuffer = FrontDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Front3 = "" Then
                        For iCnt = 1 To CellsFront3.Count
                            SourceCell = rFront3.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressF As String = wsStage.Name

                            FrontDataCells(FrontDataCellsBuffer - 1) = "'" & wsDataAddressF.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            FrontDataCellsBuffer = FrontDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Front4 = "" Then
                        For iCnt = 1 To CellsFront4.Count
                            SourceCell = rFront4.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressF As String = wsStage.Name

                            FrontDataCells(FrontDataCellsBuffer - 1) = "'" & wsDataAddressF.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            FrontDataCellsBuffer = FrontDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    ' Back references are collected the same way, in the same group order, into
                    ' their own array.
                    Dim BackDataCells(BackDataColumns - 1) As String

                    Dim BackDataCellsBuffer As Integer = 1

                    If Not Back1 = "" Then
                        For iCnt = 1 To CellsBack1.Count
                            SourceCell = rBack1.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressB As String = wsStage.Name

                            BackDataCells(BackDataCellsBuffer - 1) = "'" & wsDataAddressB.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            BackDataCellsBuffer = BackDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Back2 = "" Then
                        For iCnt = 1 To CellsBack2.Count
                            SourceCell = rBack2.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressB As String = wsStage.Name

                            BackDataCells(BackDataCellsBuffer - 1) = "'" & wsDataAddressB.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            BackDataCellsBuffer = BackDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Back3 = "" Then
                        For iCnt = 1 To CellsBack3.Count
                            SourceCell = rBack3.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressB As String = wsStage.Name

                            BackDataCells(BackDataCellsBuffer - 1) = "'" & wsDataAddressB.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            BackDataCellsBuffer = BackDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Back4 = "" Then
                        For iCnt = 1 To CellsBack4.Count
                            SourceCell = rBack4.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressB As String = wsStage.Name

                            BackDataCells(BackDataCellsBuffer - 1) = "'" & wsDataAddressB.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            BackDataCellsBuffer = BackDataCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    ' Axis references are collected likewise. In the non-pivot path, the axis
                    ' label formulas link to these source cells directly.
                    Dim AxisCells(AxisColumns - 1) As String

                    Dim AxisCellsBuffer As Integer = 1

                    If Not Axis1 = "" Then
                        For iCnt = 1 To CellsAxis1.Count
                            SourceCell = rAxis1.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressA As String = wsStage.Name

                            AxisCells(AxisCellsBuffer - 1) = "'" & wsDataAddressA.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            AxisCellsBuffer = AxisCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Axis2 = "" Then
                        For iCnt = 1 To CellsAxis2.Count
                            SourceCell = rAxis2.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressA As String = wsStage.Name

                            AxisCells(AxisCellsBuffer - 1) = "'" & wsDataAddressA.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            AxisCellsBuffer = AxisCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Axis3 = "" Then
                        For iCnt = 1 To CellsAxis3.Count
                            SourceCell = rAxis3.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressA As String = wsStage.Name

                            AxisCells(AxisCellsBuffer - 1) = "'" & wsDataAddressA.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            AxisCellsBuffer = AxisCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    If Not Axis4 = "" Then
                        For iCnt = 1 To CellsAxis4.Count
                            SourceCell = rAxis4.Item(iCnt)
                            wsStage = SourceCell.Worksheet
                            Dim wsDataAddressA As String = wsStage.Name

                            AxisCells(AxisCellsBuffer - 1) = "'" & wsDataAddressA.Replace("'", "''") & "'!" & SourceCell.Address(, , XlReferenceStyle.xlA1)

                            AxisCellsBuffer = AxisCellsBuffer + 1

                            SourceCell = Nothing
                            wsStage = Nothing
                        Next
                    End If

                    ' Pivot path: values and names are written as constants, so the staging
                    ' columns hold a snapshot that changes only on the next refresh. The counts
                    ' are set again from the pivot lists and match those set earlier.
                    If PivotCheck Then
                        FrontDataColumns = DataSourceFrontM.Count
                        BackDataColumns = DataSourceBackM.Count
                        AxisColumns = Math.Max(CellsFrontDataPivot.Count, CellsBackDataPivot.Count)

                        If Not FrontDataColumns = 0 Then
                            For iCnt = 1 To FrontDataColumns
                                ' Because + binds tighter than &, the row number is computed
                                ' before it is appended to the column letter. Example: column H,
                                ' anchor row 10 and i = 2 address H12. The list index is i - 1
                                ' because the lists start at 0.
                                StageCell = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell.Value = CellsFrontDataPivot.Item(iCnt - 1)
                                StageCell = Nothing
                            Next

                            ' The input name covers the rows just written. Example: anchor row 10
                            ' and 5 values give H11:H15 in the front staging column.
                            nDataPositiveInput.RefersTo = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + 1 & ":" & FrontDataCopyColumn & ChartDataHardMarkStartLine + FrontDataColumns)
                        End If

                        ' Back pivot values go to offset +2 and the negative input name. A side
                        ' with zero values writes nothing and leaves its input name where it was.
                        If Not BackDataColumns = 0 Then
                            For iCnt = 1 To BackDataColumns
                                StageCell = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell.Value = CellsBackDataPivot.Item(iCnt - 1)
                                StageCell = Nothing
                            Next

                            nDataNegativeInput.RefersTo = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + 1 & ":" & FrontDataResultColumn & ChartDataHardMarkStartLine + BackDataColumns)
                        End If

                        ' Forcing the flag on makes the axis label rebuild below run on every
                        ' pivot refresh; the final axis decision sets it back to PtAxisBool.
                        NewInsGenName = True

                        ' Axis rows up to AxisColumns receive the pivot item names. nDataAxisInput
                        ' can be Nothing here when the flag was off at lookup time, which is why
                        ' it is checked.
                        For iCnt = 1 To AxisColumns
                            StageCell = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                            StageCell.Value = CellsAxisPivot.Item(iCnt - 1)
                            StageCell = Nothing
                        Next

                        If Not nDataAxisInput Is Nothing Then
                            nDataAxisInput.RefersTo = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + 1 & ":" & BackDataCopyColumn & ChartDataHardMarkStartLine + AxisColumns)
                        End If

                    Else

                        ' Non-pivot path: each staging cell links to its source cell and turns
                        ' blanks and text into an empty string, so only numbers reach the
                        ' differences. Example: source 'Data'!$C$5 gives
                        ' =IF(OR(ISBLANK('Data'!$C$5),ISTEXT('Data'!$C$5)),"",'Data'!$C$5).
                        For iCnt = 1 To FrontDataColumns
                            StageCell = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                            StageCell.Formula = "=IF(OR(ISBLANK(" & FrontDataCells(iCnt - 1) & "),ISTEXT(" & FrontDataCells(iCnt - 1) & ")),""""," & FrontDataCells(iCnt - 1) & ")"
                            StageCell = Nothing
                        Next

                        nDataPositiveInput.RefersTo = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + 1 & ":" & FrontDataCopyColumn & ChartDataHardMarkStartLine + FrontDataColumns)

                        ' Back values go to offset +2 under the same rule, and axis cells go to
                        ' offset +3 further down.
                        For iCnt = 1 To BackDataColumns
                            StageCell = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                            StageCell.Formula = "=IF(OR(ISBLANK(" & BackDataCells(iCnt - 1) & "),ISTEXT(" & BackDataCells(iCnt - 1) & ")),""""," & BackDataCells(iCnt - 1) & ")"
                            StageCell = Nothing
                        Next

                        nDataNegativeInput.RefersTo = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + 1 & ":" & FrontDataResultColumn & ChartDataHardMarkStartLine + BackDataColumns)

                        For iCnt = 1 To AxisColumns
                            StageCell = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                            StageCell.Formula = "=IF(OR(ISBLANK(" & AxisCells(iCnt - 1) & "),ISTEXT(" & AxisCells(iCnt - 1) & ")),""""," & AxisCells(iCnt - 1) & ")"
                            StageCell = Nothing
                        Next

                        ' The axis input name is set only when the flag was True at lookup time.
                        If Not nDataAxisInput Is Nothing Then
                            nDataAxisInput.RefersTo = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + 1 & ":" & BackDataCopyColumn & ChartDataHardMarkStartLine + AxisColumns)
                        End If

                    End If

                    ' Positive difference per row at offset +4: front staging minus back staging,
                    ' with each side turned into #N/A when its staging cell is blank. The test
                    ' uses 0 when either side is an error, so such rows pass the >=0 check and
                    ' show the #N/A result. Example: 120 and 100 give 20; 80 and 100 give an empty
                    ' string; a blank front cell gives #N/A.
                    For iCnt = 1 To FrontDataColumns

                        FrontDataCopyCell = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                        FrontDataResultCell = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                        StageCell = wsCalc.Range(BackDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                        ' The addresses carry no sheet name because both inputs sit on the
                        ' calculation sheet that receives the formula.
                        StageCell.Formula = "=IF(IF(OR(ISERROR(IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")),ISERROR(IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            "))),0,IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")-IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            "))>=0,IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")-IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),"""")"

                        StageCell = Nothing
                        FrontDataResultCell = Nothing
                        FrontDataCopyCell = Nothing

                    Next

                    ' The positive data name now covers exactly the rows written: FrontDataColumns
                    ' rows, starting one row below the anchor.
                    nDataPositive.RefersTo = wsCalc.Range(BackDataResultColumn & ChartDataHardMarkStartLine + 1 & ":" & BackDataResultColumn & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' Negative difference per row at offset +5, using the same subtraction but
                    ' kept only when it is below zero. The loop runs over BackDataColumns and
                    ' pairs row i of both staging columns. Example: 80 and 100 give -20; 120 and
                    ' 100 give an empty string; a blank input also gives an empty string, because
                    ' the error test turns into 0, which is not below 0.
                    For iCnt = 1 To BackDataColumns

                        FrontDataCopyCell = wsCalc.Range(FrontDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                        FrontDataResultCell = wsCalc.Range(FrontDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                        StageCell = wsCalc.Range(BackDataPCTResultColumn & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Formula = "=IF(IF(OR(ISERROR(IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")),ISERROR(IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            "))),0,IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")-IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            "))<0,IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) &
                            ")-IF(ISBLANK(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),NA()," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "),"""")"

                        StageCell = Nothing
                        FrontDataResultCell = Nothing
                        FrontDataCopyCell = Nothing

                    Next

                    nDataNegative.RefersTo = wsCalc.Range(BackDataPCTResultColumn & ChartDataHardMarkStartLine + 1 & ":" & BackDataPCTResultColumn & ChartDataHardMarkStartLine + BackDataColumns)

                    ' Axis label rebuild. It runs when the chart has axis names, and always in
                    ' pivot mode.
                    If NewInsGenName Then
                        If PivotCheck Then

                            ' In pivot mode every label flag at offset -1 is reset to 1, so labels
                            ' hidden by a 0 reappear on each pivot refresh.
                            For iCnt = AxisColumns To 1 Step -1
                                FrontDataColumnCumulativeA = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + iCnt)
                                FrontDataColumnCumulativeA.Value = 1
                                FrontDataColumnCumulativeA = Nothing
                            Next

                            ' Each label shows an empty string when its flag is 0, a single space
                            ' when the axis staging cell is blank, and the axis text otherwise.
                            ' Example: flag 1 with staging value North gives North, while flag 0
                            ' gives an empty string.
                            For iCnt = 1 To AxisColumns
                                FrontDataColumnCumulativeA = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + iCnt)
                                FrontDataCopyCell = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell = wsCalc.Range(LabelStartFrontColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell.Formula = "=IF(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & "=0,"""",IF(ISBLANK(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),"" ""," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "))"
                                StageCell = Nothing
                                FrontDataCopyCell = Nothing
                                FrontDataColumnCumulativeA = Nothing
                            Next

                            ' Either name can be Nothing in pivot mode, because the flag was
                            ' forced on without both names having been found.
                            If Not nDataAxis Is Nothing Then
                                nDataAxis.RefersTo = wsCalc.Range(LabelStartFrontColumn & ChartDataHardMarkStartLine + 1 & ":" & LabelStartFrontColumn & ChartDataHardMarkStartLine + AxisColumns)
                            End If
                            If Not nDataAxisCheck Is Nothing Then
                                nDataAxisCheck.RefersTo = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + 1 & ":" & BackBeforeColumn & ChartDataHardMarkStartLine + AxisColumns)
                            End If

                        Else

                            ' Only rows added beyond the rows the axis check name covered before
                            ' get flag 1. Existing rows keep their flag, so a 0 entered there
                            ' survives a refresh. Example: 5 old rows and 8 axis cells set rows 8,
                            ' 7 and 6. When there are no more rows than before, the loop does not
                            ' run.
                            For iCnt = AxisColumns To nDataAxisCheck.RefersToRange.Count + 1 Step -1
                                FrontDataColumnCumulativeA = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + iCnt)
                                FrontDataColumnCumulativeA.Value = 1
                                FrontDataColumnCumulativeA = Nothing
                            Next

                            ' Non-pivot labels link straight to the source axis cells rather than
                            ' to the staging column. The staging formula turns text into an empty
                            ' string, so linking to it would lose the category text.
                            For iCnt = 1 To AxisColumns
                                FrontDataColumnCumulativeA = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + iCnt)
                                FrontDataCopyCell = wsCalc.Range(BackDataCopyColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell = wsCalc.Range(LabelStartFrontColumn & ChartDataHardMarkStartLine + iCnt)
                                StageCell.Formula = "=IF(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & "=0,"""",IF(ISBLANK(" & AxisCells(iCnt - 1) & "),"" ""," & AxisCells(iCnt - 1) & "))"
                                StageCell = Nothing
                                FrontDataCopyCell = Nothing
                                FrontDataColumnCumulativeA = Nothing
                            Next

                            ' Both names are re-pointed without checks, because in this branch the
                            ' flag can only be True when both lookups succeeded.
                            nDataAxis.RefersTo = wsCalc.Range(LabelStartFrontColumn & ChartDataHardMarkStartLine + 1 & ":" & LabelStartFrontColumn & ChartDataHardMarkStartLine + AxisColumns)
                            nDataAxisCheck.RefersTo = wsCalc.Range(BackBeforeColumn & ChartDataHardMarkStartLine + 1 & ":" & BackBeforeColumn & ChartDataHardMarkStartLine + AxisColumns)

                        End If
                    End If

                    ' Positions 1 to n at offset +13 give each row its index for the position
                    ' name.
                    For iCnt = 1 To FrontDataColumns
                        StageCell = wsCalc.Range(BackDataColumnFillR & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iCnt
                        StageCell = Nothing
                    Next

                    nLabFrontPos.RefersTo = wsCalc.Range(BackDataColumnFillR & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillR & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' Merged signed difference at offset +11: the positive cell when it is not
                    ' empty, otherwise the negative cell, with any error turned into an empty
                    ' string by IFERROR. Example: an empty positive cell and -20 give -20, while a
                    ' positive #N/A gives an empty string.
                    For iCnt = 1 To FrontDataColumns
                        StageCell = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + iCnt)
                        FrontDataCopyCell = wsCalc.Range(BackDataResultColumn & ChartDataHardMarkStartLine + iCnt)
                        FrontDataResultCell = wsCalc.Range(BackDataPCTResultColumn & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Formula = "=IFERROR(IF(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "=""""," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "," & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "),"""")"
                        FrontDataResultCell = Nothing
                        FrontDataCopyCell = Nothing
                        StageCell = Nothing
                    Next

                    nLabFrontCalc.RefersTo = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' Example for the plus and minus label formulas below: merged values 20, -5, 7
                    ' and an empty string with selector 5 give running counts 1, 2, 3, 3. The plus
                    ' column then shows 20, #N/A, 7, #N/A. The minus column shows #N/A in row two
                    ' as well, since that row's running count of 2 is even.
                    For iCnt = 1 To FrontDataColumns

                        ' The selector is the single cell at offset +12 in the first data row for
                        ' every row, so one value picks the label rule for the whole chart. The
                        ' two ranges are the whole merged column and the part from the first row
                        ' through the current row; they feed MIN, MAX and the running COUNT.
                        FrontDataCopyCell = wsCalc.Range(BackDataColumnFillA & ChartDataHardMarkStartLine + 1)
                        FrontDataResultCell = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + iCnt)
                        FrontDataColumnCumulative = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + FrontDataColumns)
                        FrontDataColumnCumulativeA = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + iCnt)

                        StageCell = wsCalc.Range(BackDataColumnFillG & ChartDataHardMarkStartLine + iCnt)

                        ' Plus label value at offset +14. Only rows whose merged value is 0 or
                        ' more can show. An empty string is sent to #N/A, because Excel ranks text
                        ' above every number and it would pass the >=0 test. CHOOSE by selector: 1
                        ' every value, 2 only the minimum, 3 only the maximum, 4 minimum or
                        ' maximum, 5 every odd-numbered numeric row, 6 the first numeric row, 7
                        ' the last, 8 first or last. Rows that fail show #N/A.
                        StageCell.Formula = "=IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & ">=0,IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MIN(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MAX(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(OR(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MAX(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MIN(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(ISODD(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=1," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=COUNT(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(OR(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=1,COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=COUNT(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),NA())),NA())"

                        StageCell = Nothing
                        FrontDataCopyCell = Nothing
                        FrontDataResultCell = Nothing
                        FrontDataColumnCumulative = Nothing
                        FrontDataColumnCumulativeA = Nothing

                    Next

                    ' The plus value label name covers the same FrontDataColumns rows.
                    nLabFrontValPl.RefersTo = wsCalc.Range(BackDataColumnFillG & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillG & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' Minus label values at offset +15 follow the same rules for values below 0.
                    ' Example: with selector 2 and merged values 20, -5, 7, the minus column shows
                    ' -5 because it equals the MIN of the whole column, and the plus column stays
                    ' #N/A throughout.
                    For iCnt = 1 To FrontDataColumns

                        FrontDataCopyCell = wsCalc.Range(BackDataColumnFillA & ChartDataHardMarkStartLine + 1)
                        FrontDataResultCell = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + iCnt)
                        FrontDataColumnCumulative = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + FrontDataColumns)
                        FrontDataColumnCumulativeA = wsCalc.Range(BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrc & ChartDataHardMarkStartLine + iCnt)

                        StageCell = wsCalc.Range(BackDataColumnFillB & ChartDataHardMarkStartLine + iCnt)

                        ' An empty string fails the <0 test here and falls through to the outer
                        ' #N/A.
                        StageCell.Formula = "=IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "<0,IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1) & "," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MIN(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MAX(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(OR(" & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MAX(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) & "=MIN(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(ISODD(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=1," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=COUNT(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & ")," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),IF(OR(COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=1,COUNT(" & FrontDataColumnCumulativeA.Address(, , XlReferenceStyle.xlA1) & ")=COUNT(" & FrontDataColumnCumulative.Address(, , XlReferenceStyle.xlA1) & "))," & FrontDataResultCell.Address(, , XlReferenceStyle.xlA1) &
                            ",NA()),NA())),NA())"

                        StageCell = Nothing
                        FrontDataCopyCell = Nothing
                        FrontDataResultCell = Nothing
                        FrontDataColumnCumulative = Nothing
                        FrontDataColumnCumulativeA = Nothing

                    Next

                    nLabFrontValMn.RefersTo = wsCalc.Range(BackDataColumnFillB & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillB & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' The mark value of the old last row is read before the name is re-pointed; a
                    ' blank cell converts to 0.
                    TempRange = nDataMark.RefersToRange
                    FrontDataCopyCell = TempRange.Item(TempRange.Count)
                    Dim iDataMark As Integer = CInt(FrontDataCopyCell.Value)
                    FrontDataCopyCell = Nothing
                    TempRange = Nothing

                    ' Only rows beyond the old positive count receive that value, so marks set on
                    ' existing rows survive. Example: 5 old rows and 8 new fill rows 6 to 8 at
                    ' offset +40; when the data shrinks, the loop does not run.
                    For iCnt = iPositiveCount + 1 To FrontDataColumns
                        StageCell = wsCalc.Range(BackDataColumnFillBVariance & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iDataMark
                        StageCell = Nothing
                    Next

                    nDataMark.RefersTo = wsCalc.Range(BackDataColumnFillBVariance & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillBVariance & ChartDataHardMarkStartLine + FrontDataColumns)

                    ' New positive rows get flag 0 plus the old last row's fill color and raw
                    ' pattern code at offsets +28 to +33. Existing rows are left unchanged, so
                    ' per-row highlights set on them before are kept.
                    For iCnt = iPositiveCount + 1 To FrontDataColumns

                        StageCell = wsCalc.Range(BackDataColumnFillBS & ChartDataHardMarkStartLine + iCnt)
                        FillCellA = wsCalc.Range(FrontDataColumnBackLineType & ChartDataHardMarkStartLine + iCnt)
                        FillCellR = wsCalc.Range(FrontDataColumnBackLineStyle & ChartDataHardMarkStartLine + iCnt)
                        FillCellG = wsCalc.Range(FrontDataColumnFrontLineTypeSrc & ChartDataHardMarkStartLine + iCnt)
                        FillCellB = wsCalc.Range(FrontDataColumnFrontLineStyleSrc & ChartDataHardMarkStartLine + iCnt)
                        FillCellP = wsCalc.Range(FrontDataColumnFrontLineType & ChartDataHardMarkStartLine + iCnt)

                        StageCell.Value = 0
                        FillCellA.Value = PositiveColor.A
                        FillCellR.Value = PositiveColor.R
                        FillCellG.Value = PositiveColor.G
                        FillCellB.Value = PositiveColor.B
                        ' The pattern cell receives the raw code, not the translated
                        ' MsoPatternType, so a later refresh can read and translate it again.
                        FillCellP.Value = PosHighlightPCell.Value

                        FillCellB = Nothing
                        FillCellG = Nothing
                        FillCellR = Nothing
                        FillCellA = Nothing
                        FillCellP = Nothing
                        StageCell = Nothing

                        ' The outline color components, dash code and style code of the old last
                        ' row follow at offsets +50 to +55.
                        StageCell = wsCalc.Range(BackDataColumnFillColorSrcVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = PositiveLineColor.A
                        StageCell = Nothing

                        StageCell = wsCalc.Range(BackDataColumnFillAVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = PositiveLineColor.R
                        StageCell = Nothing

                        StageCell = wsCalc.Range(BackDataColumnFillRVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = PositiveLineColor.G
                        StageCell = Nothing

                        StageCell = wsCalc.Range(BackDataColumnFillGVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = PositiveLineColor.B
                        StageCell = Nothing

                        StageCell = wsCalc.Range(BackDataColumnFillBVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iPositiveLineType
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnBackLineTypeVariance & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iPositiveLineStyle
                        StageCell = Nothing

                    Next

                    ' Each positive highlight name is resized to FrontDataColumns rows, which
                    ' includes old rows the loop above did not write.
                    If Not nPosHighlightC Is Nothing Then
                        nPosHighlightC.RefersTo = wsCalc.Range(BackDataColumnFillBS & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillBS & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightA Is Nothing Then
                        nPosHighlightA.RefersTo = wsCalc.Range(FrontDataColumnBackLineType & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnBackLineType & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightR Is Nothing Then
                        nPosHighlightR.RefersTo = wsCalc.Range(FrontDataColumnBackLineStyle & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnBackLineStyle & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightG Is Nothing Then
                        nPosHighlightG.RefersTo = wsCalc.Range(FrontDataColumnFrontLineTypeSrc & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineTypeSrc & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightB Is Nothing Then
                        nPosHighlightB.RefersTo = wsCalc.Range(FrontDataColumnFrontLineStyleSrc & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineStyleSrc & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightP Is Nothing Then
                        nPosHighlightP.RefersTo = wsCalc.Range(FrontDataColumnFrontLineType & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineType & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFA Is Nothing Then
                        nPosHighlightBFA.RefersTo = wsCalc.Range(BackDataColumnFillColorSrcVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrcVariancePCT & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFR Is Nothing Then
                        nPosHighlightBFR.RefersTo = wsCalc.Range(BackDataColumnFillAVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillAVariancePCT & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFG Is Nothing Then
                        nPosHighlightBFG.RefersTo = wsCalc.Range(BackDataColumnFillRVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillRVariancePCT & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFB Is Nothing Then
                        nPosHighlightBFB.RefersTo = wsCalc.Range(BackDataColumnFillGVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillGVariancePCT & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFLP Is Nothing Then
                        nPosHighlightBFLP.RefersTo = wsCalc.Range(BackDataColumnFillBVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillBVariancePCT & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    If Not nPosHighlightBFLS Is Nothing Then
                        nPosHighlightBFLS.RefersTo = wsCalc.Range(FrontDataColumnBackLineTypeVariance & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnBackLineTypeVariance & ChartDataHardMarkStartLine + FrontDataColumns)
                    End If

                    ' New negative rows, counted from the old negative count up to
                    ' BackDataColumns, get flag 0, the fill color and pattern at offsets +34 to
                    ' +39, and the outline values at +56 to +61.
                    For iCnt = iNegativeCount + 1 To BackDataColumns

                        StageCell = wsCalc.Range(FrontDataColumnFrontLineStyle & ChartDataHardMarkStartLine + iCnt)
                        FillCellA = wsCalc.Range(DataColumnMarked & ChartDataHardMarkStartLine + iCnt)
                        FillCellR = wsCalc.Range(BackDataColumnFillColorSrcVariance & ChartDataHardMarkStartLine + iCnt)
                        FillCellG = wsCalc.Range(BackDataColumnFillAVariance & ChartDataHardMarkStartLine + iCnt)
                        FillCellB = wsCalc.Range(BackDataColumnFillRVariance & ChartDataHardMarkStartLine + iCnt)
                        FillCellP = wsCalc.Range(BackDataColumnFillGVariance & ChartDataHardMarkStartLine + iCnt)

                        StageCell.Value = 0
                        FillCellA.Value = NegativeColor.A
                        FillCellR.Value = NegativeColor.R
                        FillCellG.Value = NegativeColor.G
                        FillCellB.Value = NegativeColor.B
                        FillCellP.Value = NegHighlightPCell.Value

                        FillCellB = Nothing
                        FillCellG = Nothing
                        FillCellR = Nothing
                        FillCellA = Nothing
                        FillCellP = Nothing
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnBackLineStyleVariance & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = NegativeLineColor.A
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnFrontLineTypeVariance & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = NegativeLineColor.R
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnFrontLineStyleVariance & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = NegativeLineColor.G
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnFrontLineTypeVariancePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = NegativeLineColor.B
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnFrontLineStylePCT & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iNegativeLineType
                        StageCell = Nothing

                        StageCell = wsCalc.Range(FrontDataColumnFrontHighlight & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = iNegativeLineStyle
                        StageCell = Nothing

                    Next

                    ' The negative highlight names are sized by BackDataColumns, not by the front
                    ' count.
                    If Not nNegHighlightC Is Nothing Then
                        nNegHighlightC.RefersTo = wsCalc.Range(FrontDataColumnFrontLineStyle & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineStyle & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightA Is Nothing Then
                        nNegHighlightA.RefersTo = wsCalc.Range(DataColumnMarked & ChartDataHardMarkStartLine + 1 & ":" & DataColumnMarked & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightR Is Nothing Then
                        nNegHighlightR.RefersTo = wsCalc.Range(BackDataColumnFillColorSrcVariance & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillColorSrcVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightG Is Nothing Then
                        nNegHighlightG.RefersTo = wsCalc.Range(BackDataColumnFillAVariance & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillAVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightB Is Nothing Then
                        nNegHighlightB.RefersTo = wsCalc.Range(BackDataColumnFillRVariance & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillRVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightP Is Nothing Then
                        nNegHighlightP.RefersTo = wsCalc.Range(BackDataColumnFillGVariance & ChartDataHardMarkStartLine + 1 & ":" & BackDataColumnFillGVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBA Is Nothing Then
                        nNegHighlightBBA.RefersTo = wsCalc.Range(FrontDataColumnBackLineStyleVariance & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnBackLineStyleVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBR Is Nothing Then
                        nNegHighlightBBR.RefersTo = wsCalc.Range(FrontDataColumnFrontLineTypeVariance & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineTypeVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBG Is Nothing Then
                        nNegHighlightBBG.RefersTo = wsCalc.Range(FrontDataColumnFrontLineStyleVariance & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineStyleVariance & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBB Is Nothing Then
                        nNegHighlightBBB.RefersTo = wsCalc.Range(FrontDataColumnFrontLineTypeVariancePCT & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineTypeVariancePCT & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBLP Is Nothing Then
                        nNegHighlightBBLP.RefersTo = wsCalc.Range(FrontDataColumnFrontLineStylePCT & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontLineStylePCT & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    If Not nNegHighlightBBLS Is Nothing Then
                        nNegHighlightBBLS.RefersTo = wsCalc.Range(FrontDataColumnFrontHighlight & ChartDataHardMarkStartLine + 1 & ":" & FrontDataColumnFrontHighlight & ChartDataHardMarkStartLine + BackDataColumns)
                    End If

                    ' BackDataColumns + 1 zeros at offset +7 give the axis-plot series one value
                    ' for each x value in dAuxData. Example: 3 back rows give 4 zeros, for x
                    ' values 0.5 to 3.5.
                    For iCnt = 1 To BackDataColumns + 1
                        StageCell = wsCalc.Range(RangeStageColumn & ChartDataHardMarkStartLine + iCnt)
                        StageCell.Value = 0
                        StageCell = Nothing
                    Next

                    nDataAxisPlot.RefersTo = wsCalc.Range(RangeStageColumn & ChartDataHardMarkStartLine + 1 & ":" & RangeStageColumn & ChartDataHardMarkStartLine + BackDataColumns + 1)

                    ' A full recalculation makes every formula written above produce its result
                    ' before the chart points, number formats and labels below are changed.
                    xlApp.Calculate()

                    ' The line weight is read once per side, from the first matching series, and
                    ' reused for every series that matches later.
                    Dim bPositiveWeightFound As Boolean = False
                    Dim bNegativeWeightFound As Boolean = False

                    For iCopy = 1 To SeriesCol.Count

                        CurrentSeries = SeriesCol.Item(iCopy)

                        ' Series are matched by substring of their formula text, so any series
                        ' whose formula contains the positive data name is styled, including one
                        ' that references a longer name beginning with it.
                        If CurrentSeries.Formula.Contains(BackDataVariance) Then

                            ChtPoints = CurrentSeries.Points

                            ' The old last point supplies the weight only when new points exist.
                            ' Otherwise no point is restyled, so the default weight of 0 is never
                            ' applied.
                            If Not bPositiveWeightFound And FrontDataColumns > iPositiveCount Then
                                ChtPoint = ChtPoints.Item(iPositiveCount)
                                dFrontDataLineWeight = ChtPoint.Format.Line.Weight
                                bPositiveWeightFound = True
                                ChtPoint = Nothing
                            End If

                            ' Points from the new last row back to the first added row get the
                            ' stored look. Example: 5 old rows and 8 new restyle points 8, 7 and
                            ' 6; with no growth the loop does not run.
                            For iPoint = FrontDataColumns To iPositiveCount + 1 Step -1
                                ChtPoint = ChtPoints.Item(iPoint)
                                With ChtPoint
                                    ' The raw pattern code of the old last row picks the fill: 0
                                    ' gives a solid fill in the highlight color, 1 a solid white
                                    ' fill, and any other code the translated pattern in the
                                    ' highlight color on white. The outline is made visible in
                                    ' every case, with the stored color, dash, style and weight.
                                    Select Case PosHighlightPCell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(PositiveLineColor.R, PositiveLineColor.G, PositiveLineColor.B)
                                            .Format.Line.DashStyle = PositiveLineDash
                                            .Format.Line.Style = PositiveLineStyle
                                            .Format.Line.Weight = dFrontDataLineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(PositiveColor.R, PositiveColor.G, PositiveColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(PositiveLineColor.R, PositiveLineColor.G, PositiveLineColor.B)
                                            .Format.Line.DashStyle = PositiveLineDash
                                            .Format.Line.Style = PositiveLineStyle
                                            .Format.Line.Weight = dFrontDataLineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(PositiveLineColor.R, PositiveLineColor.G, PositiveLineColor.B)
                                            .Format.Line.DashStyle = PositiveLineDash
                                            .Format.Line.Style = PositiveLineStyle
                                            .Format.Line.Weight = dFrontDataLineWeight
                                            .Format.Fill.Patterned(PositivePattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(PositiveColor.R, PositiveColor.G, PositiveColor.B)
                                    End Select
                                End With
                                ChtPoint = Nothing
                            Next

                        End If

                        ' Negative series get the same treatment from the old negative count up to
                        ' BackDataColumns, using the negative settings.
                        If CurrentSeries.Formula.Contains(BackDataPCTVariance) Then

                            ChtPoints = CurrentSeries.Points

                            ' The weight comes from the old last negative point and is read only
                            ' when the negative side grew.
                            If Not bNegativeWeightFound And BackDataColumns > iNegativeCount Then
                                ChtPoint = ChtPoints.Item(iNegativeCount)
                                dBackDataLineWeight = ChtPoint.Format.Line.Weight
                                bNegativeWeightFound = True
                                ChtPoint = Nothing
                            End If

                            For iPoint = BackDataColumns To iNegativeCount + 1 Step -1
                                ChtPoint = ChtPoints.Item(iPoint)
                                With ChtPoint
                                    Select Case NegHighlightPCell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(NegativeLineColor.R, NegativeLineColor.G, NegativeLineColor.B)
                                            .Format.Line.DashStyle = NegativeLineDash
                                            .Format.Line.Style = NegativeLineStyle
                                            .Format.Line.Weight = dBackDataLineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(NegativeColor.R, NegativeColor.G, NegativeColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(NegativeLineColor.R, NegativeLineColor.G, NegativeLineColor.B)
                                            .Format.Line.DashStyle = NegativeLineDash
                                            .Format.Line.Style = NegativeLineStyle
                                            .Format.Line.Weight = dBackDataLineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(NegativeLineColor.R, NegativeLineColor.G, NegativeLineColor.B)
                                            .Format.Line.DashStyle = NegativeLineDash
                                            .Format.Line.Style = NegativeLineStyle
                                            .Format.Line.Weight = dBackDataLineWeight
                                            .Format.Fill.Patterned(NegativePattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(NegativeColor.R, NegativeColor.G, NegativeColor.B)
                                    End Select
                                End With
                                ChtPoint = Nothing
                            Next

                        End If

                        ' Restores the no-data outline on the axis-plot series. The loop counts
                        ' down from FrontDataColumns + 1 to iCurrentPoint and runs only when
                        ' iCurrentPoint is not above that start. Example: 6 old points and 8 rows
                        ' now restyle points 9 to 6; after shrinking from 5 rows to 3, only point
                        ' 4 is restyled.
                        If CurrentSeries.Formula.Contains(FrontDataAxisPlot) Then

                            ChtPoints = CurrentSeries.Points

                            For iPoint = FrontDataColumns + 1 To iCurrentPoint Step -1
                                ChtPoint = ChtPoints.Item(iPoint)
                                With ChtPoint
                                    .Format.Line.Weight = dNoDataLineWeight
                                    .Format.Line.ForeColor.RGB = dNoDataLineColor
                                    .Format.Line.DashStyle = wsNoDataLineType
                                    .Format.Line.Style = wsNoDataLineStyle
                                End With
                            Next

                        End If

                    Next

                    ' Number formats of the value label cells are extended from the old last row
                    ' to every row through FrontDataColumns, so new label cells show values the
                    ' way the old ones did.
                    Dim sRangeStageNumberFormat As String

                    If Not nLabFrontValPl Is Nothing Then
                        ' The range is read after the name was re-pointed, so it now spans
                        ' FrontDataColumns cells.
                        FrontDataCopyCell = nLabFrontValPl.RefersToRange
                        FrontDataColumnCumulative = FrontDataCopyCell.Item(iPositiveCount)
                        sRangeStageNumberFormat = CStr(FrontDataColumnCumulative.NumberFormat)
                        FrontDataColumnCumulative = Nothing
                        ' The loop starts at the old last row itself, reapplying its own format,
                        ' and does not run when the data shrank below that row.
                        For iCnt = iPositiveCount To FrontDataColumns
                            TempRange = FrontDataCopyCell.Item(iCnt)
                            TempRange.NumberFormat = sRangeStageNumberFormat
                            TempRange = Nothing
                        Next
                        FrontDataCopyCell = Nothing
                    End If

                    ' The minus label cells take their format from the same index, the old
                    ' positive count.
                    If Not nLabFrontValMn Is Nothing Then
                        FrontDataCopyCell = nLabFrontValMn.RefersToRange
                        FrontDataColumnCumulative = FrontDataCopyCell.Item(iPositiveCount)
                        sRangeStageNumberFormat = CStr(FrontDataColumnCumulative.NumberFormat)
                        FrontDataColumnCumulative = Nothing
                        For iCnt = iPositiveCount To FrontDataColumns
                            TempRange = FrontDataCopyCell.Item(iCnt)
                            TempRange.NumberFormat = sRangeStageNumberFormat
                            TempRange = Nothing
                        Next
                        FrontDataCopyCell = Nothing
                    End If

                    Dim oFontName As Object
                    Dim oFontSize As Object
                    Dim oFontBold As Object
                    Dim oFontItalic As Object
                    Dim oFontUnderline As Object
                    Dim oFontStrikethrough As Object
                    Dim oFontColor As Object
                    Dim xlLabelPosition As XlDataLabelPosition
                    Dim sLabelTransparency As Single
                    Dim sLabelAddress As String
                    Dim iLabelStart As Integer

                    ' Set when the sample label's font cannot be read. The font is then left
                    ' alone, while position and transparency are still written.
                    Dim bFontError As Boolean = False

                    ' Label work has its own Try, so a label failure only logs a warning and the
                    ' axis and size steps still run.
                    Try

                        For iCopy = 1 To SeriesCol.Count

                            CurrentSeries = SeriesCol.Item(iCopy)

                            ' Series whose formula references the plus value label name carry the
                            ' labels that display those values.
                            If CurrentSeries.Formula.Contains(ChartRangeStageFrontValPl) Then

                                CurrentLabels = CurrentSeries.DataLabels

                                ' The sample label is the old last one, or the last existing label
                                ' when there are fewer. Example: 8 labels with an old count of 5
                                ' sample label 5, while 3 labels sample label 3.
                                If CurrentLabels.Count < iPositiveCount Then
                                    iLabelStart = CurrentLabels.Count
                                Else
                                    iLabelStart = iPositiveCount
                                End If

                                CurrentLabel = CurrentLabels.Item(iLabelStart)

                                ' Font, position and text transparency are captured from the
                                ' sample label; a failure here skips only the font part later.
                                Try
                                    oFontName = CurrentLabel.Font.Name
                                    oFontSize = CurrentLabel.Font.Size
                                    oFontBold = CurrentLabel.Font.Bold
                                    oFontItalic = CurrentLabel.Font.Italic
                                    oFontUnderline = CurrentLabel.Font.Underline
                                    oFontStrikethrough = CurrentLabel.Font.Strikethrough
                                    oFontColor = CurrentLabel.Font.Color
                                    xlLabelPosition = CurrentLabel.Position
                                    sLabelTransparency = CurrentLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    bFontError = True
                                End Try

                                CurrentLabel = Nothing

                                ' Labels from the sample index through FrontDataColumns are
                                ' rewritten, so the sample label is refreshed as well.
                                For iLabel = iLabelStart To FrontDataColumns
                                    CurrentLabel = CurrentLabels.Item(iLabel)
                                    StageCell = nLabFrontValPl.RefersToRange
                                    FrontDataCopyCell = StageCell.Item(iLabel)
                                    sLabelAddress = FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1)
                                    ' Each label's text links to its own cell in the plus value
                                    ' column, through a formula built from the calculation sheet
                                    ' name and the cell address.
                                    CurrentLabel.Formula = "=" & wsCalc.Name & "!" & sLabelAddress
                                    CurrentLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sLabelTransparency
                                    CurrentLabel.Position = xlLabelPosition
                                    CurrentLabel.ShowCategoryName = True
                                    CurrentLabel.ShowValue = False
                                    If Not bFontError Then
                                        With CurrentLabel.Font
                                            .Name = oFontName
                                            .Size = oFontSize
                                            .Bold = oFontBold
                                            .Italic = oFontItalic
                                            .Underline = oFontUnderline
                                            .Strikethrough = oFontStrikethrough
                                            .Color = oFontColor
                                        End With
                                    End If
                                    FrontDataCopyCell = Nothing
                                    StageCell = Nothing
                                    CurrentLabel = Nothing
                                Next

                                CurrentLabels = Nothing

                            End If

                            ' The flag is reset between the two label blocks and after each
                            ' series, so a font failure affects only the series where it happened.
                            bFontError = False

                            ' Minus value labels are handled the same way: they are sampled at the
                            ' old positive count and linked to the minus value column.
                            If CurrentSeries.Formula.Contains(ChartRangeStageFrontValMn) Then

                                CurrentLabels = CurrentSeries.DataLabels

                                If CurrentLabels.Count < iPositiveCount Then
                                    iLabelStart = CurrentLabels.Count
                                Else
                                    iLabelStart = iPositiveCount
                                End If

                                CurrentLabel = CurrentLabels.Item(iLabelStart)

                                Try
                                    oFontName = CurrentLabel.Font.Name
                                    oFontSize = CurrentLabel.Font.Size
                                    oFontBold = CurrentLabel.Font.Bold
                                    oFontItalic = CurrentLabel.Font.Italic
                                    oFontUnderline = CurrentLabel.Font.Underline
                                    oFontStrikethrough = CurrentLabel.Font.Strikethrough
                                    oFontColor = CurrentLabel.Font.Color
                                    xlLabelPosition = CurrentLabel.Position
                                    sLabelTransparency = CurrentLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    bFontError = True
                                End Try

                                CurrentLabel = Nothing

                                For iLabel = iLabelStart To FrontDataColumns
                                    CurrentLabel = CurrentLabels.Item(iLabel)
                                    StageCell = nLabFrontValMn.RefersToRange
                                    FrontDataCopyCell = StageCell.Item(iLabel)
                                    sLabelAddress = FrontDataCopyCell.Address(, , XlReferenceStyle.xlA1)
                                    CurrentLabel.Formula = "=" & wsCalc.Name & "!" & sLabelAddress
                                    CurrentLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = sLabelTransparency
                                    CurrentLabel.Position = xlLabelPosition
                                    CurrentLabel.ShowCategoryName = True
                                    CurrentLabel.ShowValue = False
                                    If Not bFontError Then
                                        With CurrentLabel.Font
                                            .Name = oFontName
                                            .Size = oFontSize
                                            .Bold = oFontBold
                                            .Italic = oFontItalic
                                            .Underline = oFontUnderline
                                            .Strikethrough = oFontStrikethrough
                                            .Color = oFontColor
                                        End With
                                    End If
                                    FrontDataCopyCell = Nothing
                                    StageCell = Nothing
                                    CurrentLabel = Nothing
                                Next

                                CurrentLabels = Nothing

                            End If

                            bFontError = False
                            CurrentSeries = Nothing

                        Next

                    Catch ex As Exception
                        ' Label errors are only logged as a warning; labels already processed keep
                        ' their new formulas.
                        Log.Warn("Warn in label formatting")
                    End Try

                    ' In pivot mode the axis decision goes back to PtAxisBool after having been
                    ' forced on for the staging work.
                    If PivotCheck Then
                        NewInsGenName = PtAxisBool
                    End If

                    ' With axis labels, the primary category axis is switched on and its tick
                    ' labels moved to the low position. Without them, an existing category axis is
                    ' deleted.
                    If NewInsGenName Then
                        ' HasAxis is set before Axes is called, so that the category axis object
                        ' exists when it is requested.
                        Cht.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                        ChtAx = Cht.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                        ChtAx.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
                    ElseIf Cht.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                        ChtAx = Cht.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                        ChtAx.Delete()
                    End If

                    ' The chart is resized last, with both paddings equal to the correction
                    ' measured at the start.
                    ChangeChartSize(Cht, dPaddingBack, dPaddingFront, False, "", 0, False, False, "")

                End If

            Catch ex As Exception

                ' Any other error is logged and swallowed, so the caller sees no exception. Steps
                ' already done, such as inserted rows or re-pointed names, stay in the workbook.
                Log.Error(ex, "Error in VAR HOR ABS data source change")

            Finally

                ' Every COM reference taken in the method is passed to VELBENO_COM.Release,
                ' whether the refresh finished, failed or exited early. Variables that are still
                ' Nothing are passed as well.
                VELBENO_COM.Release(nDataAxisCheck)
                VELBENO_COM.Release(CurrentLabel)
                VELBENO_COM.Release(CurrentLabels)
                VELBENO_COM.Release(nDataMark)
                VELBENO_COM.Release(nLabFrontCalc)
                VELBENO_COM.Release(nDataAxisPlot)
                VELBENO_COM.Release(ChtAx)
                ' paramChart and Cht refer to the same chart, and both are passed to Release.
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(SourceCell)
                VELBENO_COM.Release(CellsAxis4)
                VELBENO_COM.Release(CellsAxis3)
                VELBENO_COM.Release(CellsAxis2)
                VELBENO_COM.Release(CellsAxis1)
                VELBENO_COM.Release(CellsBack4)
                VELBENO_COM.Release(CellsBack3)
                VELBENO_COM.Release(CellsBack2)
                VELBENO_COM.Release(CellsBack1)
                VELBENO_COM.Release(CellsFront4)
                VELBENO_COM.Release(CellsFront3)
                VELBENO_COM.Release(CellsFront2)
                VELBENO_COM.Release(CellsFront1)
                VELBENO_COM.Release(rAxis4)
                VELBENO_COM.Release(rAxis3)
                VELBENO_COM.Release(rAxis2)
                VELBENO_COM.Release(rAxis1)
                VELBENO_COM.Release(rBack4)
                VELBENO_COM.Release(rBack3)
                VELBENO_COM.Release(rBack2)
                VELBENO_COM.Release(rBack1)
                VELBENO_COM.Release(rFront4)
                VELBENO_COM.Release(rFront3)
                VELBENO_COM.Release(rFront2)
                VELBENO_COM.Release(rFront1)
                VELBENO_COM.Release(PlotSeries)
                VELBENO_COM.Release(FillCellP)
                VELBENO_COM.Release(FillCellA)
                VELBENO_COM.Release(FillCellR)
                VELBENO_COM.Release(FillCellG)
                VELBENO_COM.Release(FillCellB)
                VELBENO_COM.Release(FrontDataColumnCumulativeA)
                VELBENO_COM.Release(FrontDataColumnCumulative)
                VELBENO_COM.Release(FrontDataResultCell)
                VELBENO_COM.Release(FrontDataCopyCell)
                VELBENO_COM.Release(wsStage)
                VELBENO_COM.Release(ChartDataHardMarkEndLine)
                VELBENO_COM.Release(ChartDataHardMarkAddress)
                VELBENO_COM.Release(rChartDataHardMark)
                VELBENO_COM.Release(TempRange)
                VELBENO_COM.Release(StageCell)
                VELBENO_COM.Release(nDataAxisInput)
                VELBENO_COM.Release(nDataNegativeInput)
                VELBENO_COM.Release(nDataPositiveInput)
                VELBENO_COM.Release(rPosHighlightBFA)
                VELBENO_COM.Release(rPosHighlightBFR)
                VELBENO_COM.Release(rPosHighlightBFG)
                VELBENO_COM.Release(rPosHighlightBFB)
                VELBENO_COM.Release(rPosHighlightBFLP)
                VELBENO_COM.Release(rPosHighlightBFLS)
                VELBENO_COM.Release(rNegHighlightBBA)
                VELBENO_COM.Release(rNegHighlightBBR)
                VELBENO_COM.Release(rNegHighlightBBG)
                VELBENO_COM.Release(rNegHighlightBBB)
                VELBENO_COM.Release(rNegHighlightBBLP)
                VELBENO_COM.Release(rNegHighlightBBLS)
                VELBENO_COM.Release(PosHighlightBFACell)
                VELBENO_COM.Release(PosHighlightBFRCell)
                VELBENO_COM.Release(PosHighlightBFGCell)
                VELBENO_COM.Release(PosHighlightBFBCell)
                VELBENO_COM.Release(PosHighlightBFLPCell)
                VELBENO_COM.Release(PosHighlightBFLSCell)
                VELBENO_COM.Release(NegHighlightBBACell)
                VELBENO_COM.Release(NegHighlightBBRCell)
                VELBENO_COM.Release(NegHighlightBBGCell)
                VELBENO_COM.Release(NegHighlightBBBCell)
                VELBENO_COM.Release(NegHighlightBBLPCell)
                VELBENO_COM.Release(NegHighlightBBLSCell)
                VELBENO_COM.Release(nPosHighlightBFA)
                VELBENO_COM.Release(nPosHighlightBFR)
                VELBENO_COM.Release(nPosHighlightBFG)
                VELBENO_COM.Release(nPosHighlightBFB)
                VELBENO_COM.Release(nPosHighlightBFLP)
                VELBENO_COM.Release(nPosHighlightBFLS)
                VELBENO_COM.Release(nNegHighlightBBA)
                VELBENO_COM.Release(nNegHighlightBBR)
                VELBENO_COM.Release(nNegHighlightBBG)
                VELBENO_COM.Release(nNegHighlightBBB)
                VELBENO_COM.Release(nNegHighlightBBLP)
                VELBENO_COM.Release(nNegHighlightBBLS)
                VELBENO_COM.Release(NegHighlightPCell)
                VELBENO_COM.Release(NegHighlightBCell)
                VELBENO_COM.Release(NegHighlightGCell)
                VELBENO_COM.Release(NegHighlightRCell)
                VELBENO_COM.Release(NegHighlightACell)
                VELBENO_COM.Release(rNegHighlightP)
                VELBENO_COM.Release(rNegHighlightB)
                VELBENO_COM.Release(rNegHighlightG)
                VELBENO_COM.Release(rNegHighlightR)
                VELBENO_COM.Release(rNegHighlightA)
                VELBENO_COM.Release(PosHighlightPCell)
                VELBENO_COM.Release(PosHighlightBCell)
                VELBENO_COM.Release(PosHighlightGCell)
                VELBENO_COM.Release(PosHighlightRCell)
                VELBENO_COM.Release(PosHighlightACell)
                VELBENO_COM.Release(rPosHighlightP)
                VELBENO_COM.Release(rPosHighlightB)
                VELBENO_COM.Release(rPosHighlightG)
                VELBENO_COM.Release(rPosHighlightR)
                VELBENO_COM.Release(rPosHighlightA)
                VELBENO_COM.Release(rDataNegative)
                VELBENO_COM.Release(rDataPositive)
                VELBENO_COM.Release(nNegHighlightP)
                VELBENO_COM.Release(nNegHighlightB)
                VELBENO_COM.Release(nNegHighlightG)
                VELBENO_COM.Release(nNegHighlightR)
                VELBENO_COM.Release(nNegHighlightA)
                VELBENO_COM.Release(nNegHighlightC)
                VELBENO_COM.Release(nChartDataFillB)
                VELBENO_COM.Release(nChartDataFillG)
                VELBENO_COM.Release(nChartDataFillR)
                VELBENO_COM.Release(nChartDataFillA)
                VELBENO_COM.Release(nChartDataFillC)
                VELBENO_COM.Release(nDataNegative)
                VELBENO_COM.Release(nChartDataHardMark)
                VELBENO_COM.Release(nPosHighlightP)
                VELBENO_COM.Release(nPosHighlightB)
                VELBENO_COM.Release(nPosHighlightG)
                VELBENO_COM.Release(nPosHighlightR)
                VELBENO_COM.Release(nPosHighlightA)
                VELBENO_COM.Release(nPosHighlightC)
                VELBENO_COM.Release(nDataScaleMaxEdit)
                VELBENO_COM.Release(nDataScaleMinEdit)
                VELBENO_COM.Release(nDataScaleMax)
                VELBENO_COM.Release(nDataScaleMin)
                VELBENO_COM.Release(nLabFrontValMn)
                VELBENO_COM.Release(nLabFrontValPl)
                VELBENO_COM.Release(nLabFrontPos)
                VELBENO_COM.Release(nLabFrontSwitch)
                VELBENO_COM.Release(nBackDataAxis)
                VELBENO_COM.Release(nDataAxis)
                VELBENO_COM.Release(nDataPositive)
                VELBENO_COM.Release(SeriesCol)
                VELBENO_COM.Release(CurrentSeries)
                VELBENO_COM.Release(ChtPoint)
                VELBENO_COM.Release(ChtPoints)
                VELBENO_COM.Release(wbNames)
                VELBENO_COM.Release(ChtPlotArea)
                VELBENO_COM.Release(ChtArea)
                VELBENO_COM.Release(ChtShape)
                VELBENO_COM.Release(ChtShapes)
                VELBENO_COM.Release(Cht)
                VELBENO_COM.Release(wsCalc)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(wb)
                ' VELBENO_COM.Clean runs once, after all the individual releases.
                VELBENO_COM.Clean()

            End Try

        End Using

        ' Reached on every path, since the Catch above does not rethrow.
        Log.InfoExtended("END")

    End Sub

#End Region

End Class
