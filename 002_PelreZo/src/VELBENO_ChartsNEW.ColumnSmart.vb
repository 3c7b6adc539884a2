Imports System.Drawing
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class VELBENO_ChartsNEW

#Region "Column Smart Charts"

    ''' <summary>
    ''' Builds a clustered column chart at Dest from up to four front and four back ranges, with
    ''' optional category labels. All values pass through names and formulas in a new block of
    ''' rows on the calculation sheet, so the chart follows later edits of the source ranges.
    ''' When any back range is given, the fronts move to the secondary group and draw over the
    ''' backs. Front1 is required. Format arguments select style slots 0 to 3, and omitted ones
    ''' default to 0. Errors are logged and shown to the user, the chart is deleted, and nothing
    ''' is rethrown.
    ''' </summary>
    Public Shared Sub ColumnSMART(ByVal Dest As String,
                                  Optional ByVal Front1 As String = "",
                                  Optional ByVal Front2 As String = "",
                                  Optional ByVal Front3 As String = "",
                                  Optional ByVal Front4 As String = "",
                                  Optional ByVal Back1 As String = "",
                                  Optional ByVal Back2 As String = "",
                                  Optional ByVal Back3 As String = "",
                                  Optional ByVal Back4 As String = "",
                                  Optional ByVal FormatFront1 As Integer = Nothing,
                                  Optional ByVal FormatFront2 As Integer = Nothing,
                                  Optional ByVal FormatFront3 As Integer = Nothing,
                                  Optional ByVal FormatFront4 As Integer = Nothing,
                                  Optional ByVal FormatBack1 As Integer = Nothing,
                                  Optional ByVal FormatBack2 As Integer = Nothing,
                                  Optional ByVal FormatBack3 As Integer = Nothing,
                                  Optional ByVal FormatBack4 As Integer = Nothing,
                                  Optional ByVal Axis As String = "",
                                  Optional ByVal Comments As String = "")

        ' Assigned only in the Catch, to the chart object being removed after a failure, and
        ' released by the Finally of that inner Try. On a successful run it stays Nothing.
        Dim xlChartObjectDel As Excel.ChartObject = Nothing

        ' Every address argument is resolved through this application's Range. An address without
        ' a sheet name is read against whichever sheet is active at that moment, while an address
        ' such as 'Data'!B2:B13 names its own sheet.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' Passed as the Visible argument of every Names.Add in this routine, so all helper names
        ' of one chart are either listed in the Name Manager together or hidden together.
        Dim NamesVisible As Boolean = VELBENO_Language.CalcSheetNamesVisible
        Dim SizeFront = VELBENO_Language.ChtSizeFront
        Dim SizeBack = VELBENO_Language.ChtSizeBack
        ' CInt rounds to the nearest whole number, and halves round to even.
        Dim ChartHeight As Integer = CInt(VELBENO_Language.ChtHeight)

        'debug
        Log.InfoExtended("Creating smart column chart")

        ' Every COM reference starts as Nothing before the Try. The Finally can then hand each one
        ' to VELBENO_COM.Release, whether the Try ran to its end or stopped at its first
        ' statement.
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Dim xlNames As Excel.Names = Nothing
        Dim xlSheetCHART As Excel.Worksheet = Nothing
        Dim xlName As Excel.Name = Nothing

        ' One range per optional argument. Each is fetched only inside the If that tests its
        ' argument against "", so an argument left empty keeps its range at Nothing.
        Dim xlRangeFront1 As Excel.Range = Nothing
        Dim xlRangeFront2 As Excel.Range = Nothing
        Dim xlRangeFront3 As Excel.Range = Nothing
        Dim xlRangeFront4 As Excel.Range = Nothing
        Dim xlRangeBack1 As Excel.Range = Nothing
        Dim xlRangeBack2 As Excel.Range = Nothing
        Dim xlRangeBack3 As Excel.Range = Nothing
        Dim xlRangeBack4 As Excel.Range = Nothing
        Dim xlRangeAxis As Excel.Range = Nothing
        Dim xlRangeComments As Excel.Range = Nothing
        Dim xlCellSource As Excel.Range = Nothing

        Dim xlRangeData As Excel.Range = Nothing
        Dim xlRangeDataVL As Excel.Range = Nothing
        Dim xlRangeLabFR As Excel.Range = Nothing
        Dim xlRangeLabBK As Excel.Range = Nothing
        Dim xlRangeHL As Excel.Range = Nothing
        Dim xlRangeSize As Excel.Range = Nothing
        Dim xlRangePos As Excel.Range = Nothing
        Dim xlRangeAxisVL As Excel.Range = Nothing
        Dim xlRangeCheck As Excel.Range = Nothing
        Dim xlRangeSum As Excel.Range = Nothing
        Dim xlCellDest As Excel.Range = Nothing
        Dim xlSheetWP As Excel.Worksheet = Nothing

        ' xlObjCellDest is reused for every single-cell write below and set back to Nothing after
        ' each write, so at most the last cell touched is still held when the Finally runs.
        ' xlCellRef1 to xlCellRef4 hold the four row cells whose addresses go into the
        ' per-category value formulas.
        Dim xlObjCellDest As Excel.Range = Nothing
        Dim xlCellRef1 As Excel.Range = Nothing
        Dim xlCellRef2 As Excel.Range = Nothing
        Dim xlCellRef3 As Excel.Range = Nothing
        Dim xlCellRef4 As Excel.Range = Nothing
        Dim xlCellOV_BEG As Excel.Range = Nothing
        Dim xlSheet_R As Excel.Range = Nothing
        Dim xlCellOV_START As Excel.Range = Nothing
        Dim xlCellOV_END As Excel.Range = Nothing

        ' xlNameFront1 to xlNameBack4 and xlNameComments receive the _INPUT names, which point
        ' straight at the user's ranges.
        Dim xlNameFront1 As Excel.Name = Nothing
        Dim xlNameFront2 As Excel.Name = Nothing
        Dim xlNameFront3 As Excel.Name = Nothing
        Dim xlNameFront4 As Excel.Name = Nothing
        Dim xlNameBack1 As Excel.Name = Nothing
        Dim xlNameBack2 As Excel.Name = Nothing
        Dim xlNameBack3 As Excel.Name = Nothing
        Dim xlNameBack4 As Excel.Name = Nothing
        Dim xlNameComments As Excel.Name = Nothing

        ' xlNameFR1 to xlNameBK4 and xlNameCommentsVL receive the _INPUTCLEAR formula names built
        ' over those input names.
        Dim xlNameFR1 As Excel.Name = Nothing
        Dim xlNameFR2 As Excel.Name = Nothing
        Dim xlNameFR3 As Excel.Name = Nothing
        Dim xlNameFR4 As Excel.Name = Nothing
        Dim xlNameBK1 As Excel.Name = Nothing
        Dim xlNameBK2 As Excel.Name = Nothing
        Dim xlNameBK3 As Excel.Name = Nothing
        Dim xlNameBK4 As Excel.Name = Nothing
        Dim xlNameCommentsVL As Excel.Name = Nothing

        ' xlNameDataF1 to xlNameDataB4 receive the _DATA names over calculation-sheet columns. The
        ' chart series read these names, never the user's ranges directly.
        Dim xlNameDataF1 As Excel.Name = Nothing
        Dim xlNameDataF2 As Excel.Name = Nothing
        Dim xlNameDataF3 As Excel.Name = Nothing
        Dim xlNameDataF4 As Excel.Name = Nothing
        Dim xlNameDataB1 As Excel.Name = Nothing
        Dim xlNameDataB2 As Excel.Name = Nothing
        Dim xlNameDataB3 As Excel.Name = Nothing
        Dim xlNameDataB4 As Excel.Name = Nothing

        ' The axis gets the same three layers: the _INPUT range, the cleared _INPUTCLEAR formula
        ' and the _DATA column on the calculation sheet.
        Dim xlNameAxisRange As Excel.Name = Nothing
        Dim xlNameAxisVL As Excel.Name = Nothing
        Dim xlNameDataAxis As Excel.Name = Nothing

        ' Label machinery: VL0_F and VL0_B hold one value per category, and the two switches pick
        ' the label mode. POS_FR and POS_BK give x positions, and the VAL_PL and VAL_MN names hold
        ' label values at or above zero and below zero respectively.
        Dim xlNameVL0_F As Excel.Name = Nothing
        Dim xlNameVL0_B As Excel.Name = Nothing
        Dim xlNameNVL As Excel.Name = Nothing
        Dim xlNamePOS_FR As Excel.Name = Nothing
        Dim xlNameVAL_FR_PL As Excel.Name = Nothing
        Dim xlNameVAL_FR_MN As Excel.Name = Nothing
        Dim xlNameNVL_BK As Excel.Name = Nothing
        Dim xlNamePOS_BK As Excel.Name = Nothing
        Dim xlNameVAL_BK_PL As Excel.Name = Nothing
        Dim xlNameVAL_BK_MN As Excel.Name = Nothing

        ' xlNameDest spans the whole block from the start marker to the end marker. Its first row
        ' is the origin of the row-index expression used in every block formula.
        Dim xlNameDest As Excel.Name = Nothing
        Dim xlNameDataAXIS_X As Excel.Name = Nothing
        Dim xlNameDataAXIS_Y As Excel.Name = Nothing
        Dim xlNameFR_ALL_HL As Excel.Name = Nothing
        Dim xlNameBK_ALL_HL As Excel.Name = Nothing
        Dim xlNameAxisRangeVL As Excel.Name = Nothing

        ' xlNameCm1 to xlNameCm4 receive the names over the constant columns written when Comments
        ' is given.
        Dim xlNameCm1 As Excel.Name = Nothing
        Dim xlNameCm2 As Excel.Name = Nothing
        Dim xlNameCm3 As Excel.Name = Nothing
        Dim xlNameCm4 As Excel.Name = Nothing

        ' One highlight base name each for Front1 to Front4 and for Back1, each over a column of
        ' instruction strings.
        Dim xlNameFront1HL1 As Excel.Name = Nothing
        Dim xlNameFront2HL1 As Excel.Name = Nothing
        Dim xlNameFront3HL1 As Excel.Name = Nothing
        Dim xlNameFront4HL1 As Excel.Name = Nothing
        Dim xlNameBack1HL1 As Excel.Name = Nothing

        ' xlNameDataPOS holds the two-value positioner array. The three size names are single
        ' cells in the first data row of the block.
        Dim xlNameDataPOS As Excel.Name = Nothing
        Dim xlNameCHT_SIZEHT As Excel.Name = Nothing
        Dim xlNameDataVL As Excel.Name = Nothing
        Dim xlNameDataVALL As Excel.Name = Nothing
        Dim xlNameDataComments As Excel.Name = Nothing

        'Chart excel objects
        Dim xlShapesChart1 As Excel.Shapes = Nothing
        Dim xlShapeChart1 As Excel.Shape = Nothing
        Dim xlChart As Excel.Chart = Nothing
        Dim xlShapes As Excel.Shapes = Nothing
        Dim xlShape As Excel.Shape = Nothing

        ' The destination sheet's ChartObjects collection and the chart object added to it. The
        ' new object's Left and Top come from the destination cell.
        Dim xlCharts As Excel.ChartObjects = Nothing
        Dim xlChartObject As Excel.ChartObject = Nothing
        Dim xlChartPoint As Excel.Point = Nothing
        Dim xlChartSeries As Excel.Series = Nothing
        Dim xlChartSeriesCollection As Excel.SeriesCollection = Nothing

        ' Series variables in creation order: xlChartSeries1 is Back1, xlChartSeries2 is
        ' BackBlank, and xlChartSeries3 to xlChartSeries6 are Front1 to Front4. The positioner and
        ' the four label series are added after them.
        Dim xlChartSeries1 As Excel.Series = Nothing
        Dim xlChartSeries2 As Excel.Series = Nothing
        Dim xlChartSeries3 As Excel.Series = Nothing
        Dim xlChartSeries4 As Excel.Series = Nothing
        Dim xlChartSeries5 As Excel.Series = Nothing
        Dim xlChartSeries6 As Excel.Series = Nothing
        Dim xlChartSeriesPosi As Excel.Series = Nothing
        Dim xlChartSeriesLabelPLFR As Excel.Series = Nothing
        Dim xlChartSeriesLabelMNFR As Excel.Series = Nothing
        Dim xlChartSeriesLabelPLBK As Excel.Series = Nothing
        Dim xlChartSeriesLabelMNBK As Excel.Series = Nothing
        Dim xlAxis As Excel.Axes = Nothing
        Dim xlAxi As Excel.Axis = Nothing
        Dim xlChartSeriesAxis As Excel.Series = Nothing
        Dim xlAxis1 As Excel.Axis = Nothing
        Dim xlChartSeries7 As Excel.Series = Nothing
        Dim xlChartSeries8 As Excel.Series = Nothing
        Dim xlAxis2 As Excel.Axis = Nothing

        ' The two chart groups that receive GapWidth and Overlap: one is reached through Front1's
        ' series and one through Back1's series.
        Dim xlChartGroupVLFR As Excel.ChartGroup = Nothing
        Dim xlChartGroupVLBK As Excel.ChartGroup = Nothing

        Dim xlSerDataLabels As Excel.DataLabels = Nothing
        Dim xlplotArea As Excel.PlotArea = Nothing
        Dim xlchartArea As Excel.ChartArea = Nothing
        Dim xlSheetDest As Excel.Worksheet = Nothing

        Dim xlChartDataLabel As Excel.DataLabel = Nothing
        Dim xlNameCHECK4AXIS As Excel.Name = Nothing

        ' Improve Excel automation performance with automatic suppression
        Using New VELBENO_PerformanceBoost(xlApp)
            ' From here on any exception jumps to the Catch, which removes the chart only if
            ' xlChart had already been assigned.
            Try
                ' The names, the calculation sheet and the workbook name used inside the label
                ' field references all come from the workbook that is active at the call.
                xlBook = xlApp.ActiveWorkbook
                ' The active sheet is captured before the destination is activated, and its
                ' name qualifies every series and label reference below. If a chart sheet is
                ' active, the assignment to a Worksheet throws into the Catch.
                xlSheet = xlBook.ActiveSheet
                ' Workbook.Names creates names at workbook scope. A formula on the calculation
                ' sheet and a series on the chart can therefore both refer to them by their plain
                ' names.
                xlNames = xlBook.Names
                ' A missing calculation sheet throws here, before any chart exists, so the
                ' Catch only shows the message and deletes nothing.
                xlSheetCHART = xlBook.Worksheets(VELBENO_Language.CalcSheetName)

                'beginning of macro
                Dim ID As Long = VELBENO_ChartsMisc.GenerateName(VELBENO_Language.Prefix)

                'Range Names
                xlName = xlNames.Add(VELBENO_Language.General_code_name, "A1", NamesVisible)

                'NAMING DEFINITON
                '-----------------------------------------------------------------------------------------------

                Dim strOV_BEG As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_BEG"
                ' The start and end marker strings are written as plain text into the first and
                ' last rows of this chart's block, enclosing its data rows.
                Dim strOV_END As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_END"

                'colums
                Dim strB As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 4)
                ' The letter variables name offsets from CalcSheetFirstColumn, not sheet letters.
                ' strF is that column itself and strB lies four columns to its left, so
                ' CalcSheetFirstColumn - 4 must still be a valid column number. The variable
                ' letters match the sheet's own letters only when strF's column is F.
                Dim strC As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 3)
                Dim strD As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 2)
                Dim strE As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 1)
                Dim strF As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 0)
                Dim strG As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
                Dim strH As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
                Dim strI As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3)
                Dim strJ As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
                Dim strK As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5)
                Dim strL As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
                Dim strM As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7)
                Dim strN As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 8)
                ' strO jumps to offset 11, and offsets 14, 18 and 22 are skipped later. Those
                ' columns get no variable, and this routine writes nothing there.
                Dim strO As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 11)
                Dim strP As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 12)
                Dim strQ As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 13)
                Dim strR As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 15)
                Dim strS As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 16)
                Dim strT As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 17)
                Dim strU As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 19)
                Dim strV As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 20)
                Dim strW As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 21)
                Dim strX As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 23)
                Dim strY As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24)
                Dim strZ As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
                Dim strAA As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26)
                Dim strAB As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
                Dim strAC As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28)
                Dim strAD As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
                Dim strAE As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30)
                Dim strAF As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
                Dim strAG As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32)
                Dim strAH As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)
                Dim strAI As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 34)
                ' Column map of one block: strB holds the base name, strC to strE the size cells
                ' and strF the markers. strG to strJ hold Front1 to Front4 and strK holds Back1.
                ' strO holds the axis labels, strP and strQ the per-category front and back
                ' values, strS and strT the front labels, and strV and strW the back labels. strX
                ' holds the comments, strAB to strAE their constants, and strAF to strAJ the
                ' instruction strings.
                Dim strAJ As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 35)

                'first row
                Dim firstRow As Long = VELBENO_Language.CalcSheetFirstRow

                ' Each input gets three names: _INPUT refers to the user's range, _INPUTCLEAR
                ' is a formula name over that range, and the plain _DATA name points at the
                ' calculation-sheet column the chart reads.
                Dim stDataF1IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT1_INPUT"
                Dim stDataF2IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT2_INPUT"
                Dim stDataF3IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT3_INPUT"
                Dim stDataF4IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT4_INPUT"

                Dim stDataB1IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK1_INPUT"
                Dim stDataB2IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK2_INPUT"
                Dim stDataB3IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK3_INPUT"
                Dim stDataB4IN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK4_INPUT"

                ' The axis and comment names follow the same three-layer scheme as the value
                ' ranges; only their clearing formula differs.
                Dim stDataAfINPUT As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXIS_INPUT"
                Dim stDataCmINPUT As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_COMMENTS_INPUT"

                Dim stDataF1INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT1_INPUTCLEAR"
                Dim stDataF2INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT2_INPUTCLEAR"
                Dim stDataF3INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT3_INPUTCLEAR"
                Dim stDataF4INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT4_INPUTCLEAR"

                Dim stDataB1INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK1_INPUTCLEAR"
                Dim stDataB2INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK2_INPUTCLEAR"
                Dim stDataB3INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK3_INPUTCLEAR"
                Dim stDataB4INc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK4_INPUTCLEAR"

                Dim stDataAfINPUTc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXIS_INPUTCLEAR"
                Dim stDataCmINPUTc As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_COMMENTS_INPUTCLEAR"

                Dim stDataF1 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT1"
                Dim stDataF2 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT2"
                Dim stDataF3 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT3"
                Dim stDataF4 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_FRONT4"

                Dim stDataB1 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK1"
                Dim stDataB2 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK2"
                Dim stDataB3 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK3"
                Dim stDataB4 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_BACK4"

                Dim stDataAf As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXIS"
                Dim stDataCm As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_COMMENTS"

                ' stDataAfC names the per-category check array read by the axis label formulas. It
                ' is defined only when Axis is given.
                Dim stDataAfC As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXIS_CHECK"

                'defaults
                Dim nmVL0_F As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_VL0_F"
                Dim nmVL0_B As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_VL0_B"
                ' nmNVL and nmNVL_BK are the front and back label-mode switches read by CHOOSE in
                ' the label columns. Both are created as the constant 1.
                Dim nmNVL As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_FRONT_SWITCH"
                Dim nmPOS_FR As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_FRONT_POS"
                Dim nmVAL_FR_PL As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_FRONT_VAL_PL"
                Dim nmVAL_FR_MN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_FRONT_VAL_MN"
                Dim nmNVL_BK As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_BACK_SWITCH"
                Dim nmPOS_BK As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_BACK_POS"
                Dim nmVAL_BK_PL As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_BACK_VAL_PL"
                Dim nmVAL_BK_MN As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_LAB_BACK_VAL_MN"

                ' Highlight base names are built from the data names, so renaming a data name
                ' also renames its base.
                Dim nmVAL_FR_HL As String = stDataF1 & "_HIGHLIGHT_BASE"
                Dim nmVAL_FR_AL_HL As String = stDataF2 & "_HIGHLIGHT_BASE"
                Dim nmVAL_FP_ALL_HL As String = stDataF3 & "_HIGHLIGHT_BASE"
                Dim nmVAL_FREF_ALL_HL As String = stDataF4 & "_HIGHLIGHT_BASE"
                Dim nmVAL_BK_AL_HL As String = stDataB1 & "_HIGHLIGHT_BASE"

                ' AXISX and AXISY are the x and y arrays of the baseline series, which is drawn in
                ' place of a value axis.
                Dim stDataAXIS_X As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXISX"
                Dim stDataAXIS_Y As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_DATA_AXISY"

                ' POSITIONER is the two-value array that widens the value scale. SIZE_CHART,
                ' SIZE_VL and SIZE_SUM are the three size cells.
                Dim stDataPOS As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_POSITIONER"
                ' The base name without a suffix; it is written as text into column strB of the
                ' block.
                Dim nmStACK_SM As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stCHT_SIZEHT As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_SIZE_CHART"
                Dim stDataVL As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_SIZE_VL"
                Dim stDataVALL As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN_SIZE_SUM"

                Dim stFR1 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stFR2 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stFR3 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"

                Dim stBK1 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stBK2 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stBK3 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"
                Dim stBK4 As String = VELBENO_Language.Prefix & "_" & ID & "_SMARTCOLUMN"

                ' nmDest uses PrefixCht, the same prefix as the chart's shape name, while
                ' every other name uses Prefix.
                Dim nmDest As String = VELBENO_Language.PrefixCht & "_" & ID & "_SMARTCOLUMN"

                ' Integer Nothing is 0 and Boolean Nothing is False, so the sizes start at 0
                ' and both flags start off.
                Dim FR1Z As Integer = Nothing
                ' Each size receives Rows.Count of its range. A range left empty keeps 0, which
                ' drops out of the Math.Max calls below and makes that input's For loops run zero
                ' times.
                Dim FR2Z As Integer = Nothing
                Dim FR3Z As Integer = Nothing
                Dim FR4Z As Integer = Nothing

                Dim BK1Z As Integer = Nothing
                Dim BK2Z As Integer = Nothing
                Dim BK3Z As Integer = Nothing
                Dim BK4Z As Integer = Nothing

                ' Zaxis1 also enters ROWS_animator. An axis range longer than every value range
                ' therefore makes the block taller and the chart wider.
                Dim Zaxis1 As Integer = Nothing
                Dim Zcomments As Integer = Nothing

                ' BK_PARAM chooses between a one-group chart and a chart with the backs on the
                ' primary group and the fronts on the secondary group. AXIS_PARAM decides whether
                ' category labels and XValues are set.
                Dim BK_PARAM As Boolean = Nothing
                Dim AXIS_PARAM As Boolean = Nothing

                'Ranges
                'Destination
                '-----------------------------------------------------------------------------------------------

                xlCellSource = xlApp.Range(Dest, Type.Missing)
                ' The Parent of a cell range is its worksheet; here it is the sheet that receives
                ' the chart object.
                xlSheetDest = xlCellSource.Parent

                ' Activation can fail, for example when the destination sheet is hidden. Only
                ' the selection depends on it, so the error is ignored.
                Try : xlSheetDest.Activate()
                    xlCellSource.Select()
                Catch ex As Exception

                End Try

                ' Names.Add given a Range object keeps a live reference, so the name follows
                ' the range when rows or columns are inserted inside it.
                If Front1 <> "" Then
                    ' Dest was resolved and its sheet activated just above. When activation
                    ' succeeded, an address without a sheet name therefore resolves against the
                    ' destination sheet, not against the sheet that was active on entry.
                    xlRangeFront1 = xlApp.Range(Front1, Type.Missing)
                    ' Only rows are counted. A one-row range gives a size of 1 whatever its width,
                    ' and the INDEX formulas below then read only its first cell.
                    FR1Z = xlRangeFront1.Rows.Count
                    xlNameFront1 = xlNames.Add(stDataF1IN, xlRangeFront1, NamesVisible)
                    ' The cleared name maps blank and text cells to "" and passes numbers and
                    ' errors through. The + between ISBLANK and ISTEXT acts as OR on the
                    ' evaluated arrays. Input {5, blank, "n/a", 7} becomes {5, "", "", 7}, so
                    ' text in a value range never reaches the chart.
                    xlNameFR1 = xlNames.Add(stDataF1INc, LocalizeFormula("=IF((ISBLANK(" & stDataF1IN & ") + ISTEXT(" & stDataF1IN & ")), """"," & stDataF1IN & ")"), NamesVisible)
                End If

                ' Front2 gets its own three names, built from the ID and the FRONT2 stem in the
                ' same way as Front1's.
                If Front2 <> "" Then
                    xlRangeFront2 = xlApp.Range(Front2, Type.Missing)
                    FR2Z = xlRangeFront2.Rows.Count
                    xlNameFront2 = xlNames.Add(stDataF2IN, xlRangeFront2, NamesVisible)
                    xlNameFR2 = xlNames.Add(stDataF2INc, LocalizeFormula("=IF((ISBLANK(" & stDataF2IN & ") + ISTEXT(" & stDataF2IN & ")), """"," & stDataF2IN & ")"), NamesVisible)
                End If

                If Front3 <> "" Then
                    xlRangeFront3 = xlApp.Range(Front3, Type.Missing)
                    FR3Z = xlRangeFront3.Rows.Count
                    xlNameFront3 = xlNames.Add(stDataF3IN, xlRangeFront3, NamesVisible)
                    xlNameFR3 = xlNames.Add(stDataF3INc, LocalizeFormula("=IF((ISBLANK(" & stDataF3IN & ") + ISTEXT(" & stDataF3IN & ")), """"," & stDataF3IN & ")"), NamesVisible)
                End If

                If Front4 <> "" Then
                    xlRangeFront4 = xlApp.Range(Front4, Type.Missing)
                    FR4Z = xlRangeFront4.Rows.Count
                    xlNameFront4 = xlNames.Add(stDataF4IN, xlRangeFront4, NamesVisible)
                    xlNameFR4 = xlNames.Add(stDataF4INc, LocalizeFormula("=IF((ISBLANK(" & stDataF4IN & ") + ISTEXT(" & stDataF4IN & ")), """"," & stDataF4IN & ")"), NamesVisible)
                End If

                ' The back ranges use the same three-name setup as the fronts, under _BACK names.
                If Back1 <> "" Then
                    xlRangeBack1 = xlApp.Range(Back1, Type.Missing)
                    ' Back sizes feed BKmax, which sizes the per-category back values and the back
                    ' label columns.
                    BK1Z = xlRangeBack1.Rows.Count
                    ' BK_PARAM turns on for any back range, not only for Back1.
                    BK_PARAM = True
                    xlNameBack1 = xlNames.Add(stDataB1IN, xlRangeBack1, NamesVisible)
                    xlNameBK1 = xlNames.Add(stDataB1INc, LocalizeFormula("=IF((ISBLANK(" & stDataB1IN & ") + ISTEXT(" & stDataB1IN & ")), """"," & stDataB1IN & ")"), NamesVisible)
                End If

                If Back2 <> "" Then
                    xlRangeBack2 = xlApp.Range(Back2, Type.Missing)
                    BK2Z = xlRangeBack2.Rows.Count
                    BK_PARAM = True
                    xlNameBack2 = xlNames.Add(stDataB2IN, xlRangeBack2, NamesVisible)
                    xlNameBK2 = xlNames.Add(stDataB2INc, LocalizeFormula("=IF((ISBLANK(" & stDataB2IN & ") + ISTEXT(" & stDataB2IN & ")), """"," & stDataB2IN & ")"), NamesVisible)
                End If

                If Back3 <> "" Then
                    xlRangeBack3 = xlApp.Range(Back3, Type.Missing)
                    BK3Z = xlRangeBack3.Rows.Count
                    BK_PARAM = True
                    xlNameBack3 = xlNames.Add(stDataB3IN, xlRangeBack3, NamesVisible)
                    xlNameBK3 = xlNames.Add(stDataB3INc, LocalizeFormula("=IF((ISBLANK(" & stDataB3IN & ") + ISTEXT(" & stDataB3IN & ")), """"," & stDataB3IN & ")"), NamesVisible)
                End If

                If Back4 <> "" Then
                    xlRangeBack4 = xlApp.Range(Back4, Type.Missing)
                    BK4Z = xlRangeBack4.Rows.Count
                    BK_PARAM = True
                    xlNameBack4 = xlNames.Add(stDataB4IN, xlRangeBack4, NamesVisible)
                    xlNameBK4 = xlNames.Add(stDataB4INc, LocalizeFormula("=IF((ISBLANK(" & stDataB4IN & ") + ISTEXT(" & stDataB4IN & ")), """"," & stDataB4IN & ")"), NamesVisible)
                End If

                If Axis <> "" Then
                    xlRangeAxis = xlApp.Range(Axis, Type.Missing)
                    ' Zaxis1 also sizes the check array built below, with one entry per axis row.
                    Zaxis1 = xlRangeAxis.Rows.Count
                    AXIS_PARAM = True
                    xlNameAxisRange = xlNames.Add(stDataAfINPUT, xlRangeAxis, NamesVisible)
                    ' Unlike the value ranges, only blanks are cleared here, because category
                    ' labels are text.
                    xlNameAxisVL = xlNames.Add(stDataAfINPUTc, LocalizeFormula("=IF(ISBLANK(" & stDataAfINPUT & "),""""," & stDataAfINPUT & ")"), NamesVisible)
                End If

                ' Comments get the same input and cleared names, and their row count goes into
                ' Zcomments.
                If Comments <> "" Then
                    xlRangeComments = xlApp.Range(Comments, Type.Missing)
                    Zcomments = xlRangeComments.Rows.Count
                    xlNameComments = xlNames.Add(stDataCmINPUT, xlRangeComments, NamesVisible)
                    xlNameCommentsVL = xlNames.Add(stDataCmINPUTc, LocalizeFormula("=IF(ISBLANK(" & stDataCmINPUT & "),""""," & stDataCmINPUT & ")"), NamesVisible)
                End If

                'Sizes of all names to be used

                Dim FRmax As Integer = Math.Max(FR1Z, Math.Max(FR2Z, Math.Max(FR3Z, FR4Z)))
                ' With Front1 at 12 rows and Front2 at 8, FRmax is 12. BKmax stays 0 when no back
                ' is given, so every back loop below runs zero times.
                Dim BKmax As Integer = Math.Max(BK1Z, Math.Max(BK2Z, Math.Max(BK3Z, BK4Z)))

                'Chart code
                '-----------------------------------------------------------------------------------------------

                xlCellOV_BEG = xlSheetCHART.Range(strF & firstRow, Type.Missing)
                ' This marker gives the Find below at least one match on a fresh calculation
                ' sheet. Find returns Nothing when nothing matches, and reading .Row from
                ' Nothing would throw.
                xlCellOV_BEG.Value = "BEG"

                ' Cells covers the whole calculation sheet. With xlPrevious and no After cell,
                ' Find starts at the first cell and wraps backward, so with xlByRows it returns a
                ' cell in the lowest non-empty row. Adding 1 gives the first free row: if the
                ' lowest content is in row 120, loopindex is 121.
                xlSheet_R = xlSheetCHART.Cells

                'find last entry
                Dim loopindex As Long = xlSheet_R.Find(What:="*",
                                                       SearchOrder:=Excel.XlSearchOrder.xlByRows,
                                                       SearchDirection:=Excel.XlSearchDirection.xlPrevious).Row + 1

                'define firstrow
                xlCellOV_START = xlSheetCHART.Range(strF & loopindex, Type.Missing)
                ' The start marker goes into the first free row. When the lowest content on the
                ' sheet is an earlier block's end marker, the new block begins in the row directly
                ' below it, so blocks stack without blank rows between them.
                xlCellOV_START.Value = strOV_BEG

                ' ROWS_animator is the largest row count among the fronts, the backs and the
                ' axis. It sets the block height and, further down, the chart width.
                Dim ROWS_animator As Integer = Math.Max(FRmax, Math.Max(BKmax, Zaxis1))

                'define end row
                Dim lastrow As Integer = loopindex + ROWS_animator + 1

                ' Layout of one block: loopindex holds the start name, rows loopindex+1 to
                ' loopindex+ROWS_animator hold data, and lastrow holds the end name. With
                ' loopindex 121 and 12 rows, data sits in rows 122 to 133 and the end name in
                ' row 134.
                xlCellOV_END = xlSheetCHART.Range(strF & lastrow, Type.Missing)
                ' lastrow lies one row past the last data row. The next chart's Find lands on this
                ' marker row and starts its block directly below.
                xlCellOV_END.Value = strOV_END

                'create data names
                xlNameDest = xlNames.Add(nmDest, xlSheetCHART.Range(strF & loopindex & ":" & strF & lastrow, Type.Missing), NamesVisible)

                ' xlNameINDEX is the distance between the calling cell's row and the first row
                ' of nmDest, which is the start-marker row. A formula in data row loopindex +
                ' i therefore picks item i of its input. With nmDest starting at row 121, a
                ' cell in row 124 gets 3. Moving one of these cells to another row changes
                ' which item it shows.
                Dim xlNameINDEX As String = "ROW()-INDEX(ROW(" & nmDest & "),1)"

                'coredata
                'Front1
                '-----------------------------------------------------------------------------------------------
                Dim stRefF1 As String
                ' Each reference string is assigned only when its input is given, and it is used
                ' as series Values only under the same test.
                Dim stRefF2 As String
                Dim stRefF3 As String
                Dim stRefF4 As String
                Dim stRefB1 As String

                If Front1 <> "" Then
                    For i As Integer = 1 To FR1Z
                        ' xlNameINDEX evaluates to i in row loopindex + i, so each cell returns
                        ' item i of the cleared Front1 values. With 12 rows, the formulas fill the
                        ' 12 rows below the start marker.
                        xlObjCellDest = xlSheetCHART.Range(strG & loopindex + i, Type.Missing)
                        ' Cell formulas are assigned through Range.Formula, which takes English
                        ' function names and comma separators. Name definitions in this routine go
                        ' through LocalizeFormula instead.
                        xlObjCellDest.Formula = "=INDEX(" & stDataF1INc & "," & xlNameINDEX & ")"
                        xlObjCellDest = Nothing
                    Next

                    ' The data name covers exactly FR1Z rows, loopindex + 1 to loopindex + FR1Z.
                    ' With loopindex 121 and 12 rows, that is rows 122 to 133 of column strG.
                    xlNameDataF1 = xlNames.Add(stDataF1, xlSheetCHART.Range(strG & loopindex + 1 & ":" & strG & loopindex + FR1Z, Type.Missing), NamesVisible)
                    ' The name is qualified with the sheet that was active at the start, not
                    ' with the calculation sheet.
                    stRefF1 = "'" & xlSheet.Name & "'!" & stDataF1
                End If

                'Front2
                '-----------------------------------------------------------------------------------------------
                If Front2 <> "" Then
                    For i As Integer = 1 To FR2Z
                        ' The _INPUTCLEAR name has already turned text into "", so a text cell in
                        ' Front1 hands its category to Front2. Front1 {5,"n/a"} and Front2 {1,3}
                        ' give the strG column {5,""} and the strH column {#N/A,3}.
                        xlObjCellDest = xlSheetCHART.Range(strH & loopindex + i, Type.Missing)
                        ' Front2 shows a value only where Front1 is blank at the same
                        ' position. IFERROR(...,TRUE) also counts Front1 as blank when its
                        ' INDEX fails, for example past the end of a shorter Front1 range.
                        ' Otherwise NA() is returned, and a column chart leaves #N/A
                        ' unplotted.
                        xlObjCellDest.Formula = "=IF(IFERROR(INDEX(" & stDataF1INc & "," & xlNameINDEX & ")="""",TRUE), INDEX(" & stDataF2INc & "," & xlNameINDEX & "), NA())"
                        xlObjCellDest = Nothing
                    Next

                    ' Front2's data name covers FR2Z rows of strH. A Front2 shorter than the block
                    ' gives a shorter series, and the later categories have no Front2 point.
                    xlNameDataF2 = xlNames.Add(stDataF2, xlSheetCHART.Range(strH & loopindex + 1 & ":" & strH & loopindex + FR2Z, Type.Missing), NamesVisible)
                    stRefF2 = "'" & xlSheet.Name & "'!" & stDataF2
                End If

                'Front3
                '-----------------------------------------------------------------------------------------------
                If Front3 <> "" Then
                    For i As Integer = 1 To FR3Z
                        xlObjCellDest = xlSheetCHART.Range(strI & loopindex + i, Type.Missing)
                        ' The priority chain continues: Front3 appears only where Front1 and
                        ' Front2 are both blank. With Front1 {5,"",""}, Front2 {1,2,""} and
                        ' Front3 {9,9,9}, the visible fronts per category are 5, 2 and 9.
                        xlObjCellDest.Formula = "=IF(AND(IFERROR(INDEX(" & stDataF1INc & "," & xlNameINDEX & ")="""",TRUE), IFERROR(INDEX(" & stDataF2INc & "," & xlNameINDEX & ")="""",TRUE)), INDEX(" & stDataF3INc & "," & xlNameINDEX & "), NA())"
                        xlObjCellDest = Nothing
                    Next

                    ' Front3 follows the same pattern in strI, sized by FR3Z.
                    xlNameDataF3 = xlNames.Add(stDataF3, xlSheetCHART.Range(strI & loopindex + 1 & ":" & strI & loopindex + FR3Z, Type.Missing), NamesVisible)
                    stRefF3 = "'" & xlSheet.Name & "'!" & stDataF3
                End If

                'Front4
                '-----------------------------------------------------------------------------------------------
                If Front4 <> "" Then
                    For i As Integer = 1 To FR4Z
                        xlObjCellDest = xlSheetCHART.Range(strJ & loopindex + i, Type.Missing)
                        ' Front4 is last in the chain and needs Front1 to Front3 all blank at
                        ' that position. Each category therefore carries at most one non-#N/A
                        ' front value.
                        xlObjCellDest.Formula = "=IF(AND(IFERROR(INDEX(" & stDataF1INc & "," & xlNameINDEX & ")="""",TRUE), IFERROR(INDEX(" & stDataF2INc & "," & xlNameINDEX & ")="""",TRUE), IFERROR(INDEX(" & stDataF3INc & "," & xlNameINDEX & ")="""",TRUE)), INDEX(" & stDataF4INc & "," & xlNameINDEX & "), NA())"
                        xlObjCellDest = Nothing
                    Next

                    ' Front4 follows the same pattern in strJ, sized by FR4Z.
                    xlNameDataF4 = xlNames.Add(stDataF4, xlSheetCHART.Range(strJ & loopindex + 1 & ":" & strJ & loopindex + FR4Z, Type.Missing), NamesVisible)
                    stRefF4 = "'" & xlSheet.Name & "'!" & stDataF4
                End If

                'Back1
                '-----------------------------------------------------------------------------------------------
                If Back1 <> "" Then
                    ' Back1 has no priority test: each row copies item i of the cleared Back1
                    ' values into strK.
                    For i As Integer = 1 To BK1Z
                        xlObjCellDest = xlSheetCHART.Range(strK & loopindex + i, Type.Missing)
                        xlObjCellDest.Formula = "=INDEX(" & stDataB1INc & "," & xlNameINDEX & ")"
                        xlObjCellDest = Nothing
                    Next

                    ' Both the Back1 series and the invisible BackBlank series read this name, so
                    ' they always have the same length.
                    xlNameDataB1 = xlNames.Add(stDataB1, xlSheetCHART.Range(strK & loopindex + 1 & ":" & strK & loopindex + BK1Z, Type.Missing), NamesVisible)
                    stRefB1 = "'" & xlSheet.Name & "'!" & stDataB1
                End If

                'Comments
                '-----------------------------------------------------------------------------------------------
                If Comments <> "" Then
                    ' The comment column is filled like the axis column: blanks become "", and
                    ' text and numbers pass through unchanged.
                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strX & loopindex + i, Type.Missing)
                        xlObjCellDest.Formula = "=INDEX(" & stDataCmINPUTc & "," & xlNameINDEX & ")"
                        xlObjCellDest = Nothing
                    Next

                    xlNameDataComments = xlNames.Add(stDataCm, xlSheetCHART.Range(strX & loopindex + 1 & ":" & strX & loopindex + Zcomments, Type.Missing), NamesVisible)

                    ' The comment rows get constant helper columns: 0 in strAD, 0.4 in strAC,
                    ' and 1 in strAE and strAB, each Zcomments rows tall.
                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strAD & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = 0
                        xlObjCellDest = Nothing
                    Next

                    xlNameCm3 = xlNames.Add(stBK3, xlSheetCHART.Range(strAD & loopindex + 1 & ":" & strAD & loopindex + Zcomments, Type.Missing), NamesVisible)

                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strAC & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = 0.4
                        xlObjCellDest = Nothing
                    Next

                    xlNameCm2 = xlNames.Add(stBK2, xlSheetCHART.Range(strAC & loopindex + 1 & ":" & strAC & loopindex + Zcomments, Type.Missing), NamesVisible)

                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strAE & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = 1
                        xlObjCellDest = Nothing
                    Next

                    xlNameCm4 = xlNames.Add(stBK4, xlSheetCHART.Range(strAE & loopindex + 1 & ":" & strAE & loopindex + Zcomments, Type.Missing), NamesVisible)

                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strAB & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = 1
                        xlObjCellDest = Nothing
                    Next

                    xlNameCm1 = xlNames.Add(stBK1, xlSheetCHART.Range(strAB & loopindex + 1 & ":" & strAB & loopindex + Zcomments, Type.Missing), NamesVisible)

                    For i As Integer = 1 To Zcomments
                        xlObjCellDest = xlSheetCHART.Range(strAB & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = 1
                        xlObjCellDest = Nothing
                    Next

                    xlNameCm1 = xlNames.Add(stBK1, xlSheetCHART.Range(strAB & loopindex + 1 & ":" & strAB & loopindex + Zcomments, Type.Missing), NamesVisible)
                End If

                'nulls for Front labels
                Dim Zvl0 As Object() = New Object(Zaxis1 - 1) {}

                ' The loop runs Zaxis1 times. Without an axis range, Zaxis1 is 0 and the array
                ' stays empty.
                For i As Integer = 1 To Zaxis1
                    ' Ones in the check array keep every category label visible in the axis
                    ' column below.
                    Zvl0(i - 1) = 1
                Next

                ' CO_STAX stays "" without an axis range. It is assigned to XValues only when
                ' AXIS_PARAM is True.
                Dim CO_STAX As String = ""

                If AXIS_PARAM = True Then
                    For i As Integer = 1 To Zaxis1
                        ' Each axis row reads item i of the check array and item i of the cleared
                        ' labels. With check {1,0,1} and labels {"North","South","East"}, the
                        ' column shows "North", "" and "East".
                        xlObjCellDest = xlSheetCHART.Range(strO & loopindex + i, Type.Missing)
                        ' A category label shows unless the check name holds 0 at its
                        ' position, in which case the cell shows "". The check name is defined
                        ' just below from Zvl0.
                        xlObjCellDest.Formula = "=IF(INDEX(" & stDataAfC & "," & xlNameINDEX & ")=0,"""",INDEX(" & stDataAfINPUTc & "," & xlNameINDEX & "))"
                        xlObjCellDest = Nothing
                        xlCellRef4 = Nothing
                    Next

                    ' An object array passed as RefersTo becomes an array constant, for three
                    ' categories {1,1,1}.
                    xlNameCHECK4AXIS = xlNames.Add(stDataAfC, Zvl0, NamesVisible)
                    ' The axis data name covers Zaxis1 rows of strO. Its sheet-qualified form,
                    ' CO_STAX, becomes the XValues of every column series.
                    xlNameDataAxis = xlNames.Add(stDataAf, xlSheetCHART.Range(strO & loopindex + 1 & ":" & strO & loopindex + Zaxis1, Type.Missing), NamesVisible)

                    CO_STAX = "'" & xlSheet.Name & "'!" & stDataAf
                End If

                'Front zero line values
                '-----------------------------------------------------------------------------------------------
                For i As Integer = 1 To FRmax
                    ' The loop runs FRmax rows and reads all four front columns, even when fewer
                    ' fronts are given. Those cells are empty, and an empty cell compared with ""
                    ' counts as blank. With "" in strG, 2 in strH and #N/A in strI and strJ, the
                    ' row yields 2.
                    xlCellRef1 = xlSheetCHART.Range(strG & loopindex + i, Type.Missing)
                    xlCellRef2 = xlSheetCHART.Range(strH & loopindex + i, Type.Missing)
                    xlCellRef3 = xlSheetCHART.Range(strI & loopindex + i, Type.Missing)
                    xlCellRef4 = xlSheetCHART.Range(strJ & loopindex + i, Type.Missing)
                    xlObjCellDest = xlSheetCHART.Range(strP & loopindex + i, Type.Missing)
                    ' VL0_F takes the first non-blank of the four front columns in its row,
                    ' and IFERROR makes #N/A count as blank. It holds the one visible front
                    ' value of the category, or "" when there is none. Addresses are
                    ' column-absolute and row-relative, for example $G122.
                    xlObjCellDest.Formula = "=IF(IFERROR(" & xlCellRef1.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                        xlCellRef1.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                        xlCellRef2.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                        xlCellRef2.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                        xlCellRef3.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                        xlCellRef3.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                        xlCellRef4.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                        xlCellRef4.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",""""))))"
                    xlObjCellDest = Nothing
                    xlCellRef4 = Nothing
                    xlCellRef3 = Nothing
                    xlCellRef2 = Nothing
                    xlCellRef1 = Nothing
                Next

                ' VL0_F spans FRmax rows and feeds the front label columns, POS_FR and the
                ' positioner.
                xlNameVL0_F = xlNames.Add(nmVL0_F, xlSheetCHART.Range(strP & loopindex + 1 & ":" & strP & loopindex + FRmax, Type.Missing), NamesVisible)

                'Back zero line values
                '-----------------------------------------------------------------------------------------------
                If BK_PARAM = True Then
                    ' Columns strL to strN are read in the same way as strK; an empty cell there
                    ' counts as blank.
                    For i As Integer = 1 To BKmax
                        xlCellRef1 = xlSheetCHART.Range(strK & loopindex + i, Type.Missing)
                        xlCellRef2 = xlSheetCHART.Range(strL & loopindex + i, Type.Missing)
                        xlCellRef3 = xlSheetCHART.Range(strM & loopindex + i, Type.Missing)
                        xlCellRef4 = xlSheetCHART.Range(strN & loopindex + i, Type.Missing)
                        xlObjCellDest = xlSheetCHART.Range(strQ & loopindex + i, Type.Missing)
                        ' The same rule applied to the back columns K to N gives the back
                        ' value per category in VL0_B.
                        xlObjCellDest.Formula = "=IF(IFERROR(" & xlCellRef1.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                            xlCellRef1.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                            xlCellRef2.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                            xlCellRef2.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                            xlCellRef3.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                            xlCellRef3.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",IF(IFERROR(" &
                            xlCellRef4.Address(False, True, Excel.XlReferenceStyle.xlA1) & ","""")<>""""," &
                            xlCellRef4.Address(False, True, Excel.XlReferenceStyle.xlA1) & ",""""))))"
                        xlObjCellDest = Nothing
                        xlCellRef4 = Nothing
                        xlCellRef3 = Nothing
                        xlCellRef2 = Nothing
                        xlCellRef1 = Nothing
                    Next

                    ' VL0_B is defined only when a back is given. Without it the name does not
                    ' exist, and the positioner's IFERROR(VL0_B,0) turns the resulting #NAME? into
                    ' 0.
                    xlNameVL0_B = xlNames.Add(nmVL0_B, xlSheetCHART.Range(strQ & loopindex + 1 & ":" & strQ & loopindex + BKmax, Type.Missing), NamesVisible)
                End If

                'Front Labels
                '-----------------------------------------------------------------------------------------------
                xlNameNVL = xlNames.Add(nmNVL, 1, NamesVisible)
                ' POS_FR is the array 1..n, one entry per VL0_F row: for rows 122 to 133 it
                ' yields {1,...,12}. These x values place each label point on the matching
                ' category, which the column chart puts at 1, 2, 3 and so on.
                xlNamePOS_FR = xlNames.Add(nmPOS_FR, LocalizeFormula("=ROW(INDEX(" & nmVL0_F & ", 1):INDEX(" & nmVL0_F & ", ROWS(" & nmVL0_F & "))) - MIN(ROW(" & nmVL0_F & ")) + 1"), NamesVisible)

                ' The front label series take their x values from POS_FR through this
                ' sheet-qualified reference.
                Dim stPOS_FR As String = "'" & xlSheet.Name & "'!" & nmPOS_FR
                ' stINDEXVL picks this row's VL0_F value. stDataHbypass spans VL0_F from its first
                ' row down to this row, so COUNT over it is a running count of the numbers seen so
                ' far.
                Dim stINDEXVL As String = "INDEX(" & nmVL0_F & "," & xlNameINDEX & ")"
                Dim stDataHbypass As String = "INDEX(" & nmVL0_F & ",1):INDEX(" & nmVL0_F & "," & xlNameINDEX & ")"

                ' NVL picks the CHOOSE branch. Mode 1 labels every value, 2 only values equal to
                ' the minimum of VL0_F, 3 only the maximum and 4 either extreme. Mode 5 labels
                ' every other number, 6 the first number, 7 the last and 8 the first and last.
                ' With VL0_F {3,-2,7} and mode 4, this column gets {"","",7} and the MN column
                ' gets {"",-2,""}. A switch outside 1 to 8 makes CHOOSE return #VALUE! in every
                ' row that holds a value.
                For i As Integer = 1 To FRmax
                    xlObjCellDest = xlSheetCHART.Range(strS & loopindex + i, Type.Missing)
                    ' Positive and zero values go to this column and negatives to the MN
                    ' column; a blank row always yields "". Modes 5 to 8 count the numbers
                    ' from the first row down to this row. A running count of 1 marks the
                    ' first value, and a count equal to COUNT of the whole range marks the
                    ' last. With values {4, "", 6, 8}, mode 5 labels 4 and 8.
                    xlObjCellDest.Formula = "=IF(" & stINDEXVL & ">=0,IF(" & stINDEXVL & "="""","""",CHOOSE(" & nmNVL & "," & stINDEXVL &
                        ",IF(" & stINDEXVL & "=MIN(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(" & stINDEXVL & "=MAX(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(OR(" & stINDEXVL & "=MAX(" & nmVL0_F & ")," & stINDEXVL & "=MIN(" & nmVL0_F & "))," & stINDEXVL &
                        ",""""),IF(ISODD(COUNT(" & stDataHbypass & "))," & stINDEXVL &
                        ",""""),IF(COUNT(" & stDataHbypass & ")=1," & stINDEXVL &
                        ",""""),IF(COUNT(" & stDataHbypass & ")=COUNT(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(OR(COUNT(" & stDataHbypass & ")=1,COUNT(" & stDataHbypass & ")=COUNT(" & nmVL0_F & "))," & stINDEXVL &
                        ",""""),"""")),"""")"
                    xlObjCellDest = Nothing
                Next

                ' The PL name spans FRmax rows of strS, and its cells supply the text of the front
                ' labels above the columns.
                xlNameVAL_FR_PL = xlNames.Add(nmVAL_FR_PL, xlSheetCHART.Range(strS & loopindex + 1 & ":" & strS & loopindex + FRmax, Type.Missing), NamesVisible)
                Dim stVAL_FR_PL As String = "'" & xlSheet.Name & "'!" & nmVAL_FR_PL

                ' In the MN column the outer IF passes only negative values. Blank rows and values
                ' at or above zero therefore show "".
                For i As Integer = 1 To FRmax
                    xlObjCellDest = xlSheetCHART.Range(strT & loopindex + i, Type.Missing)
                    ' This mirrors the PL column for negative values. MIN and MAX are taken
                    ' over all front values, so in mode 3 a negative value is labelled only if
                    ' it is the overall maximum.
                    xlObjCellDest.Formula = "=IF(" & stINDEXVL & "<0,IF(" & stINDEXVL & "="""","""",CHOOSE(" & nmNVL & "," & stINDEXVL &
                        ",IF(" & stINDEXVL & "=MIN(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(" & stINDEXVL & "=MAX(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(OR(" & stINDEXVL & "=MAX(" & nmVL0_F & ")," & stINDEXVL & "=MIN(" & nmVL0_F & "))," & stINDEXVL &
                        ",""""),IF(ISODD(COUNT(" & stDataHbypass & "))," & stINDEXVL &
                        ",""""),IF(COUNT(" & stDataHbypass & ")=1," & stINDEXVL &
                        ",""""),IF(COUNT(" & stDataHbypass & ")=COUNT(" & nmVL0_F & ")," & stINDEXVL &
                        ",""""),IF(OR(COUNT(" & stDataHbypass & ")=1,COUNT(" & stDataHbypass & ")=COUNT(" & nmVL0_F & "))," & stINDEXVL &
                        ",""""),"""")),"""")"
                    xlObjCellDest = Nothing
                Next

                ' The MN name spans the same FRmax rows, in strT.
                xlNameVAL_FR_MN = xlNames.Add(nmVAL_FR_MN, xlSheetCHART.Range(strT & loopindex + 1 & ":" & strT & loopindex + FRmax, Type.Missing), NamesVisible)
                Dim stVAL_FR_MN As String = "'" & xlSheet.Name & "'!" & nmVAL_FR_MN

                'Back Labels
                '-----------------------------------------------------------------------------------------------
                Dim stPOS_BK As String = ""
                ' The back label references stay "" without back data, and every use of them sits
                ' under BK_PARAM.
                Dim stVAL_BK_PL As String = ""
                Dim stVAL_BK_MN As String = ""

                If BK_PARAM = True Then
                    ' The back switch is a separate name, also created as 1. Front and back label
                    ' modes therefore start equal but can be changed independently.
                    xlNameNVL_BK = xlNames.Add(nmNVL_BK, 1, NamesVisible)
                    ' Back label positions use +0.90 instead of +1, so each back label sits
                    ' 0.1 left of its category centre: {0.9, 1.9, ...}.
                    xlNamePOS_BK = xlNames.Add(nmPOS_BK, LocalizeFormula("=ROW(INDEX(" & nmVL0_B & ", 1):INDEX(" & nmVL0_B & ", ROWS(" & nmVL0_B & "))) - MIN(ROW(" & nmVL0_B & ")) + 0.90"), NamesVisible)

                    stPOS_BK = "'" & xlSheet.Name & "'!" & nmPOS_BK

                    ' These play the same roles as stINDEXVL and stDataHbypass, but over VL0_B.
                    Dim stINDEXVL_BK As String = "INDEX(" & nmVL0_B & "," & xlNameINDEX & ")"
                    Dim stDataHbypass_BK As String = "INDEX(" & nmVL0_B & ",1):INDEX(" & nmVL0_B & "," & xlNameINDEX & ")"

                    ' Back label rows run to BKmax, and MIN, MAX and COUNT here cover only the
                    ' back values.
                    For i As Integer = 1 To BKmax
                        xlObjCellDest = xlSheetCHART.Range(strV & loopindex + i, Type.Missing)
                        ' The same label rules are applied to VL0_B under a separate back
                        ' switch, so front and back label modes can differ.
                        xlObjCellDest.Formula = "=IF(" & stINDEXVL_BK & ">=0,IF(" & stINDEXVL_BK & "="""","""",CHOOSE(" & nmNVL_BK & "," & stINDEXVL_BK &
                            ",IF(" & stINDEXVL_BK & "=MIN(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(" & stINDEXVL_BK & "=MAX(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(OR(" & stINDEXVL_BK & "=MAX(" & nmVL0_B & ")," & stINDEXVL_BK & "=MIN(" & nmVL0_B & "))," & stINDEXVL_BK &
                            ",""""),IF(ISODD(COUNT(" & stDataHbypass_BK & "))," & stINDEXVL_BK &
                            ",""""),IF(COUNT(" & stDataHbypass_BK & ")=1," & stINDEXVL_BK &
                            ",""""),IF(COUNT(" & stDataHbypass_BK & ")=COUNT(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(OR(COUNT(" & stDataHbypass_BK & ")=1,COUNT(" & stDataHbypass_BK & ")=COUNT(" & nmVL0_B & "))," & stINDEXVL_BK &
                            ",""""),"""")),"""")"
                        xlObjCellDest = Nothing
                    Next

                    xlNameVAL_BK_PL = xlNames.Add(nmVAL_BK_PL, xlSheetCHART.Range(strV & loopindex + 1 & ":" & strV & loopindex + BKmax, Type.Missing), NamesVisible)
                    stVAL_BK_PL = "'" & xlSheet.Name & "'!" & nmVAL_BK_PL

                    ' Negative back values go to strW under the same mode rules.
                    For i As Integer = 1 To BKmax
                        xlObjCellDest = xlSheetCHART.Range(strW & loopindex + i, Type.Missing)
                        xlObjCellDest.Formula = "=IF(" & stINDEXVL_BK & "<0,IF(" & stINDEXVL_BK & "="""","""",CHOOSE(" & nmNVL_BK & "," & stINDEXVL_BK &
                            ",IF(" & stINDEXVL_BK & "=MIN(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(" & stINDEXVL_BK & "=MAX(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(OR(" & stINDEXVL_BK & "=MAX(" & nmVL0_B & ")," & stINDEXVL_BK & "=MIN(" & nmVL0_B & "))," & stINDEXVL_BK &
                            ",""""),IF(ISODD(COUNT(" & stDataHbypass_BK & "))," & stINDEXVL_BK &
                            ",""""),IF(COUNT(" & stDataHbypass_BK & ")=1," & stINDEXVL_BK &
                            ",""""),IF(COUNT(" & stDataHbypass_BK & ")=COUNT(" & nmVL0_B & ")," & stINDEXVL_BK &
                            ",""""),IF(OR(COUNT(" & stDataHbypass_BK & ")=1,COUNT(" & stDataHbypass_BK & ")=COUNT(" & nmVL0_B & "))," & stINDEXVL_BK &
                            ",""""),"""")),"""")"
                        xlObjCellDest = Nothing
                    Next

                    xlNameVAL_BK_MN = xlNames.Add(nmVAL_BK_MN, xlSheetCHART.Range(strW & loopindex + 1 & ":" & strW & loopindex + BKmax, Type.Missing), NamesVisible)
                    stVAL_BK_MN = "'" & xlSheet.Name & "'!" & nmVAL_BK_MN
                End If

                'Positioner (min and max of the value axis)
                '-----------------------------------------------------------------------------------------------
                xlNameDataPOS = xlNames.Add(stDataPOS, LocalizeFormula("=CHOOSE({1,2},IF(MIN(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0))>=0,-0.1*MAX(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0)),1.1*MIN(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0))),IF(MAX(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0))<=0,-0.1*MIN(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0)),1.1*MAX(" & nmVL0_F & ",IFERROR(" & nmVL0_B & ",0))))"), NamesVisible)
                ' Fronts from 0 to 50 without a back give MIN 0 and MAX 50, so the pair is {-5,
                ' 55}. Fronts from -20 to 30 give {-22, 33}, and fronts from -40 to -10 give {-44,
                ' 4}. Without a back, the 0 from IFERROR always keeps zero inside the range.
                Dim stPOS As String = "'" & xlSheet.Name & "'!" & stDataPOS

                ' Both positioner points sit at x = 0, left of the first category at 1. They
                ' widen the value range without taking a category slot.
                Dim PosX As Double() = New Double(1) {}
                ' PosX supplies one x value for each of the positioner's two y values.
                PosX(0) = 0
                PosX(1) = 0

                'Size of the chart
                '-----------------------------------------------------------------------------------------------
                Dim strSize As String = ""

                ' The size formula counts the rows of the front inputs. The cascade assumes
                ' fronts are filled in order: a later front given with an earlier one empty
                ' refers to an undefined name.
                If Front4 <> "" Then
                    ' With Front1 and Front2 only, strSize reads =MAX(ROWS(f1),ROWS(f2)), where f1
                    ' and f2 are the two _INPUT names.
                    strSize = "=MAX(ROWS(" & stDataF1IN & "),ROWS(" & stDataF2IN & "),ROWS(" & stDataF3IN & "),ROWS(" & stDataF4IN & "))"
                ElseIf Front3 <> "" Then
                    strSize = "=MAX(ROWS(" & stDataF1IN & "),ROWS(" & stDataF2IN & "),ROWS(" & stDataF3IN & "))"
                ElseIf Front2 <> "" Then
                    strSize = "=MAX(ROWS(" & stDataF1IN & "),ROWS(" & stDataF2IN & "))"
                Else
                    strSize = "=MAX(ROWS(" & stDataF1IN & "))"
                End If

                If Back4 <> "" Then
                    ' Each Replace rewrites the closing "))", which occurs only at the end of the
                    ' string, to append terms. One Back1 term turns =MAX(ROWS(a),ROWS(b)) into
                    ' =MAX(ROWS(a),ROWS(b),ROWS(c)). The axis term is then appended the same way.
                    strSize = strSize.Replace("))", "),ROWS(" & stDataB1IN & "),ROWS(" & stDataB2IN & "),ROWS(" & stDataB3IN & "),ROWS(" & stDataB4IN & "))")
                ElseIf Back3 <> "" Then
                    strSize = strSize.Replace("))", "),ROWS(" & stDataB1IN & "),ROWS(" & stDataB2IN & "),ROWS(" & stDataB3IN & "))")
                ElseIf Back2 <> "" Then
                    strSize = strSize.Replace("))", "),ROWS(" & stDataB1IN & "),ROWS(" & stDataB2IN & "))")
                ElseIf Back1 <> "" Then
                    strSize = strSize.Replace("))", "),ROWS(" & stDataB1IN & "))")
                End If

                If Axis <> "" Then
                    strSize = strSize.Replace("))", "),ROWS(" & stDataAfINPUT & "))")
                End If

                ' SIZE_CHART, SIZE_VL and SIZE_SUM sit side by side in the first data row, in
                ' columns strC, strD and strE.
                xlNameCHT_SIZEHT = xlNames.Add(stCHT_SIZEHT, xlSheetCHART.Range(strC & loopindex + 1, Type.Missing), NamesVisible)
                ' SIZE_VL names the strD cell of the first data row, which this routine leaves
                ' empty.
                xlNameDataVL = xlNames.Add(stDataVL, xlSheetCHART.Range(strD & loopindex + 1, Type.Missing), NamesVisible)
                xlNameDataVALL = xlNames.Add(stDataVALL, xlSheetCHART.Range(strE & loopindex + 1, Type.Missing), NamesVisible)

                ' SIZE_CHART reads ROWS of the _INPUT names, so it follows rows inserted inside a
                ' source range. The data rows on the calculation sheet stay as written.
                xlObjCellDest = xlSheetCHART.Range(strC & loopindex + 1, Type.Missing)
                xlObjCellDest.Formula = strSize
                xlObjCellDest = Nothing

                xlObjCellDest = xlSheetCHART.Range(strE & loopindex + 1, Type.Missing)
                ' SIZE_SUM is the larger of the two. The SIZE_VL cell is not written here and
                ' MAX skips empty cells, so on creation SIZE_SUM equals SIZE_CHART.
                xlObjCellDest.Formula = "=MAX(" & stCHT_SIZEHT & "," & stDataVL & ")"
                xlObjCellDest = Nothing

                xlObjCellDest = xlSheetCHART.Range(strB & loopindex + 1, Type.Missing)
                ' Column strB of the first data row holds the base name Prefix_ID_SMARTCOLUMN
                ' as plain text.
                xlObjCellDest.Value = nmStACK_SM
                xlObjCellDest = Nothing

                'Axis line
                '-----------------------------------------------------------------------------------------------
                xlNameDataAXIS_X = xlNames.Add(stDataAXIS_X, LocalizeFormula("=ROUND(0.5 + (COLUMN(INDEX(" & xlSheetCHART.Name & "!$1:$1, 1):INDEX(" & xlSheetCHART.Name & "!$1:$1, INT(" & stCHT_SIZEHT & "*10+1))) - 1) * 0.1, 1)"), NamesVisible)
                ' AXIS_Y has the same length as AXIS_X and every value 0, which puts the line
                ' on the zero level.
                xlNameDataAXIS_Y = xlNames.Add(stDataAXIS_Y, LocalizeFormula("=COLUMN(INDEX(" & xlSheetCHART.Name & "!$1:$1, 1):INDEX(" & xlSheetCHART.Name & "!$1:$1, INT(" & stCHT_SIZEHT & "*10+1))) * 0"), NamesVisible)

                ' AXIS_X runs from 0.5 to SIZE_CHART + 0.5 in steps of 0.1. For SIZE_CHART 12 it
                ' holds 121 values, 0.5, 0.6 and so on up to 12.5, spanning from the left edge of
                ' the first category to the right edge of the last. INT(S*10+1) is the point
                ' count, and ROUND(...,1) strips floating residue from the 0.1 steps.
                Dim stVL_Cx As String = "'" & xlSheet.Name & "'!" & stDataAXIS_X
                Dim stVL_Cy As String = "'" & xlSheet.Name & "'!" & stDataAXIS_Y

                'Settings
                '-----------------------------------------------------------------------------------------------

                'sets of parameters with the actual settings

                Dim FillColorF1 As Color
                ' Color variables left unassigned hold Color.Empty, whose R, G, B and ToArgb are
                ' all 0. A slot with an out-of-range format therefore writes 0 into its
                ' instruction string and black into the chart.
                Dim FillColorF2 As Color
                Dim FillColorF3 As Color
                Dim FillColorF4 As Color

                ' The fill pattern code selects the formatting branch later: 0 gives a solid fill
                ' in the fill colour, 1 gives white, and any other code gives a pattern through
                ' PatternTranslatorColumns.
                Dim FrontParam1 As Integer = Nothing
                Dim FrontParam2 As Integer = Nothing
                Dim FrontParam3 As Integer = Nothing
                Dim FrontParam4 As Integer = Nothing

                Dim LineColorF1 As Color
                Dim LineColorF2 As Color
                Dim LineColorF3 As Color
                Dim LineColorF4 As Color

                ' The raw line codes go into the instruction strings. The chart receives them only
                ' after LinePatternTranslator and LineStyleTranslator.
                Dim LinePatternF1 As Integer
                Dim LinePatternF2 As Integer
                Dim LinePatternF3 As Integer
                Dim LinePatternF4 As Integer

                Dim LineStyleF1 As Integer
                Dim LineStyleF2 As Integer
                Dim LineStyleF3 As Integer
                Dim LineStyleF4 As Integer

                ' Line sizes become Format.Line.Weight, which Excel reads in points.
                Dim LineSizeF1 As Double
                Dim LineSizeF2 As Double
                Dim LineSizeF3 As Double
                Dim LineSizeF4 As Double

                If Front1 <> "" Then
                    ' FormatFront values 0 to 3 pick style slots 1 to 4 from the settings. Any
                    ' other value leaves the style fields at their defaults: an empty colour
                    ' and 0. The pattern switch later treats a pattern code of 0 as a solid
                    ' fill.
                    Select Case FormatFront1
                        ' The My.Settings values are read at call time, so each chart keeps the
                        ' style slots that were active when it was built.
                        Case 0
                            FillColorF1 = My.Settings.StyleActiveColumnFillColor1
                            FrontParam1 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorF1 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternF1 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleF1 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeF1 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorF1 = My.Settings.StyleActiveColumnFillColor2
                            FrontParam1 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorF1 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternF1 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleF1 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeF1 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorF1 = My.Settings.StyleActiveColumnFillColor3
                            FrontParam1 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorF1 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternF1 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleF1 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeF1 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorF1 = My.Settings.StyleActiveColumnFillColor4
                            FrontParam1 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorF1 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternF1 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleF1 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeF1 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                If Front2 <> "" Then
                    ' FormatFront2 is read only when Front2 is given, and it uses the same four
                    ' slots.
                    Select Case FormatFront2
                        Case 0
                            FillColorF2 = My.Settings.StyleActiveColumnFillColor1
                            FrontParam2 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorF2 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternF2 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleF2 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeF2 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorF2 = My.Settings.StyleActiveColumnFillColor2
                            FrontParam2 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorF2 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternF2 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleF2 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeF2 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorF2 = My.Settings.StyleActiveColumnFillColor3
                            FrontParam2 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorF2 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternF2 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleF2 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeF2 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorF2 = My.Settings.StyleActiveColumnFillColor4
                            FrontParam2 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorF2 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternF2 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleF2 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeF2 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                If Front3 <> "" Then
                    ' Same slot mapping for Front3.
                    Select Case FormatFront3
                        Case 0
                            FillColorF3 = My.Settings.StyleActiveColumnFillColor1
                            FrontParam3 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorF3 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternF3 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleF3 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeF3 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorF3 = My.Settings.StyleActiveColumnFillColor2
                            FrontParam3 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorF3 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternF3 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleF3 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeF3 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorF3 = My.Settings.StyleActiveColumnFillColor3
                            FrontParam3 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorF3 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternF3 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleF3 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeF3 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorF3 = My.Settings.StyleActiveColumnFillColor4
                            FrontParam3 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorF3 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternF3 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleF3 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeF3 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                If Front4 <> "" Then
                    ' Same slot mapping for Front4.
                    Select Case FormatFront4
                        Case 0
                            FillColorF4 = My.Settings.StyleActiveColumnFillColor1
                            FrontParam4 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorF4 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternF4 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleF4 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeF4 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorF4 = My.Settings.StyleActiveColumnFillColor2
                            FrontParam4 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorF4 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternF4 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleF4 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeF4 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorF4 = My.Settings.StyleActiveColumnFillColor3
                            FrontParam4 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorF4 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternF4 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleF4 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeF4 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorF4 = My.Settings.StyleActiveColumnFillColor4
                            FrontParam4 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorF4 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternF4 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleF4 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeF4 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                ' The translators run for all four slots, including unused ones, which receive
                ' the translation of 0.
                Dim FillPatternF1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(FrontParam1)
                Dim FillPatternF2 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(FrontParam2)
                Dim FillPatternF3 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(FrontParam3)
                Dim FillPatternF4 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(FrontParam4)
                ' Dash and line styles are translated once per slot, so every series below
                ' receives ready Office enum values.
                Dim DashStyleF1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternF1)
                Dim DashStyleF2 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternF2)
                Dim DashStyleF3 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternF3)
                Dim DashStyleF4 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternF4)
                Dim LineStyleTrF1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleF1)
                Dim LineStyleTrF2 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleF2)
                Dim LineStyleTrF3 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleF3)
                Dim LineStyleTrF4 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleF4)

                ' Back colours follow the same rules as the front colours, including Color.Empty
                ' for an unassigned slot.
                Dim FillColorB1 As Color
                Dim FillColorB2 As Color
                Dim FillColorB3 As Color
                Dim FillColorB4 As Color

                Dim BackParam1 As Integer = Nothing
                Dim BackParam2 As Integer = Nothing
                Dim BackParam3 As Integer = Nothing
                Dim BackParam4 As Integer = Nothing

                Dim LineColorB1 As Color
                Dim LineColorB2 As Color
                Dim LineColorB3 As Color
                Dim LineColorB4 As Color

                Dim LinePatternB1 As Integer
                Dim LinePatternB2 As Integer
                Dim LinePatternB3 As Integer
                Dim LinePatternB4 As Integer

                Dim LineStyleB1 As Integer
                Dim LineStyleB2 As Integer
                Dim LineStyleB3 As Integer
                Dim LineStyleB4 As Integer

                Dim LineSizeB1 As Double
                Dim LineSizeB2 As Double
                Dim LineSizeB3 As Double
                Dim LineSizeB4 As Double

                ' Unlike the other slots, Back1's style is read even when Back1 is empty; the
                ' values are only used if Back1 is set.
                Select Case FormatBack1
                    ' Case 0 takes slot 1 of the same style settings the fronts use. A front and a
                    ' back with equal format numbers therefore look the same.
                    Case 0
                        FillColorB1 = My.Settings.StyleActiveColumnFillColor1
                        BackParam1 = My.Settings.StyleActiveColumnFillPattern1
                        LineColorB1 = My.Settings.StyleActiveColumnLineColor1
                        LinePatternB1 = My.Settings.StyleActiveColumnLinePattern1
                        LineStyleB1 = My.Settings.StyleActiveColumnLineStyle1
                        LineSizeB1 = My.Settings.StyleActiveColumnLineSize1
                    Case 1
                        FillColorB1 = My.Settings.StyleActiveColumnFillColor2
                        BackParam1 = My.Settings.StyleActiveColumnFillPattern2
                        LineColorB1 = My.Settings.StyleActiveColumnLineColor2
                        LinePatternB1 = My.Settings.StyleActiveColumnLinePattern2
                        LineStyleB1 = My.Settings.StyleActiveColumnLineStyle2
                        LineSizeB1 = My.Settings.StyleActiveColumnLineSize2
                    Case 2
                        FillColorB1 = My.Settings.StyleActiveColumnFillColor3
                        BackParam1 = My.Settings.StyleActiveColumnFillPattern3
                        LineColorB1 = My.Settings.StyleActiveColumnLineColor3
                        LinePatternB1 = My.Settings.StyleActiveColumnLinePattern3
                        LineStyleB1 = My.Settings.StyleActiveColumnLineStyle3
                        LineSizeB1 = My.Settings.StyleActiveColumnLineSize3
                    Case 3
                        FillColorB1 = My.Settings.StyleActiveColumnFillColor4
                        BackParam1 = My.Settings.StyleActiveColumnFillPattern4
                        LineColorB1 = My.Settings.StyleActiveColumnLineColor4
                        LinePatternB1 = My.Settings.StyleActiveColumnLinePattern4
                        LineStyleB1 = My.Settings.StyleActiveColumnLineStyle4
                        LineSizeB1 = My.Settings.StyleActiveColumnLineSize4
                End Select

                ' Back2 to Back4 read their slot only when they are given.
                If Back2 <> "" Then
                    Select Case FormatBack2
                        Case 0
                            FillColorB2 = My.Settings.StyleActiveColumnFillColor1
                            BackParam2 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorB2 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternB2 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleB2 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeB2 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorB2 = My.Settings.StyleActiveColumnFillColor2
                            BackParam2 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorB2 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternB2 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleB2 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeB2 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorB2 = My.Settings.StyleActiveColumnFillColor3
                            BackParam2 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorB2 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternB2 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleB2 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeB2 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorB2 = My.Settings.StyleActiveColumnFillColor4
                            BackParam2 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorB2 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternB2 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleB2 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeB2 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                If Back3 <> "" Then
                    Select Case FormatBack3
                        Case 0
                            FillColorB3 = My.Settings.StyleActiveColumnFillColor1
                            BackParam3 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorB3 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternB3 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleB3 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeB3 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorB3 = My.Settings.StyleActiveColumnFillColor2
                            BackParam3 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorB3 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternB3 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleB3 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeB3 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorB3 = My.Settings.StyleActiveColumnFillColor3
                            BackParam3 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorB3 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternB3 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleB3 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeB3 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorB3 = My.Settings.StyleActiveColumnFillColor4
                            BackParam3 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorB3 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternB3 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleB3 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeB3 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                If Back4 <> "" Then
                    Select Case FormatBack4
                        Case 0
                            FillColorB4 = My.Settings.StyleActiveColumnFillColor1
                            BackParam4 = My.Settings.StyleActiveColumnFillPattern1
                            LineColorB4 = My.Settings.StyleActiveColumnLineColor1
                            LinePatternB4 = My.Settings.StyleActiveColumnLinePattern1
                            LineStyleB4 = My.Settings.StyleActiveColumnLineStyle1
                            LineSizeB4 = My.Settings.StyleActiveColumnLineSize1
                        Case 1
                            FillColorB4 = My.Settings.StyleActiveColumnFillColor2
                            BackParam4 = My.Settings.StyleActiveColumnFillPattern2
                            LineColorB4 = My.Settings.StyleActiveColumnLineColor2
                            LinePatternB4 = My.Settings.StyleActiveColumnLinePattern2
                            LineStyleB4 = My.Settings.StyleActiveColumnLineStyle2
                            LineSizeB4 = My.Settings.StyleActiveColumnLineSize2
                        Case 2
                            FillColorB4 = My.Settings.StyleActiveColumnFillColor3
                            BackParam4 = My.Settings.StyleActiveColumnFillPattern3
                            LineColorB4 = My.Settings.StyleActiveColumnLineColor3
                            LinePatternB4 = My.Settings.StyleActiveColumnLinePattern3
                            LineStyleB4 = My.Settings.StyleActiveColumnLineStyle3
                            LineSizeB4 = My.Settings.StyleActiveColumnLineSize3
                        Case 3
                            FillColorB4 = My.Settings.StyleActiveColumnFillColor4
                            BackParam4 = My.Settings.StyleActiveColumnFillPattern4
                            LineColorB4 = My.Settings.StyleActiveColumnLineColor4
                            LinePatternB4 = My.Settings.StyleActiveColumnLinePattern4
                            LineStyleB4 = My.Settings.StyleActiveColumnLineStyle4
                            LineSizeB4 = My.Settings.StyleActiveColumnLineSize4
                    End Select
                End If

                ' Back codes are translated the same way as the front codes.
                Dim FillPatternB1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(BackParam1)
                Dim FillPatternB2 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(BackParam2)
                Dim FillPatternB3 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(BackParam3)
                Dim FillPatternB4 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(BackParam4)
                Dim DashStyleB1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternB1)
                Dim DashStyleB2 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternB2)
                Dim DashStyleB3 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternB3)
                Dim DashStyleB4 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(LinePatternB4)
                Dim LineStyleTrB1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleB1)
                Dim LineStyleTrB2 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleB2)
                Dim LineStyleTrB3 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleB3)
                Dim LineStyleTrB4 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(LineStyleB4)

                Dim FrontNV0Param1 As String() = New String(0) {}
                Dim FrontNV0Param2 As String() = New String(0) {}
                Dim FrontNV0Param3 As String() = New String(0) {}
                Dim FrontNV0Param4 As String() = New String(0) {}
                Dim BackNV0Param1 As String() = New String(0) {}

                'creating the "instruction string"
                '-------------------------------------------------------------------------------------------------------------------------------------------------------
                Dim strFr1 As String

                If Front1 <> "" Then
                    ' The instruction string has 14 fields joined by "|": two zeros, fill
                    ' ARGB, fill pattern code, line ARGB, line pattern code, line style code,
                    ' line size, then six "x". For a blue fill, a black line, codes 0 and a
                    ' size of 1.5 it reads "0|0|-16776961|0|-16777216|0|0|0|1.5|x|x|x|x|x|x"
                    ' minus one code field, that is
                    ' "0|0|-16776961|0|-16777216|0|0|1.5|x|x|x|x|x|x". Numbers are formatted
                    ' with the current culture, so the size can read 1,5 on a system that uses
                    ' a decimal comma.
                    strFr1 = "0|0|" & FillColorF1.ToArgb & "|" & FrontParam1 & "|" & LineColorF1.ToArgb & "|" & LinePatternF1 & "|" & LineStyleF1 & "|" & LineSizeF1 & "|x|x|x|x|x|x"

                    ' One copy is written per Front1 row, in rows loopindex + 1 to loopindex +
                    ' FR1Z of strAF, so row i of the base name lines up with row i of the Front1
                    ' data name.
                    For i As Integer = 1 To FR1Z
                        xlObjCellDest = xlSheetCHART.Range(strAF & loopindex + i, Type.Missing)
                        ' Written as a constant, not a formula, so later changes to the style
                        ' settings leave the strings of an existing chart unchanged.
                        xlObjCellDest.Value = strFr1
                        xlObjCellDest = Nothing
                    Next

                    ' One copy is written per Front1 row in column strAF. The name appends
                    ' _HIGHLIGHT_BASE to the data name, so each base lines up row by row with
                    ' its data.
                    xlNameFront1HL1 = xlNames.Add(nmVAL_FR_HL, xlSheetCHART.Range(strAF & loopindex + 1 & ":" & strAF & loopindex + FR1Z, Type.Missing), NamesVisible)
                End If

                Dim strFr2 As String

                If Front2 <> "" Then
                    ' Front2's string is built the same way from its own slot and copied down FR2Z
                    ' rows of strAG.
                    strFr2 = "0|0|" & FillColorF2.ToArgb & "|" & FrontParam2 & "|" & LineColorF2.ToArgb & "|" & LinePatternF2 & "|" & LineStyleF2 & "|" & LineSizeF2 & "|x|x|x|x|x|x"

                    For i As Integer = 1 To FR2Z
                        xlObjCellDest = xlSheetCHART.Range(strAG & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = strFr2
                        xlObjCellDest = Nothing
                    Next

                    xlNameFront2HL1 = xlNames.Add(nmVAL_FR_AL_HL, xlSheetCHART.Range(strAG & loopindex + 1 & ":" & strAG & loopindex + FR2Z, Type.Missing), NamesVisible)
                End If

                Dim strFr3 As String

                If Front3 <> "" Then
                    ' Front3's string goes into strAH, sized by FR3Z.
                    strFr3 = "0|0|" & FillColorF3.ToArgb & "|" & FrontParam3 & "|" & LineColorF3.ToArgb & "|" & LinePatternF3 & "|" & LineStyleF3 & "|" & LineSizeF3 & "|x|x|x|x|x|x"

                    For i As Integer = 1 To FR3Z
                        xlObjCellDest = xlSheetCHART.Range(strAH & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = strFr3
                        xlObjCellDest = Nothing
                    Next

                    xlNameFront3HL1 = xlNames.Add(nmVAL_FP_ALL_HL, xlSheetCHART.Range(strAH & loopindex + 1 & ":" & strAH & loopindex + FR3Z, Type.Missing), NamesVisible)
                End If

                Dim strFr4 As String

                If Front4 <> "" Then
                    ' Front4's string goes into strAI, sized by FR4Z.
                    strFr4 = "0|0|" & FillColorF4.ToArgb & "|" & FrontParam4 & "|" & LineColorF4.ToArgb & "|" & LinePatternF4 & "|" & LineStyleF4 & "|" & LineSizeF4 & "|x|x|x|x|x|x"

                    For i As Integer = 1 To FR4Z
                        xlObjCellDest = xlSheetCHART.Range(strAI & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = strFr4
                        xlObjCellDest = Nothing
                    Next

                    xlNameFront4HL1 = xlNames.Add(nmVAL_FREF_ALL_HL, xlSheetCHART.Range(strAI & loopindex + 1 & ":" & strAI & loopindex + FR4Z, Type.Missing), NamesVisible)
                End If

                Dim strBk1 As String

                If Back1 <> "" Then
                    ' Back1's string goes into strAJ, sized by BK1Z.
                    strBk1 = "0|0|" & FillColorB1.ToArgb & "|" & BackParam1 & "|" & LineColorB1.ToArgb & "|" & LinePatternB1 & "|" & LineStyleB1 & "|" & LineSizeB1 & "|x|x|x|x|x|x"

                    For i As Integer = 1 To BK1Z
                        xlObjCellDest = xlSheetCHART.Range(strAJ & loopindex + i, Type.Missing)
                        xlObjCellDest.Value = strBk1
                        xlObjCellDest = Nothing
                    Next

                    xlNameBack1HL1 = xlNames.Add(nmVAL_BK_AL_HL, xlSheetCHART.Range(strAJ & loopindex + 1 & ":" & strAJ & loopindex + BK1Z, Type.Missing), NamesVisible)
                End If

                'Chart object
                '-----------------------------------------------------------------------------------------------
                Dim ChartWidth As Long = ROWS_animator * 25

                ' ChartWidth, just above, gives 25 points per row: 12 rows make a 300-point-wide
                ' chart. The height stays at ChtHeight whatever the row count.
                xlShapesChart1 = xlSheetDest.Shapes
                ' The chart object goes onto the destination sheet, not onto the calculation sheet
                ' that holds its data.
                xlCharts = xlSheetDest.ChartObjects()
                ' Left and Top come from the destination cell, in points. The height comes
                ' from ChtHeight.
                xlChartObject = xlCharts.Add(xlCellSource.Left, xlCellSource.Top, ChartWidth, ChartHeight)
                xlChart = xlChartObject.Chart
                ' Clustered columns are the base type. The series switched to scatter further down
                ' turn the chart into a combination chart.
                xlChart.ChartType = Excel.XlChartType.xlColumnClustered
                ' xlMove makes the chart follow cell moves without resizing with the cells.
                xlChartObject.Placement = Excel.XlPlacement.xlMove

                Dim strShapeName As String
                ' The shape name ends in #2S when back series exist and in #1S otherwise.
                If BK_PARAM = True Then
                    strShapeName = VELBENO_Language.PrefixCht & "_" & ID & "_SMARTCOLUMN#2S"
                Else
                    strShapeName = VELBENO_Language.PrefixCht & "_" & ID & "_SMARTCOLUMN#1S"
                End If

                ' Chart.Shapes holds shapes drawn inside the chart, separate from the sheet's own
                ' Shapes.
                xlShapes = xlChart.Shapes
                ' This rectangle has no fill and no line, and exists only to carry the name
                ' above inside the chart.
                xlShape = xlShapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, 1, 1)
                xlShape.Fill.Visible = MsoTriState.msoFalse
                xlShape.Line.Visible = MsoTriState.msoFalse
                ' The name starts with PrefixCht and the ID, the same stem as nmDest, so the chart
                ' and its calculation block share the ID.
                xlShape.Name = strShapeName

                ' With PlotVisibleOnly False, the chart still plots calculation-sheet cells
                ' that sit in hidden rows or columns.
                xlChart.PlotVisibleOnly = False

                ' SeriesCount holds the series the new chart already had; they are deleted
                ' only after the new series exist. NewSeries appends at the end, so deleting
                ' Item(1) SeriesCount times removes exactly those earlier series.
                xlChartSeriesCollection = xlChart.SeriesCollection()
                Dim SeriesCount As Integer = xlChartSeriesCollection.Count

                'Back series
                '-----------------------------------------------------------------------------------------------
                If BK_PARAM = True Then
                    ' When back data exists, Back1 and BackBlank are the only column series in the
                    ' primary group, and Back1 comes first in the cluster.
                    If Back1 <> "" Then
                        xlChartSeries1 = xlChartSeriesCollection.NewSeries()
                        With xlChartSeries1
                            ' Values receive a sheet-qualified name rather than cell addresses, so
                            ' the series follows the name if its definition changes.
                            .Values = stRefB1
                            ' XValues are set only when an axis range is given; otherwise the
                            ' categories are the default 1, 2, 3.
                            If AXIS_PARAM = True Then
                                .XValues = CO_STAX
                            End If
                            ' Series names are fixed English strings and are not taken from the
                            ' language settings.
                            .Name = "Back1"
                            .ChartType = Excel.XlChartType.xlColumnClustered
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End With
                        With xlChartSeries1
                            ' Back formatting follows the same three branches as the fronts: code
                            ' 0 uses the fill colour, code 1 paints white, and any other code
                            ' draws a pattern on white.
                            Select Case BackParam1
                                Case 0
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    .Format.Line.ForeColor.RGB = RGB(LineColorB1.R, LineColorB1.G, LineColorB1.B)
                                    .Format.Line.DashStyle = DashStyleB1
                                    .Format.Line.Style = LineStyleTrB1
                                    .Format.Line.Weight = LineSizeB1
                                    .Format.Fill.ForeColor.RGB = RGB(FillColorB1.R, FillColorB1.G, FillColorB1.B)
                                Case 1
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    .Format.Line.ForeColor.RGB = RGB(LineColorB1.R, LineColorB1.G, LineColorB1.B)
                                    .Format.Line.DashStyle = DashStyleB1
                                    .Format.Line.Style = LineStyleTrB1
                                    .Format.Line.Weight = LineSizeB1
                                    ' Code 1 ignores the fill colour and paints white, while the
                                    ' line colour, dash, style and weight still apply.
                                    .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                Case Else
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    .Format.Line.ForeColor.RGB = RGB(LineColorB1.R, LineColorB1.G, LineColorB1.B)
                                    .Format.Line.DashStyle = DashStyleB1
                                    .Format.Line.Style = LineStyleTrB1
                                    .Format.Line.Weight = LineSizeB1
                                    ' Patterned switches the fill to a two-colour pattern of the
                                    ' translated type. BackColor then sets white behind the
                                    ' pattern, and ForeColor draws the pattern in the fill colour.
                                    .Format.Fill.Patterned(FillPatternB1)
                                    .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                    .Format.Fill.ForeColor.RGB = RGB(FillColorB1.R, FillColorB1.G, FillColorB1.B)
                            End Select
                        End With
                    End If

                    ' BackBlank is an invisible second primary column series with Back1's
                    ' values. It takes the second slot of the back cluster. Together with
                    ' GapWidth 30 and Overlap 70 below, this moves the visible Back1 column
                    ' left of the category centre, in line with the back labels at 0.9, 1.9
                    ' and so on.
                    xlChartSeries2 = xlChartSeriesCollection.NewSeries()
                    ' BackBlank reads the same Back1 name, so both back series have one point per
                    ' category.
                    xlChartSeries2.Values = stRefB1
                    xlChartSeries2.Name = "BackBlank"
                    xlChartSeries2.ChartType = Excel.XlChartType.xlColumnClustered
                    xlChartSeries2.AxisGroup = Excel.XlAxisGroup.xlPrimary
                    With xlChartSeries2
                        .Format.Line.Visible = MsoTriState.msoFalse
                        ' With line and fill hidden, the column still occupies its slot in the
                        ' cluster but is not drawn.
                        .Format.Fill.Visible = MsoTriState.msoFalse
                    End With
                End If

                'Front series
                '-----------------------------------------------------------------------------------------------
                If Front1 <> "" Then
                    ' Front1 is added after both back series, whatever the order of the arguments.
                    xlChartSeries3 = xlChartSeriesCollection.NewSeries()
                    With xlChartSeries3
                        .Values = stRefF1
                        If AXIS_PARAM = True Then
                            .XValues = CO_STAX
                        End If
                        .Name = "Front1"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        ' With back data present, the fronts go to the secondary group, which
                        ' Excel draws over the primary group and which gets its own gap and
                        ' overlap. Without back data every series stays primary.
                        If BK_PARAM = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With
                    With xlChartSeries3
                        ' Pattern code 0 paints the fill colour and code 1 paints white. Any
                        ' other code goes through PatternTranslatorColumns and is drawn in the
                        ' fill colour over a white background. RGB takes only R, G and B, so
                        ' the alpha of the stored colours is dropped.
                        Select Case FrontParam1
                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF1.R, LineColorF1.G, LineColorF1.B)
                                .Format.Line.DashStyle = DashStyleF1
                                .Format.Line.Style = LineStyleTrF1
                                .Format.Line.Weight = LineSizeF1
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF1.R, FillColorF1.G, FillColorF1.B)
                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF1.R, LineColorF1.G, LineColorF1.B)
                                .Format.Line.DashStyle = DashStyleF1
                                .Format.Line.Style = LineStyleTrF1
                                .Format.Line.Weight = LineSizeF1
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF1.R, LineColorF1.G, LineColorF1.B)
                                .Format.Line.DashStyle = DashStyleF1
                                .Format.Line.Style = LineStyleTrF1
                                .Format.Line.Weight = LineSizeF1
                                .Format.Fill.Patterned(FillPatternF1)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF1.R, FillColorF1.G, FillColorF1.B)
                        End Select
                    End With
                End If

                If Front2 <> "" Then
                    ' Front2 gets the same axis-group rule as Front1, so all fronts share one
                    ' group and its overlap setting.
                    xlChartSeries4 = xlChartSeriesCollection.NewSeries()
                    With xlChartSeries4
                        .Values = stRefF2
                        If AXIS_PARAM = True Then
                            .XValues = CO_STAX
                        End If
                        .Name = "Front2"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If BK_PARAM = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With
                    With xlChartSeries4
                        Select Case FrontParam2
                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF2.R, LineColorF2.G, LineColorF2.B)
                                .Format.Line.DashStyle = DashStyleF2
                                .Format.Line.Style = LineStyleTrF2
                                .Format.Line.Weight = LineSizeF2
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF2.R, FillColorF2.G, FillColorF2.B)
                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF2.R, LineColorF2.G, LineColorF2.B)
                                .Format.Line.DashStyle = DashStyleF2
                                .Format.Line.Style = LineStyleTrF2
                                .Format.Line.Weight = LineSizeF2
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF2.R, LineColorF2.G, LineColorF2.B)
                                .Format.Line.DashStyle = DashStyleF2
                                .Format.Line.Style = LineStyleTrF2
                                .Format.Line.Weight = LineSizeF2
                                .Format.Fill.Patterned(FillPatternF2)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF2.R, FillColorF2.G, FillColorF2.B)
                        End Select
                    End With
                End If

                If Front3 <> "" Then
                    ' Front3 joins the same group as the other fronts.
                    xlChartSeries5 = xlChartSeriesCollection.NewSeries()
                    With xlChartSeries5
                        .Values = stRefF3
                        If AXIS_PARAM = True Then
                            .XValues = CO_STAX
                        End If
                        .Name = "Front3"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If BK_PARAM = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With
                    With xlChartSeries5
                        Select Case FrontParam3
                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF3.R, LineColorF3.G, LineColorF3.B)
                                .Format.Line.DashStyle = DashStyleF3
                                .Format.Line.Style = LineStyleTrF3
                                .Format.Line.Weight = LineSizeF3
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF3.R, FillColorF3.G, FillColorF3.B)
                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF3.R, LineColorF3.G, LineColorF3.B)
                                .Format.Line.DashStyle = DashStyleF3
                                .Format.Line.Style = LineStyleTrF3
                                .Format.Line.Weight = LineSizeF3
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF3.R, LineColorF3.G, LineColorF3.B)
                                .Format.Line.DashStyle = DashStyleF3
                                .Format.Line.Style = LineStyleTrF3
                                .Format.Line.Weight = LineSizeF3
                                .Format.Fill.Patterned(FillPatternF3)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF3.R, FillColorF3.G, FillColorF3.B)
                        End Select
                    End With
                End If

                If Front4 <> "" Then
                    ' Front4 joins the same group as the other fronts.
                    xlChartSeries6 = xlChartSeriesCollection.NewSeries()
                    With xlChartSeries6
                        .Values = stRefF4
                        If AXIS_PARAM = True Then
                            .XValues = CO_STAX
                        End If
                        .Name = "Front4"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If BK_PARAM = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With
                    With xlChartSeries6
                        Select Case FrontParam4
                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF4.R, LineColorF4.G, LineColorF4.B)
                                .Format.Line.DashStyle = DashStyleF4
                                .Format.Line.Style = LineStyleTrF4
                                .Format.Line.Weight = LineSizeF4
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF4.R, FillColorF4.G, FillColorF4.B)
                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF4.R, LineColorF4.G, LineColorF4.B)
                                .Format.Line.DashStyle = DashStyleF4
                                .Format.Line.Style = LineStyleTrF4
                                .Format.Line.Weight = LineSizeF4
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(LineColorF4.R, LineColorF4.G, LineColorF4.B)
                                .Format.Line.DashStyle = DashStyleF4
                                .Format.Line.Style = LineStyleTrF4
                                .Format.Line.Weight = LineSizeF4
                                .Format.Fill.Patterned(FillPatternF4)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(FillColorF4.R, FillColorF4.G, FillColorF4.B)
                        End Select
                    End With
                End If

                'Positioner and label series
                '-----------------------------------------------------------------------------------------------
                xlChartSeriesPosi = xlChartSeriesCollection.NewSeries()
                ' This is an invisible scatter series with no line, no fill and no marker. Its
                ' only effect is that the automatic value scale must reach the {low, high}
                ' pair.
                xlChartSeriesPosi.Values = stPOS
                ' Two x values of 0 match the two y values of the positioner array.
                xlChartSeriesPosi.XValues = PosX
                xlChartSeriesPosi.Name = "Positioner"
                ' Setting one series to a scatter type turns the chart into a combination chart.
                ' Scatter series place points by numeric x values rather than by category slot.
                xlChartSeriesPosi.ChartType = Excel.XlChartType.xlXYScatter
                With xlChartSeriesPosi
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    ' With no marker, line or fill, the points are invisible but still count when
                    ' the value scale is fitted automatically.
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                ' Front labels take x from POS_FR and y from the PL column, so each label sits
                ' at the top of its column.
                xlChartSeriesLabelPLFR = xlChartSeriesCollection.NewSeries()
                xlChartSeriesLabelPLFR.Values = stVAL_FR_PL
                ' XValues from POS_FR put label i at x = i, the centre of category i.
                xlChartSeriesLabelPLFR.XValues = stPOS_FR
                xlChartSeriesLabelPLFR.Name = "Labels front PL"
                xlChartSeriesLabelPLFR.ChartType = Excel.XlChartType.xlXYScatter
                With xlChartSeriesLabelPLFR
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                xlChartSeriesLabelMNFR = xlChartSeriesCollection.NewSeries()
                ' The MN series shares the x positions of the PL series and differs only in its
                ' values.
                xlChartSeriesLabelMNFR.Values = stVAL_FR_MN
                xlChartSeriesLabelMNFR.XValues = stPOS_FR
                xlChartSeriesLabelMNFR.Name = "Labels front MN"
                xlChartSeriesLabelMNFR.ChartType = Excel.XlChartType.xlXYScatter
                With xlChartSeriesLabelMNFR
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                If BK_PARAM = True Then
                    xlChartSeriesLabelPLBK = xlChartSeriesCollection.NewSeries()
                    xlChartSeriesLabelPLBK.Values = stVAL_BK_PL
                    ' Back labels use POS_BK, 0.1 left of each category, matching the
                    ' left-shifted back column.
                    xlChartSeriesLabelPLBK.XValues = stPOS_BK
                    ' The back label series are added only when back data exists. Without it,
                    ' their variables stay Nothing until the Finally.
                    xlChartSeriesLabelPLBK.Name = "Labels back PL"
                    xlChartSeriesLabelPLBK.ChartType = Excel.XlChartType.xlXYScatter
                    With xlChartSeriesLabelPLBK
                        .Format.Line.Visible = MsoTriState.msoFalse
                        .Format.Fill.Visible = MsoTriState.msoFalse
                        .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                    End With
                End If

                If BK_PARAM = True Then
                    xlChartSeriesLabelMNBK = xlChartSeriesCollection.NewSeries()
                    xlChartSeriesLabelMNBK.Values = stVAL_BK_MN
                    ' The back MN series shares POS_BK with the back PL series.
                    xlChartSeriesLabelMNBK.XValues = stPOS_BK
                    xlChartSeriesLabelMNBK.Name = "Labels back MN"
                    xlChartSeriesLabelMNBK.ChartType = Excel.XlChartType.xlXYScatter
                    With xlChartSeriesLabelMNBK
                        .Format.Line.Visible = MsoTriState.msoFalse
                        .Format.Fill.Visible = MsoTriState.msoFalse
                        .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                    End With
                End If

                'remove binds now
                If SeriesCount > 0 Then
                    ' After each deletion Item(1) is the oldest remaining series.
                    For h As Integer = 1 To SeriesCount
                        xlChartSeries = xlChartSeriesCollection.Item(1)
                        xlChartSeries.Delete()
                        xlChartSeries = Nothing
                    Next
                End If

                With xlChart
                    .PlotVisibleOnly = False
                    ' ChartTitle.Delete is called only when HasTitle is True, and the legend is
                    ' switched off only when it is shown.
                    If xlChart.HasTitle Then
                        .ChartTitle.Delete()
                    End If
                    If xlChart.HasLegend Then
                        .HasLegend = False
                    End If
                End With

                'remove axi
                xlAxis = xlChart.Axes(, Excel.XlAxisGroup.xlPrimary)
                ' The primary value axis is removed before the baseline series exists. The value
                ' axis of the secondary group, which the fronts created, is removed further down.
                xlAxi = xlAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                ' Gridlines are switched off before the axis is deleted, because deleting a
                ' value axis in Excel leaves its gridlines on the chart.
                xlAxi.HasMajorGridlines = False
                xlAxi.HasMinorGridlines = False
                xlAxi.Delete()

                'rotation
                Dim rotVL As Integer = 0

                'axis series
                xlChartSeriesAxis = xlChartSeriesCollection.NewSeries()
                ' The baseline is a series because the value axes are deleted below. A 2-point
                ' black scatter line at y = 0 in the primary group takes the place of an axis
                ' line at zero.
                xlChartSeriesAxis.Values = stVL_Cy
                ' The baseline takes its x values from AXIS_X and its y values from AXIS_Y, so its
                ' length follows SIZE_CHART.
                xlChartSeriesAxis.XValues = stVL_Cx
                xlChartSeriesAxis.Name = "Axis"
                ' XYScatterLines joins the points with a line; markers are switched off just
                ' below.
                xlChartSeriesAxis.ChartType = Excel.XlChartType.xlXYScatterLines
                With xlChartSeriesAxis
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                    ' Only this last Visible setting counts: the line ends up visible, black, 2
                    ' points wide, solid and single.
                    .Format.Line.Visible = MsoTriState.msoTrue
                    .Format.Line.ForeColor.RGB = RGB(0, 0, 0)
                    .Format.Line.Weight = 2
                    .Format.Line.DashStyle = MsoLineDashStyle.msoLineSolid
                    .Format.Line.Style = MsoLineStyle.msoLineSingle
                    ' The baseline joins the primary group. That group holds the backs when back
                    ' data exists, and all column series otherwise.
                    .AxisGroup = Excel.XlAxisGroup.xlPrimary
                End With

                'category axis
                xlAxis1 = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)

                ' The primary category axis stays only for its tick labels, and only when
                ' AXIS_PARAM is True.
                With xlAxis1
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse
                    ' Only the tick labels remain visible on the category axis. Its line and
                    ' fill are hidden because the baseline series draws the line.
                    .TickLabels.Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                    ' The tick label font is copied field by field from a stored Font setting, and
                    ' Font.Strikeout maps to Strikethrough.
                    .TickLabels.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                    .TickLabels.Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                    .TickLabels.Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                    .TickLabels.Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                    .TickLabels.Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                    .TickLabels.Font.Color = My.Settings.StyleActiveFontALabelsColor
                    ' With rotVL at 0, the tick labels stay horizontal.
                    .TickLabels.Orientation = rotVL
                    If AXIS_PARAM = True Then
                        ' Low keeps the category labels at the bottom of the plot even when
                        ' columns go negative. In the default position they would sit at the
                        ' zero line among the columns.
                        .TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionLow
                    Else
                        ' Without axis labels, the tick labels are hidden here, and the axis
                        ' itself is deleted further down.
                        .TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionNone
                    End If
                End With

                'overlap code
                xlChartGroupVLFR = xlChartSeries3.Parent
                ' Overlap 100 stacks Front1 to Front4 in one slot. Because the priority
                ' formulas leave at most one visible front value per category, each category
                ' shows a single front column. Front1 is required here: without it
                ' xlChartSeries3 is Nothing, this line throws, and the Catch deletes the
                ' chart.
                xlChartGroupVLFR.GapWidth = 60
                ' GapWidth, just above, is the space between categories as a percentage of one
                ' column's width, so 60 leaves 0.6 of a column between clusters. With a category
                ' width of 1 and a single front slot, each front column is 1 / 1.6 = 0.625 wide
                ' and centred on its category.
                xlChartGroupVLFR.Overlap = 100

                If BK_PARAM = True Then
                    ' Back1 must be set whenever any back range is, because xlChartSeries1 is
                    ' created only for Back1. Nothing here throws into the Catch.
                    xlChartGroupVLBK = xlChartSeries1.Parent
                    ' In the back group, two columns overlapping by 70 percent span 1.3 column
                    ' widths, and a 0.3-column gap brings the category to 1.6 widths. Each back
                    ' column is therefore 1 / 1.6 = 0.625 wide, the same as a front column.
                    ' Back1's centre sits 0.15 column widths, about 0.094, left of the category
                    ' centre, close to the 0.1 shift of POS_BK.
                    xlChartGroupVLBK.GapWidth = 30
                    xlChartGroupVLBK.Overlap = 70
                End If

                If xlChart.HasLegend Then
                    xlChart.HasLegend = False
                End If

                ' Each remaining axis is checked before it is fetched, because Axes throws for
                ' an axis the chart does not have. The primary value axis was already removed
                ' above.
                If xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) Then
                    xlAxis2 = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                    xlAxis2.Delete()
                    xlAxis2 = Nothing
                End If

                If xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) Then
                    ' The secondary value axis belongs to the group the fronts join when back data
                    ' is given.
                    xlAxis2 = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                    xlAxis2.Delete()
                    xlAxis2 = Nothing
                End If

                ' Without axis labels the primary category axis is removed as well; with
                ' labels it stays for its tick labels.
                If AXIS_PARAM = False Then
                    If xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) Then
                        xlAxis2 = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        xlAxis2.Delete()
                        xlAxis2 = Nothing
                    End If
                End If

                If xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary) Then
                    ' A secondary category axis is removed in the same guarded way, so only the
                    ' primary category axis can remain.
                    xlAxis2 = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary)
                    xlAxis2.Delete()
                    xlAxis2 = Nothing
                End If

                'data label pointer

                Dim data_outline As Boolean = My.Settings.StyleActiveDataLabelsOutlineCheck
                ' The outline settings are read once and reused for all four label series.
                Dim data_outline_radius As Double = My.Settings.StyleActiveDataLabelsOutlineRadius
                Dim data_outline_color As Color = My.Settings.StyleActiveDataLabelsOutlineColor

                ' InsertChartField receives a cell reference made of the workbook name and the
                ' label range name.
                Dim STDATA_LAB_FRPL As String = "='" & xlBook.Name.Replace("'", "''") & "'!" & nmVAL_FR_PL
                ' The workbook name is wrapped in single quotes, and any quote inside it is
                ' doubled: Team's plan.xlsx becomes 'Team''s plan.xlsx'.
                Dim STDATA_LAB_FRMN As String = "='" & xlBook.Name.Replace("'", "''") & "'!" & nmVAL_FR_MN

                ' The labels are attached to the invisible scatter series, one label per POS_FR
                ' point.
                xlChartSeriesLabelPLFR.HasDataLabels = True
                ' With HasLeaderLines False, a label moved away from its point draws no connecting
                ' line.
                xlChartSeriesLabelPLFR.HasLeaderLines = False
                xlSerDataLabels = xlChartSeriesLabelPLFR.DataLabels()
                ' The label text comes from the cell range inserted as a chart field. The y
                ' value only sets the label's height, so it is hidden. A label row holding ""
                ' shows nothing.
                xlSerDataLabels.ShowRange = True
                xlSerDataLabels.ShowValue = False
                xlSerDataLabels.ShowCategoryName = False
                xlSerDataLabels.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, STDATA_LAB_FRPL, 0)
                'change the number format of the label range
                xlObjCellDest = xlNameVAL_FR_PL.RefersToRange
                ' The label shows the cell's displayed text, so this format shapes it: 1234.6
                ' shows as 1,235 and -1234.6 as -1,235, using the system's thousands separator.
                xlObjCellDest.NumberFormat = "#,##0;-#,##0"
                xlObjCellDest = Nothing
                With xlSerDataLabels
                    ' The data label font is copied from StyleActiveFontDLabelsFont, field by
                    ' field as for the tick labels.
                    .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                    .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                    .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                    .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                    .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                    .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                    .Font.Color = My.Settings.StyleActiveFontDLabelsColor
                    'if outline =true
                    If data_outline = True Then
                        ' A glow with no transparency around the text works as an outline,
                        ' using the colour and radius from the settings.
                        With .Format.TextFrame2.TextRange.Font.Glow
                            .Color.RGB = RGB(data_outline_color.R, data_outline_color.G, data_outline_color.B)
                            .Transparency = 0
                            .Radius = data_outline_radius
                        End With
                    End If
                    ' PL labels sit above their point and MN labels below it, so each label
                    ' lies beyond the end of its column.
                    .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove
                    ' Turning word wrap off and fitting the shape to the text keep long
                    ' numbers on one line.
                    .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                End With
                ' The DataLabels reference is dropped here and fetched again for the next series.
                xlSerDataLabels = Nothing

                ' The MN series gets the same label setup, except that its labels sit below their
                ' point.
                xlChartSeriesLabelMNFR.HasDataLabels = True
                xlChartSeriesLabelMNFR.HasLeaderLines = False
                xlSerDataLabels = xlChartSeriesLabelMNFR.DataLabels()
                xlSerDataLabels.ShowRange = True
                xlSerDataLabels.ShowValue = False
                xlSerDataLabels.ShowCategoryName = False
                xlSerDataLabels.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, STDATA_LAB_FRMN, 0)
                'change the number format of the label range
                xlObjCellDest = xlNameVAL_FR_MN.RefersToRange
                xlObjCellDest.NumberFormat = "#,##0;-#,##0"
                xlObjCellDest = Nothing
                With xlSerDataLabels
                    .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                    .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                    .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                    .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                    .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                    .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                    .Font.Color = My.Settings.StyleActiveFontDLabelsColor
                    'if outline =true
                    If data_outline = True Then
                        With .Format.TextFrame2.TextRange.Font.Glow
                            .Color.RGB = RGB(data_outline_color.R, data_outline_color.G, data_outline_color.B)
                            .Transparency = 0
                            .Radius = data_outline_radius
                        End With
                    End If
                    ' Below the point, so labels of negative columns sit under the column's end.
                    .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow
                    .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                End With
                xlSerDataLabels = Nothing

                'data labels code part2
                If BK_PARAM = True Then
                    ' The back label references are built the same way, with the same quoting of
                    ' the workbook name.
                    Dim STDATA_LAB_FRPL2 As String = "='" & xlBook.Name.Replace("'", "''") & "'!" & nmVAL_BK_PL
                    Dim STDATA_LAB_FRMN2 As String = "='" & xlBook.Name.Replace("'", "''") & "'!" & nmVAL_BK_MN

                    xlChartSeriesLabelPLBK.HasDataLabels = True
                    xlChartSeriesLabelPLBK.HasLeaderLines = False
                    xlSerDataLabels = xlChartSeriesLabelPLBK.DataLabels()
                    xlSerDataLabels.ShowRange = True
                    xlSerDataLabels.ShowValue = False
                    xlSerDataLabels.ShowCategoryName = False
                    xlSerDataLabels.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, STDATA_LAB_FRPL2, 0)
                    'change the number format of the label range
                    xlObjCellDest = xlNameVAL_BK_PL.RefersToRange
                    xlObjCellDest.NumberFormat = "#,##0;-#,##0"
                    xlObjCellDest = Nothing
                    With xlSerDataLabels
                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor
                        'if outline =true
                        If data_outline = True Then
                            With .Format.TextFrame2.TextRange.Font.Glow
                                .Color.RGB = RGB(data_outline_color.R, data_outline_color.G, data_outline_color.B)
                                .Transparency = 0
                                .Radius = data_outline_radius
                            End With
                        End If
                        ' Back PL labels sit above their point, like the front PL labels.
                        .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove
                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                    End With
                    xlSerDataLabels = Nothing

                    xlChartSeriesLabelMNBK.HasDataLabels = True
                    xlChartSeriesLabelMNBK.HasLeaderLines = False
                    xlSerDataLabels = xlChartSeriesLabelMNBK.DataLabels()
                    xlSerDataLabels.ShowRange = True
                    xlSerDataLabels.ShowValue = False
                    xlSerDataLabels.ShowCategoryName = False
                    xlSerDataLabels.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, STDATA_LAB_FRMN2, 0)
                    'change the number format of the label range
                    xlObjCellDest = xlNameVAL_BK_MN.RefersToRange
                    xlObjCellDest.NumberFormat = "#,##0;-#,##0"
                    xlObjCellDest = Nothing
                    With xlSerDataLabels
                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor
                        'if outline =true
                        If data_outline = True Then
                            With .Format.TextFrame2.TextRange.Font.Glow
                                .Color.RGB = RGB(data_outline_color.R, data_outline_color.G, data_outline_color.B)
                                .Transparency = 0
                                .Radius = data_outline_radius
                            End With
                        End If
                        ' Back MN labels sit below their point, like the front MN labels.
                        .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow
                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                    End With
                    xlSerDataLabels = Nothing
                End If

                'chart code part6
                xlplotArea = xlChart.PlotArea
                ' PlotArea and ChartArea are made fully transparent, with neither fill nor border.
                xlchartArea = xlChart.ChartArea

                'format
                xlplotArea.Format.Fill.Visible = MsoTriState.msoFalse
                xlplotArea.Format.Line.Visible = MsoTriState.msoFalse

                xlchartArea.Format.Fill.Visible = MsoTriState.msoFalse
                xlchartArea.Format.Line.Visible = MsoTriState.msoFalse

                'adjusting the plot area sizes
                With xlplotArea
                    ' Excel keeps the plot area inside the chart area. The negative offset and
                    ' doubled size therefore stretch it to the largest area allowed, with no
                    ' margin.
                    .Select()
                    .Left = -10
                    .Top = -10
                    .Width = xlchartArea.Width * 2
                    .Height = xlchartArea.Height * 2
                End With

                ' This returns the selection to the destination cell, which the plot-area
                ' selection above took away. A failure only loses the selection, so it is
                ' ignored.
                Try : xlSheetDest.Activate()
                    xlCellSource.Select()
                Catch ex As Exception

                End Try

            Catch ex As Exception
                ' The Catch does not rethrow, so the method returns normally after a failure
                ' and the closing log line is written either way.
                Log.Error(ex, "Error during column chart creation (inside sub)")
                Try
                    ' The user sees a message box with an Information icon, after which the method
                    ' returns without an exception.
                    MsgBox(VELBENO_Language.MsgChartCreationError,
                           MsgBoxStyle.Information,
                           VELBENO_Language.MsgBoxTITLE)

                    ' Deletion runs only once a chart exists, and EngineSheetFallbackDelete is
                    ' called only on that path. The names and calculation-sheet rows written
                    ' before are not touched by this block itself.
                    If Not IsNothing(xlChart) Then
                        ' A chart's Parent is its ChartObject, and deleting that removes the
                        ' chart from the sheet.
                        xlChartObjectDel = xlChart.Parent
                        xlChartObjectDel.Delete()

                        EngineSheetFallbackDelete()
                    End If

                Catch inner_ex As Exception
                    ' An error during cleanup is logged and dropped, so the Finally still
                    ' releases every reference.
                    Log.Error(inner_ex,
                              "Inner error while deleting column chart due to exception being thrown during creation procedure.")
                Finally
                    ' This Release runs even when the deletion fails, and it is passed Nothing
                    ' when no chart existed.
                    VELBENO_COM.Release(xlChartObjectDel)
                End Try

            Finally
                'delete all the references or partial data drops.
                VELBENO_COM.Release(xlNameCHECK4AXIS)
                ' The Finally runs on success and on failure. It hands every reference to
                ' VELBENO_COM.Release, from chart parts down to the workbook; references that were
                ' never assigned on the path taken are still Nothing here.
                VELBENO_COM.Release(xlChartDataLabel)
                VELBENO_COM.Release(xlSheetDest)
                VELBENO_COM.Release(xlchartArea)
                VELBENO_COM.Release(xlplotArea)
                VELBENO_COM.Release(xlSerDataLabels)
                VELBENO_COM.Release(xlChartGroupVLBK)
                VELBENO_COM.Release(xlChartGroupVLFR)
                VELBENO_COM.Release(xlAxis2)
                VELBENO_COM.Release(xlChartSeries8)
                VELBENO_COM.Release(xlChartSeries7)
                VELBENO_COM.Release(xlAxis1)
                VELBENO_COM.Release(xlChartSeriesAxis)
                VELBENO_COM.Release(xlAxi)
                VELBENO_COM.Release(xlAxis)
                VELBENO_COM.Release(xlChartSeriesLabelPLFR)
                VELBENO_COM.Release(xlChartSeriesLabelMNFR)
                VELBENO_COM.Release(xlChartSeriesLabelPLBK)
                VELBENO_COM.Release(xlChartSeriesLabelMNBK)
                VELBENO_COM.Release(xlChartSeriesPosi)
                VELBENO_COM.Release(xlChartSeries6)
                VELBENO_COM.Release(xlChartSeries5)
                VELBENO_COM.Release(xlChartSeries4)
                VELBENO_COM.Release(xlChartSeries3)
                VELBENO_COM.Release(xlChartSeries2)
                VELBENO_COM.Release(xlChartSeries1)
                VELBENO_COM.Release(xlChartSeriesCollection)
                VELBENO_COM.Release(xlChartSeries)
                VELBENO_COM.Release(xlChartPoint)
                ' Releasing these references does not delete the chart; it only drops this
                ' routine's hold on the objects.
                VELBENO_COM.Release(xlChartObject)
                VELBENO_COM.Release(xlCharts)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlShapeChart1)
                VELBENO_COM.Release(xlShapesChart1)
                VELBENO_COM.Release(xlNameDataComments)
                VELBENO_COM.Release(xlNameDataVALL)
                VELBENO_COM.Release(xlNameDataVL)
                VELBENO_COM.Release(xlNameCHT_SIZEHT)
                VELBENO_COM.Release(xlNameDataPOS)
                VELBENO_COM.Release(xlNameFront1HL1)
                VELBENO_COM.Release(xlNameFront2HL1)
                VELBENO_COM.Release(xlNameFront3HL1)
                VELBENO_COM.Release(xlNameFront4HL1)
                VELBENO_COM.Release(xlNameBack1HL1)
                VELBENO_COM.Release(xlNameFR_ALL_HL)
                VELBENO_COM.Release(xlNameBK_ALL_HL)
                VELBENO_COM.Release(xlNameAxisRangeVL)
                VELBENO_COM.Release(xlNameCm1)
                VELBENO_COM.Release(xlNameCm2)
                VELBENO_COM.Release(xlNameCm3)
                VELBENO_COM.Release(xlNameCm4)
                VELBENO_COM.Release(xlNameDataAXIS_X)
                VELBENO_COM.Release(xlNameDataAXIS_Y)
                VELBENO_COM.Release(xlNameDest)
                VELBENO_COM.Release(xlNameDataAxis)
                VELBENO_COM.Release(xlNameAxisRange)
                VELBENO_COM.Release(xlNameAxisVL)
                VELBENO_COM.Release(xlNameNVL)
                VELBENO_COM.Release(xlNameNVL_BK)
                VELBENO_COM.Release(xlNamePOS_FR)
                VELBENO_COM.Release(xlNameVAL_FR_PL)
                VELBENO_COM.Release(xlNameVAL_FR_MN)
                VELBENO_COM.Release(xlNamePOS_BK)
                VELBENO_COM.Release(xlNameVAL_BK_PL)
                VELBENO_COM.Release(xlNameVAL_BK_MN)
                VELBENO_COM.Release(xlNameVL0_F)
                VELBENO_COM.Release(xlNameVL0_B)
                VELBENO_COM.Release(xlNameDataB4)
                VELBENO_COM.Release(xlNameDataB3)
                VELBENO_COM.Release(xlNameDataB2)
                VELBENO_COM.Release(xlNameDataB1)
                VELBENO_COM.Release(xlNameDataF4)
                VELBENO_COM.Release(xlNameDataF3)
                VELBENO_COM.Release(xlNameDataF2)
                VELBENO_COM.Release(xlNameDataF1)
                VELBENO_COM.Release(xlNameComments)
                VELBENO_COM.Release(xlNameBack4)
                VELBENO_COM.Release(xlNameBack3)
                VELBENO_COM.Release(xlNameBack2)
                VELBENO_COM.Release(xlNameBack1)
                VELBENO_COM.Release(xlNameFront4)
                VELBENO_COM.Release(xlNameFront3)
                VELBENO_COM.Release(xlNameFront2)
                VELBENO_COM.Release(xlNameFront1)
                VELBENO_COM.Release(xlNameCommentsVL)
                VELBENO_COM.Release(xlNameBK4)
                VELBENO_COM.Release(xlNameBK3)
                VELBENO_COM.Release(xlNameBK2)
                VELBENO_COM.Release(xlNameBK1)
                VELBENO_COM.Release(xlNameFR4)
                VELBENO_COM.Release(xlNameFR3)
                VELBENO_COM.Release(xlNameFR2)
                VELBENO_COM.Release(xlNameFR1)
                VELBENO_COM.Release(xlCellOV_END)
                VELBENO_COM.Release(xlCellOV_START)
                VELBENO_COM.Release(xlSheet_R)
                VELBENO_COM.Release(xlCellOV_BEG)
                VELBENO_COM.Release(xlCellRef1)
                VELBENO_COM.Release(xlCellRef2)
                VELBENO_COM.Release(xlCellRef3)
                VELBENO_COM.Release(xlCellRef4)
                VELBENO_COM.Release(xlObjCellDest)
                VELBENO_COM.Release(xlSheetWP)
                VELBENO_COM.Release(xlCellDest)
                VELBENO_COM.Release(xlRangeSum)
                VELBENO_COM.Release(xlRangeCheck)
                VELBENO_COM.Release(xlRangeAxisVL)
                VELBENO_COM.Release(xlRangePos)
                VELBENO_COM.Release(xlRangeSize)
                VELBENO_COM.Release(xlRangeHL)
                VELBENO_COM.Release(xlRangeLabBK)
                VELBENO_COM.Release(xlRangeLabFR)
                VELBENO_COM.Release(xlRangeDataVL)
                VELBENO_COM.Release(xlRangeData)
                VELBENO_COM.Release(xlCellSource)
                VELBENO_COM.Release(xlRangeComments)
                VELBENO_COM.Release(xlRangeAxis)
                VELBENO_COM.Release(xlRangeBack4)
                VELBENO_COM.Release(xlRangeBack3)
                VELBENO_COM.Release(xlRangeBack2)
                VELBENO_COM.Release(xlRangeBack1)
                VELBENO_COM.Release(xlRangeFront4)
                VELBENO_COM.Release(xlRangeFront3)
                VELBENO_COM.Release(xlRangeFront2)
                VELBENO_COM.Release(xlRangeFront1)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlSheetCHART)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlSheet)
                ' The workbook and its Names are released last, after everything obtained through
                ' them.
                VELBENO_COM.Release(xlBook)
                ' Clean runs once, after all the single releases.
                VELBENO_COM.Clean()
            End Try
        End Using

        'debug
        Log.InfoExtended("Smart Column chart created")

    End Sub

#End Region

End Class
